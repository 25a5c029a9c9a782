' Builds the rows for the payment-method section of a credit-note report. The main function reads
' the sale's stored FormasDePagamento text through a parameterized OleDb query. Torvalor's
' ModoPgmtoConverter splits that text into entries, and each entry becomes one numbered row with
' its code, name, amount and formatted amount. When the sale code is "0", empty or "VAZIO", the
' second function is used instead. It runs a built-in two-entry XML sample through the same
' mapping.
Imports System.Data.OleDb
Imports Torvalor
Public Class NotaCreditoUniversalFormaPgmtoRELATORIO
    Public Property NumeroOrdem As String
    Public Property CodigoFormaPgmto As String
    Public Property DesignacaoForma As String
    Public Property ValorPago As Double
    Public Property NarracaoDaForma As String
    Public Property ValorPagoTexto As String


    Public Shared Function LISTAR_TODOS_KILAPI_DADOS(Codigo_da_Venda50 As String) As List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)

        ' The codes "0", "" and "VAZIO" (in any letter case) all route to the sample data rather
        ' than the database.
        If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then


            Dim Conecccao As New OleDbConnection
            Dim Comando As New OleDbCommand

            Conecccao.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            Dim cliente As String = Nothing
            Try
                Conecccao.Open()

                ' OleDb binds "?" placeholders by position, so the name given to AddWithValue is
                ' ignored and the parameter order must match the placeholders.
                Dim condicao As String = " WHeRE CodigoContraVenda = ?"
                Dim Sql = "SELECT FormasDePagamento FROM tb03ContraVendasMercadoria" & condicao & ""
                Comando.CommandText = Sql
                Comando.CommandType = CommandType.Text
                Comando.Connection = Conecccao
                Comando.Parameters.AddWithValue("?", Codigo_da_Venda50)

                Dim Read As OleDbDataReader = Comando.ExecuteReader
                ' A sale with no matching record, or with a NULL payment column, returns an empty
                ' list rather than failing; the Finally block still closes the connection.
                If Not Read.Read() OrElse Read.IsDBNull(0) Then
                    Read.Close()
                    Return New List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)
                End If
                ' Only the first matching record is read, even if several share the same code.
                cliente = Read.GetString(0)
                Read.Close()
            Finally
                Conecccao.Close()
            End Try

            Dim listagemconvertida As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
            ' The list created on the previous line is discarded and replaced by the converter's
            ' result.
            listagemconvertida = Torvalor.JalviZa.ModoPgmtoConverter.DE_TEXTO_PARA_LISTA(cliente)

            Dim GlosaNarracaoForma As String = "Através dos seguintes meios de pagamento:"

            Dim Resultados As New List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)
            Dim Indicador As Integer = 0
            For Each item In listagemconvertida
                Indicador += 1
                Dim ProductoUnico As New NotaCreditoUniversalFormaPgmtoRELATORIO
                ' The Integer counter is converted to the String property, so the rows are
                ' numbered "1", "2" and so on in the order the converter returned them.
                ProductoUnico.NumeroOrdem = Indicador
                ProductoUnico.CodigoFormaPgmto = item.CodigoAGT
                ProductoUnico.DesignacaoForma = item.Designacao
                ProductoUnico.ValorPago = item.Valor
                ' Both the raw Double and a formatted text are kept, so the report can show either
                ' one.
                ProductoUnico.ValorPagoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(item.Valor, False, "AOA", 4)
                ProductoUnico.NarracaoDaForma = GlosaNarracaoForma
                Resultados.Add(ProductoUnico)
            Next
            Return Resultados
        Else
            Dim resultado As New List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)
            resultado = LISTAR_TODOS_KILAPI_DADOS_TESTE()
            Return resultado
        End If

    End Function

    Public Shared Function LISTAR_TODOS_KILAPI_DADOS_TESTE() As List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)

        Dim PrimeiroValor As Double = 9000.0
        Dim SegundoValor As Double = 3430.0


        ' The Doubles are turned into text by concatenation, so 9000.0 enters the XML as "9000"
        ' and 3430.0 as "3430".
        Dim FormasdePagamento = "<FormasdePagamento><Forma><Codigo>NU</Codigo><Nome>Numerário</Nome><Valor>" & PrimeiroValor & "</Valor></Forma><Forma><Codigo>CD</Codigo><Nome>Cartão de Débito</Nome><Valor>" & SegundoValor & "</Valor></Forma></FormasdePagamento>"


        Dim cliente As String = FormasdePagamento
        Dim listagemconvertida As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
        listagemconvertida = Torvalor.JalviZa.ModoPgmtoConverter.DE_TEXTO_PARA_LISTA(cliente)

        Dim GlosaNarracaoForma As String = "Através dos seguintes meios de pagamento:"

        Dim Resultados As New List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)
        Dim Indicador As Integer = 0
        For Each item In listagemconvertida
            Indicador += 1
            Dim ProductoUnico As New NotaCreditoUniversalFormaPgmtoRELATORIO
            ProductoUnico.NumeroOrdem = Indicador
            ProductoUnico.CodigoFormaPgmto = item.CodigoAGT
            ProductoUnico.DesignacaoForma = item.Designacao
            ProductoUnico.ValorPago = item.Valor
            ' The second argument is True here, while the database path passes False; the other
            ' arguments are the same.
            ProductoUnico.ValorPagoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(item.Valor, True, "AOA", 4)
            ProductoUnico.NarracaoDaForma = GlosaNarracaoForma
            Resultados.Add(ProductoUnico)
        Next
        Return Resultados

    End Function


End Class
