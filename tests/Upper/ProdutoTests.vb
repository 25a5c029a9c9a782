Imports Torvalor.Produto.ACCESS
Imports Xunit

' 011: saving a new product (001's FrmProdutoVDRG "Salvar") stores it under a new AAM code with
' the names and rates of its category, unit, tax and exemption reason; saving it again updates it.
Public Class ProdutoTests
    Private Const Tabelas As String =
        "INSERT INTO tb03SuperCategoriaProdutos (CodigoSuperCategoriaProduto, Designacao, Comentario, Numeracao) VALUES ('0', 'GERAL', '', 1);" & vbLf &
        "INSERT INTO tb03CategoriaProdutos (CodigoCategoriaProduto, CodigoSuperCategoriaProduto, Designacao, Comentario, Numeracao) VALUES ('0', '0', 'GERAL', '', 1);" & vbLf &
        "INSERT INTO tb03MicroCategoriaProdutos (CodigoMicroCategoriaProduto, CodigoCategoriaProduto, Designacao, Comentario, Expira, Numeracao) VALUES ('05', '0', 'Papelaria', '', 0, 5);" & vbLf &
        "INSERT INTO tb03UnidadeProdutos (CodigoUnidadeProduto, Designacao, Comentario, Abreviatura, Numeracao) VALUES ('UN', 'Unidade', '', 'Un', 1);" & vbLf &
        "INSERT INTO tb100CategoriaImpostos (CodigoCategoriaImposto, Designacao) VALUES ('IVA', 'Imposto sobre o valor acrescentado');" & vbLf &
        "INSERT INTO tb100Impostos (CodigoCategoriaImposto, CodigoImposto, PaisDoImposto, CodigoImpostoAGT, DescricaoDoImposto, DataDeFimDeVigencia, TaxaDoImposto, EhEstatico, MontanteDoImposto, Estado) VALUES ('IVA', 'NOR', 'AO', 'NOR', 'IVA 14%', '2099-12-31 00:00:00', 14, 0, 0, 'A');" & vbLf &
        "INSERT INTO tb100MotivosDeIsencao (CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, Lei, Activo) VALUES ('IVA', 'M00', 'Regime geral', 'Regime geral', '', 1);" & vbLf &
        "INSERT INTO tb100TiposDeRetencoes (CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT) VALUES ('Padrao', 'Sem retenção', 0, 1, 1, '', '');"

    Private Shared Function CADERNO(Codigo50 As String, Preco50 As Double) As ProdutoCadastro
        Return New ProdutoCadastro With {.TipoDeItem = "P", .Codigocategoria = "05", .CodigoProduto = Codigo50, .Designacao = "Caderno A4",
            .CodigoUnidadeProduto = "UN", .Comentario = "", .PrecoDeVendaBruto = Preco50, .CaracterizacaoAduaneira = "", .NumeroOnu = "0",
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

        Assert.Equal(Codigo, ProdutoCadastro.GRAVAR_DADOS(St, CADERNO(Codigo, 650), Particular))
        Assert.Equal("1|650", Ecras.LER(St, "SELECT COUNT(*), CAST(MAX(PrecoDeVenda) AS INT) FROM tb03Produtos"))
    End Sub
End Class
