Imports Torvalor.JalviZa
Imports Xunit

' 012 CriadorDefacturaJSON: the invoice document that a sale gives (001 Venda keeps it, MinhaVenda
' prints from it), with its lines, tax table, payments and the bank accounts shown on invoices.
Public Class FacturaJsonTests
    <Fact>
    Public Sub DocumentoDeUmaVenda()
        Dim St = CRIAR_BASE_DE_DADOS(String.Join(";" & vbLf, 
            "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoCliente, NomeCliente, DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa, ValorBanco, TaxaJuros, NumeroDePrestacoes, Confirmada, EstadoDoDocumento, TipoDeEmissao, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador, QuatroDigitosDoHash, DataEnvioDaMercadoria, CodigoMoeda, TaxaDeCambio, Observaca1, Observaca2, MoradaDoCliente, GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA, GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte, GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar, GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, AgtCodigoRequisicaoNaFE, QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON, ValorLiquidoEntregue) VALUES ('V1', 'C1', 'CLIENTE DE TESTE', '2026-01-05 09:07:00', 0, 'admin', 0, 228, 0, 0, 1, 1, 'N', 'FR', '5000000001', '900000000', 'FR FR202601/1', 'Administrador', 'ABCD', '2026-01-05 09:07:00', 'AOA', 1, '', '', 'Luanda', 200, 0, 200, 28, 0, 28, 228, 0, 0, 0, 0, 228, 228, 0, '', '[]', '[]', '[]', '[{""Numeracao"":""1"",""CodigoFormaPagamento"":""NU"",""NomeForma"":""Numerário"",""Valor"":""228""}]', 228)",
            "INSERT INTO tb03DetalheVendaMercadorias (CodigoVenda, CodigoProduto, DesignacaoDoProduto, PrecoUnitario, Quantidade, DescontoComercial, TaxaDoImpostoDeConsumo, ImpostoDeConsumo, TaxaRetencao, ValorUnitarioRetencao, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, TempoDeGarantia, TaxaDoDesconto, NomeDoImposto, DescricaoRetencaoAGT) VALUES ('V1', 'P1', 'Caneta', 100, 2, 0, 14, 28, 0, 100, 'Un', '', '', '0', 0, 'IVA', '')",
            "INSERT INTO tb12Bancos (CodigoDoBanco, Abreviatura, Designacao) VALUES ('B1', 'BANCO', 'Banco de Teste')",
            "INSERT INTO tb12ContasBancarias (CodigoDoBanco, NumeroDeConta, Iban, ApareceNaFactura) VALUES ('B1', '123', 'AO06 0000', 1)") & ";")
        Dim Empresa As New AgEmpresa With {.NomeEmpresa = "EMPRESA", .NifEmpresa = "5000000002"}

        Dim Json As String = CriadorDefacturaJSON.CRIAR_FACTURA_JSON_UNIVERSAL(St, "V1", Empresa, "Angola", "Luanda")
        Dim Documento = AgDocumento.CONVERTER_DE_JSON_PARA_DOCUMENTO11(Json)

        Assert.Equal("FR FR202601/1", Documento.CodigoDocumentoAGT)
        Assert.Equal("5000000001", Documento.Cliente.NifCliente)
        Assert.Equal("5000000002", Documento.Empresa.NifEmpresa)
        Assert.Equal(228, Documento.TotaisDocumento.GlobalValorLiquidoPorPagar)
        Assert.Equal("Caneta", Documento.Produtos.Single().Descricao)
        Assert.Equal(28, CDbl(Documento.Impostos.Single().ValorIva))
        ' A sale of 228 is not above 20000: its withholding table withholds nothing.
        Assert.Equal("0", Documento.Retencoes.Single().ValorIpu)
        Assert.Equal("NU", Documento.FormasdePagamento.Single().CodigoFormaPagamento)
        Assert.Equal("AO06 0000", Documento.CoordenadasBancarias.Single().Iban)
    End Sub

    <Fact>
    Public Sub DocumentoDeUmaVendaComLinhaSemIsencaoNemRetencao()
        ' A taxed line: no exemption reason, unit, warranty or withholding type (NULL columns).
        Dim St = CRIAR_BASE_DE_DADOS(
            "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoCliente, NomeCliente, DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa, ValorBanco, TaxaJuros, NumeroDePrestacoes, Confirmada, EstadoDoDocumento, TipoDeEmissao, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador, QuatroDigitosDoHash, DataEnvioDaMercadoria, CodigoMoeda, TaxaDeCambio, Observaca1, Observaca2, MoradaDoCliente, GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA, GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte, GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar, GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, AgtCodigoRequisicaoNaFE, QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON, ValorLiquidoEntregue) VALUES ('V1', 'C1', 'CLIENTE DE TESTE', '2026-01-05 09:07:00', 0, 'admin', 0, 228, 0, 0, 1, 1, 'N', 'FR', '5000000001', '900000000', 'FR FR202601/1', 'Administrador', 'ABCD', '2026-01-05 09:07:00', 'AOA', 1, '', '', 'Luanda', 200, 0, 200, 28, 0, 28, 228, 0, 0, 0, 0, 228, 228, 0, '', '[]', '[]', '[]', '[{""Numeracao"":""1"",""CodigoFormaPagamento"":""NU"",""NomeForma"":""Numerário"",""Valor"":""228""}]', 228);" & vbLf &
            "INSERT INTO tb03DetalheVendaMercadorias (CodigoVenda, CodigoProduto, DesignacaoDoProduto, PrecoUnitario, Quantidade, DescontoComercial, TaxaDoImpostoDeConsumo, ImpostoDeConsumo, TaxaRetencao, ValorUnitarioRetencao, TaxaDoDesconto, NomeDoImposto) VALUES ('V1', 'P1', 'Caneta', 100, 2, 0, 14, 28, 0, 0, 0, 'IVA');")
        Dim Empresa As New AgEmpresa With {.NomeEmpresa = "EMPRESA", .NifEmpresa = "5000000002"}

        Dim Documento = AgDocumento.CONVERTER_DE_JSON_PARA_DOCUMENTO11(CriadorDefacturaJSON.CRIAR_FACTURA_JSON_UNIVERSAL(St, "V1", Empresa, "Angola", "Luanda"))

        Assert.Equal("Caneta", Documento.Produtos.Single().Descricao)
        Assert.Equal("", Documento.MotivosIsencao.Single().CodigosMotivo)
        Assert.Equal("", Documento.Retencoes.Single().DescricaoIpu)
    End Sub
End Class
