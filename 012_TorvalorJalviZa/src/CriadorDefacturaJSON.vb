Public Class AgTotais
    Public Property GlobalValorVendaBruta As Double
    Public Property GlobalValorDescontoComercial As Double
    Public Property GlobalValorLiquidoSemImposto As Double
    Public Property TotalSemIVA As Double


    Public Property GlobalValorImpostoIva As Double
    Public Property GlobalValorImpostoExtra As Double
    Public Property GlobalValorImpostoTotal As Double


    Public Property GlobalValorEntregue As Double
    Public Property GlobalValorRetencaoExtra As Double
    Public Property GlobalValorRetencaoTotal As Double
    Public Property GlobalValorLiquidadoNaFactura As Double
    Public Property GlobalValorPorPagarDepois As Double


    Public Property GlobalValorResidual As Double
    Public Property GlobalValorLiquidoPorPagarExtrangeiro As Double
    Public Property GlobalValorLiquidoComImposto As Double
    Public Property GlobalValorDescontoFinanceiro As Double
    Public Property GlobalValorRetencaoNaFonte As Double
    Public Property GlobalValorLiquidoPorPagar As Double


    Public Property Adiantamentos As Double


    ''' <summary>
    ''' ORDEM INFORMACAO DAS CONGENERIES DE PAGAMENTOS DA FACTURA NO DOCUMENTO JSON:
    ''' 1 DESCONTO, 
    ''' 2 ADIANTAMENTOS, 
    ''' 3 RETENCOES, 
    ''' 4 VALOR DEVEIDO QUE O CLIENTE ACABOU DE LIQUIDAR, 
    ''' RESIDUAL EM DIVIDA, 
    ''' E O VALOR QUE O FORNECEDOR ESTA A ENTREGAR
    ''' </summary>
    Public Shared Function CRIAR(TotalBruto50 As Double, DescontoCom50 As Double, DescontoFin50 As Double, Iva50 As Double, Adiantamento50 As Double, Retencao50 As Double, ValorPagoAgora50 As Double, ValorEntregue50 As Double) As AgTotais
        Dim SX As New AgTotais
        'ORDEM INFORMACAO DAS CONGENERIES DE PAGAMENTOS DA FACTURA NO DOCUMENTO JSON:
        '1 DESCONTO, 2 ADIANTAMENTOS, 3 RETENCOES, 4 VALOR VALOR DEVEIDO QUE O CLIENTE ACABOU DE LIQUIDAR, RESIDUAL EM DIVIDA, E O VALOR QUE O FORNECEDOR ESTA A ENTREGAR
        SX.GlobalValorVendaBruta = TotalBruto50
        SX.GlobalValorDescontoComercial = DescontoCom50
        ' Only the commercial discount reduces the base before tax. For example, gross 1000 minus
        ' commercial discount 100 gives 900.
        SX.TotalSemIVA = SX.GlobalValorVendaBruta - SX.GlobalValorDescontoComercial
        SX.GlobalValorLiquidoSemImposto = SX.TotalSemIVA
        SX.GlobalValorImpostoIva = Iva50
        ' Extra tax is fixed at zero here.
        SX.GlobalValorImpostoExtra = 0
        SX.GlobalValorImpostoTotal = SX.GlobalValorImpostoIva + SX.GlobalValorImpostoExtra
        SX.GlobalValorRetencaoNaFonte = Retencao50
        ' Extra withholding is fixed at zero, so total withholding equals Retencao50.
        SX.GlobalValorRetencaoExtra = 0
        SX.GlobalValorRetencaoTotal = SX.GlobalValorRetencaoNaFonte + SX.GlobalValorRetencaoExtra
        SX.Adiantamentos = Adiantamento50
        SX.GlobalValorDescontoFinanceiro = DescontoFin50
        ' Continuing the example, 900 + tax 126 = 1026. The caller passes the sale's total tax as
        ' Iva50, and extra tax is always zero, so total tax equals that value.
        SX.GlobalValorLiquidoComImposto = SX.TotalSemIVA + SX.GlobalValorImpostoTotal
        ' Amount due is the taxed net minus financial discount, advances and total withholding.
        ' Continuing the example, 1026 - 26 - 200 - 50 = 750. The financial discount comes off
        ' after tax, so it never lowers the VAT base.
        SX.GlobalValorLiquidoPorPagar = SX.GlobalValorLiquidoComImposto - SX.GlobalValorDescontoFinanceiro - SX.Adiantamentos - SX.GlobalValorRetencaoTotal
        SX.GlobalValorLiquidadoNaFactura = ValorPagoAgora50 'O QUE ESTAMOS A PAGAR AGORA PODE SER O VALOR INTEGRAL DA FACTURA OU UMA FRACAO DELA.
        ' This is what remains after the current payment. For example, 750 - 500 = 250. Nothing
        ' clamps it, so it goes negative when the amount paid now exceeds the amount due.
        SX.GlobalValorPorPagarDepois = SX.GlobalValorLiquidoPorPagar - SX.GlobalValorLiquidadoNaFactura
        ' Residual debt is always the same value as the amount payable later.
        SX.GlobalValorResidual = SX.GlobalValorPorPagarDepois ''GlobalpreviousRemaining é o mesmo que SX.GlobalValorPorPagarDepois
        SX.GlobalValorLiquidoPorPagarExtrangeiro = 0
        ' The amount handed over is stored as given and feeds none of the totals above.
        SX.GlobalValorEntregue = ValorEntregue50
        Return SX
    End Function

End Class


Public Class CriadorDefacturaJSON




    Public Shared Function CRIAR_FACTURA_JSON_UNIVERSAL(sT50 As String, IdVenda50 As String, DadosDaEMpresa50 As AgEmpresa, NomePisCliente50 As String, NomeProvinciaCliente50 As String) As Object

        'DETALHES DA FACTURA
        Dim VendaSelect As New VendaVenda
        ' Every later lookup uses the same sT50 and IdVenda50, so lines, taxes, reasons,
        ' withholdings and payments all belong to this sale.
        VendaSelect = VendaVenda.BUSCAR_UM_DETALHE_DE_VENDA_POR_CODIGO11(sT50, IdVenda50)

        'CRIAR O OBJECTO DA FACTURA

        Dim DataHoraDeHoje = Now
        Dim EmpresaInfo As New AgEmpresa
        EmpresaInfo = DadosDaEMpresa50

        'CRIMAR AGORA O OBJECTO DO CLIENTE

        Dim ClienteInfo As New AgCliente


        ClienteInfo = AgCliente.CRIAR(VendaSelect.CodigoCliente, VendaSelect.NomeCliente, VendaSelect.NifDoCliente, VendaSelect.ClienteEndereco, NomeProvinciaCliente50, NomePisCliente50, VendaSelect.TelefoneDoCliente, VendaSelect.ClienteEmail)


        'CRIAR O OBJECOTO DA INFORMCAO DA FACTURA

        Dim InfoFactura As New AgInformacao
        InfoFactura = AgInformacao.CRIAR(VendaSelect.TaxaDeCambio, VendaSelect.Username, VendaSelect.NomeCompletoDoUtilizador,
                                         VendaSelect.ProgramadorInfoCertificado, VendaSelect.Comentario1, VendaSelect.Comentario2, VendaSelect.ProgramadorInfoPublicidade,
                                         VendaSelect.CodigoMoeda, VendaSelect.NomeMoeda, CDate(VendaSelect.DataRegistoDiario), VendaSelect.DataHoraVenda, CDate(VendaSelect.DataEnvioDaMercadoria), VendaSelect.PrazoVencimentoPadrao)

        Dim InfoCalculada As New AgTotais 'INFORMACAO CALCULADA NO MOMENTO A PARTIR DA VENDAS. NADA APANHADO DA SQL. DESCONTO COMERCIAL,SEMIVA,IVA,TOTTAL58IVA ENTRO OUTROS
        ' Arguments are positional and must follow CRIAR's order: gross, commercial discount,
        ' financial discount, tax, advances, withholding, paid now, handed over. Net, due and
        ' residual are recomputed from these parts, not read from the sale.
        InfoCalculada = AgTotais.CRIAR(CDbl(VendaSelect.GlobalValorVendaBruta),
                                       VendaSelect.GlobalValorDescontoComercial,
                                       VendaSelect.lobalValorDescontoFinanceiro,
                                       VendaSelect.GlobalValorImpostoTotal,
                                       VendaSelect.GlobalAdiantamentos,
                                       VendaSelect.GlobalValorRetencaoTotal,
                                       VendaSelect.GlobalValorLiquidadoNaFactura,
                                       VendaSelect.GlobalValorEntregue)

        'LISTAR AS LINHAS DE PRODUTOS COMERCIALIZADOS
        Dim LinhasDeProdutos As New List(Of AgProdutos)
        LinhasDeProdutos = AgProdutos.CRIAR_JSON_DAS_LINHAS_DA_FACTURA(sT50, IdVenda50)

        'LISTAR OS IMPOSTOS DAS LINHAS DE PRODUTOS

        Dim ListaDeImposto As New List(Of AgImposto)
        ListaDeImposto = AgImposto.LISTAR(sT50, IdVenda50)

        'LISTAR AS ESPLICAÇÕES NEGATIVAS A ISENÇAO OU OUTRAS

        Dim ListaDeMotivo As New List(Of AgMotivo)
        ListaDeMotivo = AgMotivo.LISTAR(sT50, IdVenda50)


        'LISTAR AS  RETENÇÕES

        Dim ListaDeRetencao As New List(Of AgRetencao)
        ListaDeRetencao = AgRetencao.LISTAR(sT50, IdVenda50)


        'LISTAR A FORMA DE PAGAMENTO

        Dim ListaDeFormaDePagamento As New List(Of AgFormaPagamento)
        ListaDeFormaDePagamento = AgFormaPagamento.BUSCAR_LISTA_DA_BD_PAGAMENTOS(sT50, IdVenda50)


        Dim ListasDeContas As New List(Of AgBanco)
        ' Bank accounts are listed by sT50 only, not per sale.
        ListasDeContas = AgBanco.LISTAR(sT50)


        Dim DocumentoObjecto As AgDocumento = New AgDocumento(EmpresaInfo, ClienteInfo, InfoFactura, InfoCalculada, LinhasDeProdutos, ListaDeImposto, ListaDeMotivo, ListaDeRetencao, ListaDeFormaDePagamento, ListasDeContas)

        DocumentoObjecto.CodigoDocumento = IdVenda50
        DocumentoObjecto.CodigoDocumentoAGT = VendaSelect.CodigoDoDocumentoNoSaft
        DocumentoObjecto.CodigoRequisicao = VendaSelect.AgtCodigoRequisicaoNaFE
        DocumentoObjecto.CodigoTipoDocumento = VendaSelect.TipoDeEmissao
        DocumentoObjecto.DataDocuemnto = VendaSelect.DataRegistoDiario
        DocumentoObjecto.DataHoraDocumento = CStr(VendaSelect.DataHoraVenda)
        DocumentoObjecto.EstadoDocumentoAGT = VendaSelect.EstadoDoDocumento

        DocumentoObjecto.AgtFoiSubmetidoNaFeEN = VendaSelect.AgtFoiSubmetidoNaFeEN
        DocumentoObjecto.QuatroDigitosHash = "Vazio"
        DocumentoObjecto.InformacaoCertificado = "Vazio"
        DocumentoObjecto.EnderecoEntrega = "Vazio"
        DocumentoObjecto.EnderecoFacturacao = "Vazio"

        'CONVERTENDO PARA O FORMATO JSON COM AS INFORMACOES DA FACTURA E DA EMPRESA
        'FORMATO JSON DE ACORDO COM EXEMPLO 12 SUBMETIDO PELA AGT

        Dim FacturaJSONresult = AgDocumento.CONVERTER_DE_DOCUMENTO_PARA_JSON1(DocumentoObjecto)
        Return FacturaJSONresult
    End Function

End Class
