Imports Torvalor.EmpresaGERAL
Imports Xunit

' 010: a write-off takes the quantity out of the product's batches, oldest first under FIFO,
' records each reduction as a write-off, and updates the product's stock.
<Collection("Ecras")>
Public Class BaixaTests
    Private Const Produto As String =
        "INSERT INTO tb03Produtos (CodigoProduto, Designacao, MetodoCusteio, EstoqueActual) VALUES ('P01', 'Caderno', 'FIFO', 12);" & vbLf &
        "INSERT INTO tb03LoteProdutos (Numeracao, CodigoLote, CodigoProduto, PrecoCompraUnitario, CustoAdicionalUnitario, QuantidadeInicial, Existencia, DataRegistoDiario, DataCompra, DataExpiracao, LotePadrao, NomeLote) VALUES " &
        "(1, 'Lt01', 'P01', 50, 0, 4, 4, '2026-01-05 00:00:00', '2026-01-05 00:00:00', '2028-01-01 00:00:00', 'Não', 'Lote 1'), " &
        "(2, 'Lt02', 'P01', 60, 0, 8, 8, '2026-02-05 00:00:00', '2026-02-05 00:00:00', '2028-06-01 00:00:00', 'Não', 'Lote 2');"

    <Fact>
    Public Sub ABaixaTiraDosLotesMaisAntigosPrimeiro()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto & vbLf &
            "INSERT INTO Tb00Utilizadores (NomeDeUsuario, NomeCompleto) VALUES ('admin', 'Ana Administradora'), ('gestor', 'Gil Gestor');")
        Using Ecra As New FrmDarBaixa
            Ecra.rodapeIdProduto.Text = "P01"
            Ecra.rodapeExistencia.Text = "12"
            Ecra.rodapeCaminho.Text = St
            Ecra.rodapeusername.Text = "admin"
            Ecra.Show()
            Ecra.Controls.Find("textoQuantidade", True).Single().Text = "6"
            Ecra.Controls.Find("textoMotivo", True).Single().Text = "Caixa molhada"
            Ecras.CLICAR(Ecra, "botaoNovo")
        End Using

        Assert.Equal("Lt01|0" & vbLf & "Lt02|6", Ecras.LER(St, "SELECT CodigoLote, Existencia FROM tb03LoteProdutos ORDER BY Numeracao"))
        Assert.Equal("Lt01|4|1|admin" & vbLf & "Lt02|2|1|admin", Ecras.LER(St, "SELECT CodigoLote, CAST(Descontado AS INT), EhBaixa, Username FROM tb03LoteHistorico ORDER BY CodigoLote"))
        Assert.Equal("6", Ecras.LER(St, "SELECT CAST(EstoqueActual AS INT) FROM tb03Produtos"))

        ' FrtBaixaEstoque prints the history for another user, who signs as responsible.
        Dim Linhas = ImprimirBaixaPRODUTO.LISTAR(St, "gestor", "P01", Now.Date, Now.Date, False, "")
        Assert.Equal({"admin|-4|gestor", "admin|-2|gestor"}, Linhas.Select(Function(L) L.NomeDeUsuario & "|" & L.QuantidadeDescontadaTexto & "|" & L.NomeResponsavel))
        Assert.All(Linhas, Sub(L) Assert.Equal("Ana Administradora", L.NomeDoBaixante))
    End Sub

    <Fact>
    Public Sub UmaQuantidadeForaDoInteiroNaoFechaOEcra()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto)
        Using Ecra As New FrmDarBaixa
            Ecra.rodapeIdProduto.Text = "P01"
            Ecra.rodapeExistencia.Text = "12"
            Ecra.rodapeCaminho.Text = St
            Ecra.rodapeusername.Text = "admin"
            Ecra.Show()
            Ecra.Controls.Find("textoQuantidade", True).Single().Text = "99999999999"
            Ecra.Controls.Find("textoMotivo", True).Single().Text = "Caixa molhada"
            Ecras.CLICAR(Ecra, "botaoNovo")
        End Using

        Assert.Equal("Lt01|4" & vbLf & "Lt02|8", Ecras.LER(St, "SELECT CodigoLote, Existencia FROM tb03LoteProdutos ORDER BY Numeracao"))
        Assert.Equal("12", Ecras.LER(St, "SELECT CAST(EstoqueActual AS INT) FROM tb03Produtos"))
    End Sub

    <Fact>
    Public Sub OPrecoDeCompraDeUmLoteGuardaOsCentimos()
        ' The stock card prices a batch's exits at its unit cost plus its additional unit cost.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto.Replace("60, 0, 8", "60.25, 0.5, 8"))
        Assert.Equal(60.75, New LoteEstoque(St).BUSCAR_PRECO_DE_COMPRA_DO_PRODUTO_DE_UM_LOTE("Lt02"))
        Assert.Equal(60.75, New LoteEstoque27(St).BUSCAR_PRECO_DE_COMPRA_DO_PRODUTO_DE_UM_LOTE("Lt02"))
    End Sub

    <Fact>
    Public Sub OHistoricoDaBaixaSaiSemParametrosDaEmpresa()
        ' A company whose parameters have no row yet still lists its write-offs.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto & vbLf & "DELETE FROM tb00ParametrosEmpresa;")
        Assert.Empty(ImprimirBaixaPRODUTO.LISTAR(St, "admin", "P01", Now.Date, Now.Date, False, ""))
    End Sub

End Class
