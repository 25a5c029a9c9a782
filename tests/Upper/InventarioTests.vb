Imports Torvalor.EmpresaGERAL
Imports Xunit

' 010: an inventory count lists every product with its stock; confirming a counted quantity takes
' the shortage out of the batches, or opens a new batch for the surplus.
Public Class InventarioTests
    Private Const Produto As String =
        "INSERT INTO tb03Produtos (CodigoProduto, Designacao, MetodoCusteio, EstoqueActual, PrecoFixoDeCompra, DataExpiracao, EhServico, Excluido) VALUES ('P01', 'Caderno', 'FIFO', 10, 50, '2028-01-01 00:00:00', 0, 0);" & vbLf &
        "INSERT INTO tb03LoteProdutos (Numeracao, CodigoLote, CodigoProduto, PrecoCompraUnitario, CustoAdicionalUnitario, QuantidadeInicial, Existencia, DataRegistoDiario, DataCompra, DataExpiracao, LotePadrao, NomeLote) VALUES " &
        "(1, 'Lt01', 'P01', 50, 0, 10, 10, '2026-01-05 00:00:00', '2026-01-05 00:00:00', '2028-01-01 00:00:00', 'Não', 'Lote 1');"

    ''' <summary>
    ''' Opens a count, then confirms the product's counted quantity as FrmInventarioREAL does.
    ''' </summary>
    Private Shared Function CONTAR(Contados50 As Integer) As String
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto)
        Dim CodigoInventario = New Inventario(St).ADICIONAR23(Now, "Inventário anual", "N", "admin")
        Dim Item = New ProdutosDoInventario(St).BUSCAR_UM_PRODUTO_DO_INTEVETARIO_POR_CODIGO_PRODUTO_E_CODIGO_INVENTARIO(CodigoInventario, "P01")
        Assert.Equal("10", Item.EstoqueAnterior)
        Assert.True(New ProdutosDoInventario(St).ACTUALIZAR_STOCK(St, CodigoInventario, "P01", Item.CodigoItemDoInventario, Item.PrecoDeCompra, Item.Dataexpiracao, CInt(Item.EstoqueAnterior), Contados50, "admin"))
        Assert.Equal(CStr(Contados50) & "|1", Ecras.LER(St, "SELECT CAST(EstoqueActual AS INT), Confirmado FROM tb03ProdutosDoInventario"))
        Assert.Equal(CStr(Contados50), Ecras.LER(St, "SELECT CAST(EstoqueActual AS INT) FROM tb03Produtos"))
        Return St
    End Function

    <Fact>
    Public Sub AFaltaSaiDoLote()
        Dim St = CONTAR(7)
        Assert.Equal("Lt01|7", Ecras.LER(St, "SELECT CodigoLote, Existencia FROM tb03LoteProdutos"))
    End Sub

    <Fact>
    Public Sub OExcessoAbreUmLoteNovo()
        Dim St = CONTAR(13)
        Assert.Equal("Lt01|10|10" & vbLf & "Lt02|3|3", Ecras.LER(St, "SELECT CodigoLote, QuantidadeInicial, Existencia FROM tb03LoteProdutos ORDER BY Numeracao"))
        Assert.Equal(#1/1/2028#, CDate(Ecras.LER(St, "SELECT DataExpiracao FROM tb03LoteProdutos WHERE CodigoLote = 'Lt02'")))
    End Sub
End Class
