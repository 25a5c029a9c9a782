' Builds the rows a credit-note report uses to list how a sale was paid. For a real sale code, the
' public method reads the one FormasDePagamento text stored for that sale. It hands that text to
' ModoPgmtoConverter.DE_TEXTO_PARA_LISTA, which splits it into payment items, and turns each item
' into a numbered row holding the amount both as a number and as formatted text. Codes "0", empty
' or "VAZIO" (in any case) skip the database and go to a private method that sends a fixed
' two-item XML string through the same conversion.
Imports System.Data.OleDb
Imports Torvalor
Public Class NotaCreditoFormPgmtoRELATORIO


    Property NumeroOrdem As String
    Property CodigoFormaPgmto As String
    Property DesignacaoForma As String
    Property ValorPago As Double
    Property NarracaoDaForma As String
    Property ValorPagoTexto As String


    ''' <summary>
    ''' Returns one row per payment item, or an empty list when no table row matches the code or its
    ''' FormasDePagamento column is NULL. Only the first matching row is read, so duplicate codes
    ''' still give a single payment text.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_KILAPI_DADOS(Codigo_da_Venda50 As String) As List(Of NotaCreditoFormPgmtoRELATORIO)

        ' With VB string comparison, a Nothing argument equals "", so it also takes the sample
        ' branch.
        If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then

            Dim ConexaoVendaUnica As New OleDbConnection
            Dim ConsultaSelectCodigo As New OleDbCommand

            ConexaoVendaUnica.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
            ' The connection is opened before the Try, so a failed Open leaves nothing for the
            ' Finally to close.
            ConexaoVendaUnica.Open()
            Dim LeitorDosCodigosDasContraVendasDeUmaVenda As OleDbDataReader = Nothing
            Dim FormaPgmto50 As String = Nothing
            Try

            ' OleDb binds "?" placeholders by position, so the single AddWithValue below fills it
            ' whatever name it is given.
            Dim texto_where As String = " WHeRE CodigoContraVenda = ?"


            Dim QueryCodigosVendasAssociadasNum_Documento = "SELECT FormasDePagamento FROM tb03ContraVendasMercadoria" & texto_where


            ConsultaSelectCodigo.CommandText = QueryCodigosVendasAssociadasNum_Documento & ""
            ConsultaSelectCodigo.Parameters.AddWithValue("?", Codigo_da_Venda50)
            ConsultaSelectCodigo.CommandType = CommandType.Text

            ConsultaSelectCodigo.Connection = ConexaoVendaUnica

            LeitorDosCodigosDasContraVendasDeUmaVenda = ConsultaSelectCodigo.ExecuteReader

            ' A Return inside the Try still runs the Finally, so the reader and the connection are
            ' closed on this empty path too.
            If Not LeitorDosCodigosDasContraVendasDeUmaVenda.Read() OrElse LeitorDosCodigosDasContraVendasDeUmaVenda.IsDBNull(0) Then
                Return New List(Of NotaCreditoFormPgmtoRELATORIO)
            End If

            FormaPgmto50 = LeitorDosCodigosDasContraVendasDeUmaVenda.GetString(0)


            Finally
                ' The reader stays Nothing if ExecuteReader threw, which is why it is checked
                ' before closing.
                If LeitorDosCodigosDasContraVendasDeUmaVenda IsNot Nothing Then LeitorDosCodigosDasContraVendasDeUmaVenda.Close()
                ConexaoVendaUnica.Close()
            End Try
            ' Parsing happens after the connection is closed. The list created here is replaced by
            ' the one the converter returns.
            Dim Lista_de_extractos_bancario_do_Cliente50 As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
            Lista_de_extractos_bancario_do_Cliente50 = Torvalor.JalviZa.ModoPgmtoConverter.DE_TEXTO_PARA_LISTA(FormaPgmto50)

            Dim Narracao_Texto_VENDA_forma_pgmto As String = "Através dos seguintes meios de pagamento:"

            Dim Lista_para_retorno50 As New List(Of NotaCreditoFormPgmtoRELATORIO)
            Dim Aux_ordem_text_coluna50 As Integer = 0
            For Each item In Lista_de_extractos_bancario_do_Cliente50
                ' Numbering starts at 1 and follows the converter's order. The Integer is
                ' converted to the String property, so two items give "1" and "2".
                Aux_ordem_text_coluna50 = Aux_ordem_text_coluna50 + 1

                Dim Temp_As_NotaCreditoMotIse As New NotaCreditoFormPgmtoRELATORIO


                Temp_As_NotaCreditoMotIse.NumeroOrdem = Aux_ordem_text_coluna50
                Temp_As_NotaCreditoMotIse.CodigoFormaPgmto = item.CodigoAGT
                Temp_As_NotaCreditoMotIse.DesignacaoForma = item.Designacao
                Temp_As_NotaCreditoMotIse.ValorPago = item.Valor
                ' Passes False where the sample method passes True; apart from the data source,
                ' this flag is the only difference between real and sample rows.
                Temp_As_NotaCreditoMotIse.ValorPagoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(item.Valor, False, "AOA", 4)
                Temp_As_NotaCreditoMotIse.NarracaoDaForma = Narracao_Texto_VENDA_forma_pgmto

                Lista_para_retorno50.Add(Temp_As_NotaCreditoMotIse)

            Next

            Return Lista_para_retorno50

        Else
            Dim lista_de_detalhe_nome_da_coluan_recurso_Teste As New List(Of NotaCreditoFormPgmtoRELATORIO)
            lista_de_detalhe_nome_da_coluan_recurso_Teste = LISTAR_TODOS_KILAPI_DADOS_TESTE(Codigo_da_Venda50)

            Return lista_de_detalhe_nome_da_coluan_recurso_Teste

        End If

    End Function

    ''' <summary>
    ''' Produces the same row shape from fixed data and ignores its argument. The XML holds two
    ''' forms, NU with 9000 and CD with 3430, which become rows "1" and "2" in the order the
    ''' converter returns them.
    ''' </summary>
    Private Shared Function LISTAR_TODOS_KILAPI_DADOS_TESTE(Codigo_Recibo50 As String) As List(Of NotaCreditoFormPgmtoRELATORIO)

        Dim valorNU As Double = 9000
        Dim valorCD As Double = 3430

        ' The amounts are whole numbers, so concatenating the Doubles adds no decimal separator
        ' and the current culture does not change the text.
        Dim Json30 = "<FormasdePagamento><Forma><Codigo>NU</Codigo><Nome>Numerário</Nome><Valor>" & valorNU & "</Valor></Forma><Forma><Codigo>CD</Codigo><Nome>Cartão de Débito</Nome><Valor>" & valorCD & "</Valor></Forma></FormasdePagamento>"
        Dim fhgh As String = Json30
        Dim Lista_de_extractos_bancario_do_Cliente50 As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
        Lista_de_extractos_bancario_do_Cliente50 = Torvalor.JalviZa.ModoPgmtoConverter.DE_TEXTO_PARA_LISTA(fhgh)

        Dim Narracao_Texto_VENDA_forma_pgmto As String = "Através dos seguintes meios de pagamento:"

        Dim Lista_para_retorno50 As New List(Of NotaCreditoFormPgmtoRELATORIO)

        Dim Aux_ordem_text_coluna50 As Integer = 0
        For Each item In Lista_de_extractos_bancario_do_Cliente50
            Aux_ordem_text_coluna50 = Aux_ordem_text_coluna50 + 1

            Dim Temp_As_NotaCreditoMotIse As New NotaCreditoFormPgmtoRELATORIO


            Temp_As_NotaCreditoMotIse.NumeroOrdem = Aux_ordem_text_coluna50
            Temp_As_NotaCreditoMotIse.CodigoFormaPgmto = item.CodigoAGT
            Temp_As_NotaCreditoMotIse.DesignacaoForma = item.Designacao
            Temp_As_NotaCreditoMotIse.ValorPago = item.Valor
            Temp_As_NotaCreditoMotIse.ValorPagoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(item.Valor, True, "AOA", 4)
            Temp_As_NotaCreditoMotIse.NarracaoDaForma = Narracao_Texto_VENDA_forma_pgmto

            Lista_para_retorno50.Add(Temp_As_NotaCreditoMotIse)

        Next

        Return Lista_para_retorno50

    End Function
End Class
