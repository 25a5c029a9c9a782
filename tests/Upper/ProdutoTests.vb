Imports Torvalor.Produto.ACCESS
Imports Xunit

' 011: saving a new product (001's FrmProdutoVDRG "Salvar") stores it under a new AAM code with
' the names and rates of its category, unit, tax and exemption reason; saving it again updates it.
Public Class ProdutoTests
    ' The product's category (the category GERAL, unit, taxes, exemption reasons and withholding type ship with the company).
    Private Const Tabelas As String =
        "INSERT INTO tb03MicroCategoriaProdutos (CodigoMicroCategoriaProduto, CodigoCategoriaProduto, Designacao, Comentario, Expira, Numeracao) VALUES ('05', '0', 'Papelaria', '', 0, 5);"

    Private Shared Function CADERNO(Codigo50 As String, Preco50 As Double) As ProdutoCadastro
        Return New ProdutoCadastro With {.TipoDeItem = "P", .Codigocategoria = "05", .CodigoProduto = Codigo50, .Designacao = "Caderno A4",
            .CodigoUnidadeProduto = "0", .Comentario = "", .PrecoDeVendaBruto = Preco50, .CaracterizacaoAduaneira = "", .NumeroOnu = "0",
            .DescontoDePromocao = "0", .DescontoDePromocaoUnidade = "%", .CodigoDoImposto = "NOR", .CodigoMotivo = "M00", .TempoDeGarantia = "0",
            .CodigoCategoriaImpostoAGT = "IVA", .CodigoTipoRetencao = "", .CodigoModulo = "VD"}
    End Function

    <Fact>
    Public Sub NovoProdutoFicaComOsDadosDasTabelas()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Tabelas)
        Dim Particular As New ProdutoParticular With {.MetodoCusteio = "FIFO", .CodigoDeBarras = "Novo", .CodigoManual = "Novo", .PrecoFixoDeCompra = 400, .TaxaDeLucro = "25"}

        Dim Codigo = ProdutoCadastro.GRAVAR_DADOS(St, CADERNO("Novo", 500), Particular)
        Assert.Equal("AAM0000001", Codigo)
        Assert.Equal("AAM0000001|Caderno A4|Papelaria|Unidade|Un|IVA 14%|14|1|0", Ecras.LER(St, "SELECT CodigoDeBarras, Designacao, NomeDaCategoria, NomeDaUnidade, ApelidoDaUnidade, NomeDoImposto, CAST(TaxaDoImposto AS INT), ValeIVA, EhServico FROM tb03Produtos"))

        ' Updated as a service, with a withholding type added as 014's FrmMenuRetencao adds it (no AGT code).
        Dim Editado = CADERNO(Codigo, 650)
        Editado.TipoDeItem = "S"
        Editado.CodigoTipoRetencao = Torvalor.UniversalForms.RetencaoNaFonte.ADICIONAR(St, "Retencao 6,5%", 6.5)
        Editado.CodigoDoImposto = "ISE"
        Editado.CodigoMotivo = "M02"
        Assert.Equal(Codigo, ProdutoCadastro.GRAVAR_DADOS(St, Editado, Particular))
        Assert.Equal("1|650|6.5", Ecras.LER(St, "SELECT COUNT(*), CAST(MAX(PrecoDeVenda) AS INT), MAX(TaxaRetencaoNaFonte) FROM tb03Produtos"))
        ' The tax's and the reason's names and AGT code follow the new codes.
        Assert.Equal("ISE|IVA Isento|1", Ecras.LER(St, "SELECT P.CodigoDoImpostoAGT, P.NomeDoImposto, P.DesignacaoDoMotivo = M.DescricaoAGT FROM tb03Produtos P, tb100MotivosDeIsencao M WHERE M.CodigoMotivo = 'M02'"))
    End Sub

    <Fact>
    Public Sub UmCodigoSemLinhaNaoEhEncontrado()
        ' The look-ups of an exemption reason (and its name) and of a menu product by a code with no row, and of a tax by a name with none.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Assert.Null(MotivoDeIsencao.BUSCAR_UM_MOTIVO_POR_CODIGO(St, "M99"))
        Assert.Null(New MotivoDeIsencao(St).BUSCAR_NOME_POR_CODIGO("M99"))
        Assert.Null(New Imposto(St).BUSCAR_UM_IMPOSTO_POR_NOME("IVA 7%"))
        Assert.Null(ServicoParaMenu.BUSCAR_UM_PRODUTO_POR_CODIGO(St, "P9"))
    End Sub
End Class
