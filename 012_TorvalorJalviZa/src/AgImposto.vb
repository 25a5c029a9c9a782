' Builds a tax summary for one sale. LISTAR reads that sale's detail rows from
' tb03DetalheVendaMercadorias and works out each line's taxable base and tax amount from price,
' discount, quantity and rate. It returns them as string-valued AgImposto entries, which
' CONVERTER_LISTA_PARA_JSON can turn into compact JSON.
Imports System.Data.OleDb
Imports Newtonsoft.Json

Public Class AgImposto

    Public Property DescricaoIva As String
    Public Property TaxaIva As String
    Public Property IncidenciaIva As String
    Public Property ValorIva As String

    Public Shared Function LISTAR(St50 As String, IdvendaJalnevan50 As String) As List(Of AgImposto)
        Dim Cm As New OleDbCommand
        Dim Cn As New OleDbConnection
        Dim Dr As OleDbDataReader

        Cn.ConnectionString = St50
        Cn.Open()

        Dim Colunas As String
        ' The trailing comma lets Colunas2 be appended directly.
        Colunas = "NomeDoImposto, TaxaDoImpostoDeConsumo, ValorUnitarioRetencao, Quantidade,"
        Dim Colunas2 = "PrecoUnitario, DescontoComercial"

        Dim SelectColunas As String
        SelectColunas = Colunas & Colunas2
        Dim ClausuraWhere As String
        ClausuraWhere = " WHERE CodigoVenda = ?"

        'Eu poderia usar simplesmente Select Col1, Col2, Col3 From 

        Dim sql = "SELECT " & SelectColunas & " FROM tb03DetalheVendaMercadorias" & ClausuraWhere & ""


        Cm.CommandText = sql
        Cm.CommandType = CommandType.Text
        Cm.Connection = Cn
        ' OleDb binds ? placeholders by position, so the parameter name is only a label. A Nothing
        ' sale code is sent as an empty string.
        Cm.Parameters.AddWithValue("@CodigoVenda", If(IdvendaJalnevan50, String.Empty))
        Dr = Cm.ExecuteReader

        Dim ListarImposto As New List(Of AgImposto)
        Dim Obj As AgImposto

        ' The Finally closes the reader and the connection even when a conversion inside the loop
        ' throws.
        Try
        While Dr.Read
            Obj = New AgImposto

            Dim NomeImposto As String = CStr(Dr("NomeDoImposto"))
            Dim TxImposto As Double = CDbl(Dr("TaxaDoImpostoDeConsumo"))
            Dim Quantidade As Double = CDbl(Dr("Quantidade"))
            ' The discount comes off the unit price before the quantity is applied, so it acts as
            ' a per-unit amount.
            Dim PrecoSemIva As Double = CDbl(Dr("PrecoUnitario")) - CDbl(Dr("DescontoComercial"))
            ' Example: price 100, discount 10, quantity 3, rate 14 gives incidence 270 and tax
            ' 270 * 14 / 100 = 37.8.
            Dim BaseRetencao As Double = PrecoSemIva * Quantidade
            Dim Incidencia As Double = BaseRetencao
            Dim ValorIva As Double = Incidencia * TxImposto / 100

            'Neste caso estou carregar dados para a Lista
            Obj.DescricaoIva = NomeImposto
            ' CStr formats these doubles with the current culture, so the decimal separator in the
            ' stored strings depends on machine settings.
            Obj.TaxaIva = CStr(TxImposto)
            Obj.IncidenciaIva = CStr(Incidencia)
            Obj.ValorIva = CStr(ValorIva)

            ' Each detail row adds one entry, and rows with the same tax name are not merged. A
            ' sale with no rows gives an empty list.
            ListarImposto.Add(Obj)

        End While
        Finally
            Dr.Close()
            Cn.Close()
        End Try

        Return ListarImposto
    End Function

    ''' <summary>
    ''' Converte uma lista de AgImposto em uma string JSON
    ''' </summary>
    ''' <param name="Lista50">Lista de impostos</param>
    ''' <returns>String JSON</returns>
    Public Shared Function CONVERTER_LISTA_PARA_JSON(Lista50 As List(Of AgImposto)) As String
        Try
            Dim Resultado = JsonConvert.SerializeObject(Lista50, Formatting.None)
            Return Resultado
        Catch ex As Exception
            ' Only the original message text is carried into the new exception.
            Throw New Exception("Erro ao converter lista de impostos para JSON: " & ex.Message)
        End Try
    End Function
End Class
