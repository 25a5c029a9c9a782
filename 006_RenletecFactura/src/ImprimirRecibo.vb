''' <summary>
''' Turns one stored receipt into report rows, one ImprimirRecibo per settled invoice, so a report
''' can print a line for each invoice alongside the receipt's shared header, totals and payment
''' data. LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA loads a MeuRecibo from the given connection string,
''' company and sale id, then walks its Lista_de_Itens in order. Company, receipt, client, global
''' totals, footer and payment fields are copied onto every row. Only the order number and the
''' per-invoice values differ between rows. The QR and logo paths are resolved once, before the
''' loop, and shared by every row.
''' </summary>
Public Class ImprimirRecibo
    Public Property EmpresaNome As String
    Public Property EmpresaCabecalho As String
    Public Property DocumentoTitulo As String

    Public Property DocumentoPublicidadeAG As String
    Public Property DocumentoInfoCertificadoAGT As String
    Public Property RelatorioCaminhoLogoEmpresa As String
    Public Property RelatorioCaminhoLogoQR As String
    Public Property DocumentoNomeOperador As String

    Public Property CodigoReciboJalnevan As String
    Public Property CodigoReciboAGT As String
    Public Property DataEmissaoRecibo As String
    Public Property DataHoraEmissaoRecibo As String
    Public Property RecidoInfoOriginalidade As String

    Public Property ClienteNome As String
    Public Property ClienteCabecalho As String

    Public Property FacturasNumeroOrdem As String
    Public Property FacturaNumeroJalnevan As String
    Public Property FacturaNumeroAGT As String
    Public Property FacturaValorTotal As String
    Public Property FacturaValorTotalTexto As String
    Public Property FacturaValorDesconto As String
    Public Property FacturaValorDescontoTexto As String
    Public Property FacturaValorPago As String
    Public Property FacturaValorPagoTexto As String
    Public Property FacturaValorResidual As String
    Public Property FacturaValorResidualTexto As String
    Public Property FacturaDataEmissao As String


    ''' <summary>
    ''' The method below never assigns these properties, so every row it returns keeps these initial
    ''' values.
    ''' </summary>
    Public Property ValorTotalDaFacturas As String = "777777777777"
    Public Property Valor As String = "777777777777"
    Public Property FacturaNomeMoeda As String = "777777777777"
    Public Property FacturaCodigoMoeda As String = "777777777777"
    Public Property FacturaCambioMoeda As String = "777777777777"
    Public Property FacturaRegimeIVA As String = "777777777777"
    Public Property FacturaNarracaoEntrega As String = "777777777777"

    Public Property GlobalValorLiquidoExtensao As String = "777777777777"
    Public Property GlobalValorBruto As String
    Public Property GlobalValorDesconto As String
    Public Property GlobalValorLiquido As String
    Public Property ReciboInfoGeralTitulos As String
    Public Property ReciboInfoGeralValores As String
    Public Property ReciboInfoGeralTudo As String


    ''' <summary>
    ''' These defaults are replaced on each row by the receipt's payment-form values.
    ''' </summary>
    Public Property FormaDePagamentoNumero As String = "0"
    Public Property FormaDePagamentoCodigo As String = "F1"
    Public Property FormaDePagamentoNome As String = "Forma de pagamento 1"
    Public Property FormaDePagamentoValor As String = "7.700,00"


    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(St50 As String, Empresa50 As Factura, IdVenda50 As String, Via50 As String, Numero_da_via50 As Integer) As List(Of ImprimirRecibo)
        Dim O_meu_Recibo As MeuRecibo = New MeuRecibo(St50, Empresa50, IdVenda50)

        Dim Lisita_de_Recibos As List(Of DetalheReciboParaRelatorio) = New List(Of DetalheReciboParaRelatorio)
        ' Rows are produced in the same order as the receipt's Lista_de_Itens.
        Lisita_de_Recibos = O_meu_Recibo.Lista_de_Itens

        ' Both paths depend only on the company folder and the receipt, so they are computed once
        ' and reused for every row.
        Dim Codigo_QR As String = AjudaRelatorio.BUSCAR_CAMINHO_DO_CODIGO_QR(Empresa50.CaminhoPastaDados80, O_meu_Recibo.TipoDeEmissao, O_meu_Recibo.CodigoRecibo)
        Dim Logo_empresa As String = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(Empresa50.CaminhoPastaDados80)

        Dim Lista_de_Impressao_Recibo As List(Of ImprimirRecibo) = New List(Of ImprimirRecibo)

        Dim contador As Integer = 0
        For Each I As DetalheReciboParaRelatorio In Lisita_de_Recibos
            Dim OP As ImprimirRecibo = New ImprimirRecibo()


            ' The counter is incremented before use, so the first invoice gets order 1, the second
            ' 2, and so on; it is formatted with a width of 3.
            contador = contador + 1
            OP.FacturasNumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)
            OP.EmpresaNome = UCase(Empresa50.NomeEmpresa)
            OP.EmpresaCabecalho = Empresa50.CabecalhoDaEmpresa

            OP.DataEmissaoRecibo = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(O_meu_Recibo.DataRegistoDiario)
            ' CDate throws InvalidCastException if DataHoraEmissao cannot be read as a date, and
            ' that aborts building the whole list.
            OP.DataHoraEmissaoRecibo = Torvalor.Converter.DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(CDate(O_meu_Recibo.DataHoraEmissao))


            OP.FacturaNumeroJalnevan = I.CodigoDaVendaOuPS
            OP.FacturaNumeroAGT = I.IdInvoiceDeOrigemAGT
            OP.FacturaValorTotal = CStr(I.ValorDaDivida)
            OP.FacturaValorDesconto = I.DescontoFinanceiro
            OP.FacturaValorPago = CStr(I.ValorPagoDestaVez)
            ' The result is total minus paid, for example 10000 - 7700 = 2300. CStr and CDbl both
            ' use the current culture, so the string round-trips. The value is later overwritten
            ' by the item's own ValorResidual.
            OP.FacturaValorResidual = CStr(CDbl(OP.FacturaValorTotal) - CDbl(OP.FacturaValorPago))
            OP.FacturaDataEmissao = I.DataFacturaOrigem

            OP.FacturaValorTotalTexto = I.ValorDaDividaTexto
            OP.FacturaValorDescontoTexto = I.DescontoFinanceiroTexto
            OP.FacturaValorPagoTexto = I.ValorPagoDestaVezTexto

            ' This replaces the computed residual, so the printed value is the one stored on the
            ' item.
            OP.FacturaValorResidual = CStr(I.ValorResidual)
            OP.FacturaValorResidualTexto = I.ValorResidualTexto

            OP.GlobalValorBruto = CStr(O_meu_Recibo.GlobalTotalBruto)
            ' The text form overwrites the numeric string just assigned, so rows carry
            ' GlobalTotalBrutoTexto.
            OP.GlobalValorBruto = O_meu_Recibo.GlobalTotalBrutoTexto
            OP.GlobalValorDesconto = O_meu_Recibo.GlobalTotalDescontoTexto
            OP.GlobalValorLiquido = O_meu_Recibo.GlobalTotalLiquidoTexto

            Dim Cambista As New Torvalor.NumeroPorExtenso()
            ' The amount in words comes from the receipt's global net total, not from this
            ' invoice. It is therefore identical on every row, although a new converter is created
            ' each iteration.
            OP.GlobalValorLiquidoExtensao = Cambista.CONVERTER_PARA_EXTENSO_AOA(CDec(O_meu_Recibo.GlobalTotalLiquido))


            OP.CodigoReciboJalnevan = O_meu_Recibo.CodigoRecibo
            OP.CodigoReciboAGT = O_meu_Recibo.CodigoReciboAGT
            ' ClienteNome receives the receipt's CodigoCliente value.
            OP.ClienteNome = O_meu_Recibo.CodigoCliente
            OP.ClienteCabecalho = O_meu_Recibo.ClienteCabecalho


            ' Every row is labelled ORIGINAL.
            OP.RecidoInfoOriginalidade = "ORIGINAL"

            OP.DocumentoPublicidadeAG = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO()
            OP.DocumentoInfoCertificadoAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()
            OP.RelatorioCaminhoLogoEmpresa = Logo_empresa
            OP.RelatorioCaminhoLogoQR = Codigo_QR



            OP.ReciboInfoGeralTitulos = "xxxxxxxx: xx"
            OP.ReciboInfoGeralValores = "xxxxxxxx: xx"


            ' Every row shows the total number of settled documents. Chr(13) & Chr(10) is a
            ' CR+LF line break between the two lines.
            OP.ReciboInfoGeralTudo = "Data: " & OP.DataEmissaoRecibo & Chr(13) & Chr(10) &
                    "Nº/Doc Liquidados: " & Lisita_de_Recibos.Count


            ' The operator name comes from the company object passed in, not from the receipt.
            OP.DocumentoNomeOperador = Empresa50.NomeFuncionario

            ' The payment-form block is receipt-wide, so every row repeats the same four values.
            OP.FormaDePagamentoNumero = O_meu_Recibo.QuadroFormaPagamentoNumero
            OP.FormaDePagamentoCodigo = O_meu_Recibo.QuadroFormaPagamentoCodigo
            OP.FormaDePagamentoNome = O_meu_Recibo.QuadroFormaPagamentoNome
            OP.FormaDePagamentoValor = O_meu_Recibo.QuadroFormaPagamentoValor

            Lista_de_Impressao_Recibo.Add(OP)
        Next
        ' If the receipt has no items, the loop does not run and an empty list is returned.
        Return Lista_de_Impressao_Recibo

    End Function

End Class
