Imports System.Reflection
Imports System.Windows.Forms
Imports Torvalor.EmpresaGERAL
Imports Xunit

' 010: an inventory count lists every product with its stock; confirming a counted quantity takes
' the shortage out of the batches, or opens a new batch for the surplus.
<Collection("Ecras")>
Public Class InventarioTests
    Private Const Produto As String =
        "INSERT INTO tb03Produtos (CodigoProduto, Designacao, MetodoCusteio, EstoqueActual, PrecoFixoDeCompra, DataExpiracao, EhServico, Excluido) VALUES ('P01', 'Caderno', 'FIFO', 10, 50, '2028-01-01 00:00:00', 0, 0);" & vbLf &
        "INSERT INTO tb03LoteProdutos (Numeracao, CodigoLote, CodigoProduto, PrecoCompraUnitario, CustoAdicionalUnitario, QuantidadeInicial, Existencia, DataRegistoDiario, DataCompra, DataExpiracao, LotePadrao, NomeLote) VALUES " &
        "(1, 'Lt01', 'P01', 50, 0, 10, 10, '2026-01-05 00:00:00', '2026-01-05 00:00:00', '2028-01-01 00:00:00', 'Não', 'Lote 1');"

    ''' <summary>
    ''' Opens a count, then confirms the product's counted quantity as FrmInventarioREAL does.
    ''' </summary>
    Private Shared Function CONTAR(Contados50 As Integer, Optional Base50 As String = Produto) As String
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Base50)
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

    ''' <summary>
    ''' A product with no expiry date nor purchase price is counted like any other.
    ''' </summary>
    <Fact>
    Public Sub UmProdutoSemValidadeTambemEContado()
        Dim St = CONTAR(7, Produto.Replace("50, '2028-01-01 00:00:00', 0, 0);", "NULL, NULL, 0, 0);"))
        Assert.Equal("Lt01|7", Ecras.LER(St, "SELECT CodigoLote, Existencia FROM tb03LoteProdutos"))
    End Sub

    ''' <summary>
    ''' EXECUTAR opens each product's count in turn: the first is counted (7) and saved, the second
    ''' cancelled. The summary counts one of each, and the count is the screen's user's.
    ''' </summary>
    <Fact>
    Public Sub OExecutarContaSoOQueFoiGuardadoEComOUtilizador()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto & vbLf & "INSERT INTO tb03Produtos (CodigoProduto, Designacao, MetodoCusteio, EstoqueActual, PrecoFixoDeCompra, DataExpiracao, EhServico, Excluido) VALUES ('P02', 'Lápis', 'FIFO', 5, 20, '2028-01-01 00:00:00', 0, 0);")
        Dim CodigoInventario = New Inventario(St).ADICIONAR23(Now, "Inventário anual", "N", "admin")
        Dim Vistos As New HashSet(Of Form), Resumo = ""
        Using Ecra As New FrmCriarInventario
            CType(Ecra.Controls.Find("rodape4", True).Single(), StatusStrip).Items("rodapeCodigoInventario").Text = CodigoInventario
            Ecra.rodapeCaminho.Text = St
            Ecra.rodapeusername.Text = "admin"
            Ecra.Show()
            Ecra.GetType().GetMethod("CARREGAR_PRODUTOS", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ecra, Nothing)
            Ecras.FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ecra.Controls.Find("botaoNovo", True).Single(), {EventArgs.Empty}),
                Function(Dialogo)
                    If Not TypeOf Dialogo Is FrmInventarioREAL Then
                        Dim Texto = CStr(Dialogo.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Dialogo))
                        If Texto IsNot Nothing AndAlso Texto.Contains("processados") Then Resumo = Texto
                        Return False
                    End If
                    If Vistos.Add(Dialogo) AndAlso Vistos.Count = 1 Then
                        Dialogo.Controls.Find("textoQuantidadeActual", True).Single().Text = "7"
                        Dialogo.BeginInvoke(New Action(Sub() Ecras.CLICAR(Dialogo, "botaoConcluir")))
                    End If
                    Return Vistos.Count = 1
                End Function)
        End Using
        Assert.Contains("Total processados: 2" & vbNewLine & "Total Actualizados: 1" & vbNewLine & "Total não actualizados: 1", Resumo)
        Assert.Equal("1|admin", Ecras.LER(St, "SELECT COUNT(*), Username FROM tb03LoteHistorico"))
    End Sub

    ''' <summary>
    ''' Fz01Inventario lists a count that another workstation has cancelled meanwhile; the user
    ''' cancels it too and confirms: the screen does not say it was cancelled.
    ''' </summary>
    <Fact>
    Public Sub AnularUmInventarioQueJaNaoExisteNaoDizQueFoiAnulado()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Produto)
        Dim CodigoInventario = New Inventario(St).ADICIONAR23(Now, "Inventário anual", "N", "admin")
        Dim Pergunta As Form = Nothing, Aviso = ""
        Using Janela As New Form, Painel As New Fz01Inventario
            Painel.rodapeCaminho.Text = St
            Janela.Controls.Add(Painel)
            Janela.Show()
            CType(Painel.Controls.Find("Tabela_Funcionario", True).Single(), DataGridView).Rows(0).Selected = True
            Assert.True(New Inventario(St).EXCLUIRDEFINITIVAMENTE(CodigoInventario))
            Ecras.FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Painel.Controls.Find("botaoExcluir", True).Single(), {EventArgs.Empty}),
                Function(Dialogo)
                    If Dialogo Is Pergunta Then Return True
                    If Pergunta IsNot Nothing Then
                        Aviso = CStr(Dialogo.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Dialogo))
                        Return False
                    End If
                    Pergunta = Dialogo
                    Dialogo.DialogResult = DialogResult.Yes
                    Return True
                End Function)
        End Using
        Assert.Equal("Não foi possível anular o inventário!", Aviso)
    End Sub
End Class
