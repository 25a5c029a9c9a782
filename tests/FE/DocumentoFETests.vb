Imports Newtonsoft.Json.Linq
Imports Xunit

' 002: the submission file (registarFactura) that a sale gives, with its RS256 signatures.
Public Class DocumentoFETests
    Private Const Venda As String =
        "INSERT INTO tb01Clientes (CodigoCliente, Designacao, Endereco, Contribuinte, CodigoPais, CodigoProvincia, CodigoMunicipio) VALUES ('C01', 'Cliente Um', 'Rua 1', '5417000001', 'AO', 'LDA', '01');" & vbLf &
        "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoDoDocumentoNoSaft, TipoDeEmissao, DataRegistoDiario, CodigoCliente, EstadoDoDocumento, GlobalValorLiquidoComImposto, FormasDePagamento) VALUES ('V01', 'FT 2026A/1', 'FT', '2026-03-04 10:00:00', 'C01', 'N', 2052, '<FormasdePagamento><Forma><Codigo>NU</Codigo><Nome>Numerário</Nome><Valor>2052</Valor></Forma></FormasdePagamento>');" & vbLf &
        "INSERT INTO tb03DetalheVendaMercadorias (CodigoVenda, CodigoProduto, PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto, ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, TaxaDoDesconto, TaxaRetencao, ValorUnitarioRetencao, NomeRetencao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT) " &
        "VALUES ('V01', 'P01', 1000, 2, 1800, 252, 14, 'Caderno', 0, 'UN', '', '', 100, 'NOR', 'IVA', 'IVA', 0, 0, 0, '', 'NS', '');"

    <Fact>
    Public Sub VendaDaOFicheiroComODocumentoAssinado()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Venda)
        Dim Programador = BaseDeTeste.NOVO_PAR_DE_CHAVES()
        Dim Empresa = BaseDeTeste.NOVO_PAR_DE_CHAVES()
        Dim Vendas As New List(Of String) From {"FT 2026A/1"}

        ' In the program's own culture (decimal comma) the amounts still go in the tax authority's form.
        Dim Antes = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-PT")
        Dim Json As String
        Try
            Json = FacturacaoElectronica.FicheiroFE.CRIAR_JSON_FICHEIRO1(True, St, "5000000000", Vendas, BaseDeTeste.EM_PEM(Programador.Private), BaseDeTeste.EM_PEM(Empresa.Private), False, False)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Antes
        End Try

        Dim Ficheiro = JObject.Parse(Json)
        Assert.Equal("1", Ficheiro("numberOfEntries").ToString)
        Assert.True(BaseDeTeste.JWS_VERIFICA(Ficheiro("softwareInfo")("jwsSoftwareSignature").ToString, Programador.Public))
        Dim Doc = Ficheiro("documents")(0)
        Assert.Equal("FT 2026A/1", Doc("documentNo").ToString)
        Assert.Equal("FT", Doc("documentType").ToString)
        Assert.Equal("2026-03-04", Doc("issueDate").ToString)
        Assert.Equal("5417000001", Doc("buyerTaxRegistrationNumber").ToString)
        Assert.Equal("NU", Doc("paymentMethod").ToString)
        Dim Linha = Doc("lines")(0)
        Assert.Equal(2, CInt(Linha("quantity")))
        Assert.Equal("900.00", Linha("unitPrice").ToString)
        Assert.Equal("1800.00", Linha("creditAmount").ToString)
        Assert.Null(Linha("debitAmount"))
        Assert.Equal("NOR", Linha("taxes")(0)("taxCode").ToString)

        ' The signature is the company's, over the document as sent without the signature.
        Dim Jws = Doc("jwsDocumentSignature").ToString
        Assert.True(BaseDeTeste.JWS_VERIFICA(Jws, Empresa.Public))
        Assert.False(BaseDeTeste.JWS_VERIFICA(Jws, Programador.Public))
        Dim Assinado = JObject.Parse(Text.Encoding.UTF8.GetString(BaseDeTeste.DE_BASE64URL(Jws.Split("."c)(1))))
        CType(Doc, JObject).Remove("jwsDocumentSignature")
        Assert.True(JToken.DeepEquals(Doc, Assinado))
    End Sub

    <Fact>
    Public Sub RetencoesComOSeuTipoEDescricao()
        ' A document's withholding list in the submission file: an IRT of 65.
        Dim Retencao As New FacturacaoElectronica.RetencoesNaFonteDoDocumento With {.withholdingTaxType = "IRT", .withholdingTaxDescription = "Imposto sobre o Rendimento do Trabalho", .withholdingTaxAmount = "65.00"}
        Dim Lista = JObject.Parse("{" & FacturacaoElectronica.ConverterFE.DE_LISTA_DE_RETENCOES_PARA_JSON({Retencao}.ToList(), False) & "}")("withholdingTaxList")(0)
        Assert.Equal("IRT", Lista("withholdingTaxType").ToString)
        Assert.Equal("Imposto sobre o Rendimento do Trabalho", Lista("withholdingTaxDescription").ToString)
        Assert.Equal("65.00", Lista("withholdingTaxAmount").ToString)
    End Sub
End Class
