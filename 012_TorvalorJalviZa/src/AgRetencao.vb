' Builds the withholding lines of one sale from tb03DetalheVendaMercadorias. For each detail row
' it records the withholding description and rate, the taxable base, and the withheld amount,
' which is the unit withholding times the quantity. While reading, it also sums the sale total
' including consumption tax. The threshold rule can only be applied after the loop, because it
' needs the full total. CONVERTER_LISTA_PARA_JSON serializes the resulting list to compact JSON.
Imports System.Data.OleDb


Public Class AgRetencao
    Public Property DescricaoIpu As String
    Public Property TaxaIpu As String
    Public Property IncidenciaIpu As String
    Public Property ValorIpu As String

    Public Shared Function LISTAR(St50 As String, IdvendaJalnevan50 As String) As List(Of AgRetencao)

        Dim Conn As New OleDbConnection
        Dim Sql As New OleDbCommand

        ' String de Conexão
        Conn.ConnectionString = St50

        'Abrir ligação
        Conn.Open()

        Dim Dr As OleDbDataReader
        'Configuracao das Colunas
        Dim Colunas As String = "DescricaoRetencaoAGT, TaxaRetencao, ValorUnitarioRetencao, Quantidade,"
        Dim Colunas1 As String = "PrecoUnitario, DescontoComercial, ImpostoDeConsumo"
        Dim ColunasFinal As String = Colunas & Colunas1
        'Configuração do Where
        Dim Where As String = " WHERE CodigoVenda = ?"


        Dim Sqlstr As String = "SELECT " & ColunasFinal & " FROM tb03DetalheVendaMercadorias" & Where & ""


        Sql.CommandText = Sqlstr
        Sql.CommandType = CommandType.Text
        Sql.Connection = Conn
        ' A Nothing sale code is sent as "", so only rows with an empty CodigoVenda match.
        Sql.Parameters.AddWithValue("?", If(IdvendaJalnevan50, ""))

        Dr = Sql.ExecuteReader

        'Lista de retorno
        Dim Retorno As New List(Of AgRetencao)

        'Ciclo
        Dim cls As New AgRetencao
        ' This total carries across all rows, and it is complete only after the last Read returns
        ' False.
        Dim TotalDaVenda As Double = 0

        While Dr.Read
            Dim DescRet As String
            Dim TinRet As Double
            Dim Qtd As Double
            Dim PrecoUnit As Double
            Dim PTot As Double
            Dim IpuMer As Double
            Dim ValorRet As Double

            DescRet = Dr("DescricaoRetencaoAGT").ToString()
            ' TaxaRetencao and Quantidade are converted implicitly, so a DBNull in either one
            ' throws.
            TinRet = Dr("TaxaRetencao")
            Qtd = Dr("Quantidade")
            ' The base is the line's discounted unit price; ValorUnitarioRetencao already holds the
            ' unit withholding: price 200, discount 0, quantity 3 and 13 a unit give 600 and 39.
            PrecoUnit = Dr("PrecoUnitario") - Dr("DescontoComercial")
            PTot = (PrecoUnit * Qtd)
            IpuMer = (PTot)
            ValorRet = (Dr("ValorUnitarioRetencao") * Qtd)
            ' ImpostoDeConsumo is added per unit before multiplying. For example, price 200,
            ' discount 0, tax 28 and quantity 3 add 684 to the total.
            TotalDaVenda = TotalDaVenda + (PrecoUnit + Dr("ImpostoDeConsumo")) * Qtd


            cls.DescricaoIpu = DescRet
            cls.TaxaIpu = TinRet
            ' The Doubles are stored in String properties and formatted with the current culture,
            ' so decimals may use a comma.
            cls.IncidenciaIpu = IpuMer
            cls.ValorIpu = ValorRet

            Retorno.Add(cls)
            ' Each row gets its own object, so the later ForEach changes every line separately.
            cls = New AgRetencao
        End While

        ' As DetalheVendaResumo27: nothing is withheld unless the sale's total is above 20000.
        If TotalDaVenda <= 20000 Then Retorno.ForEach(Sub(r) r.ValorIpu = "0")

        'Fechar ligação 
        Conn.Close()

        'Retornar Resultado
        Return Retorno


    End Function

    Public Shared Function CONVERTER_LISTA_PARA_JSON(Lista50 As List(Of AgRetencao)) As String
        Try
            ' Conversão para JSON usando Newtonsoft.Json
            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(Lista50, Newtonsoft.Json.Formatting.None)
            Return json
        Catch ex As Exception
            ' Only the message text is carried over, and the original exception is not attached.
            Throw New Exception("Erro ao converter lista de retenções para JSON: " & ex.Message)
        End Try
    End Function


End Class
