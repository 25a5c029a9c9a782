Imports System.Reflection
Imports System.Windows.Forms
Imports Torvalor.UniversalForms
Imports Xunit

' 014: with one level of categories, a product category is saved under the default category GERAL;
' with two, a subcategory takes the category registered from its screen; and the category and family
' screens save and delete the record the user works on.
<Collection("Ecras")>
Public Class CategoriaTests
    <Fact>
    Public Sub NovaCategoriaFicaNaCategoriaGeral()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Using Ecra As New F02MicroCategoriaProdutoSoN1
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.rodapeCodigoMicroCategoria.Text = "Novo"
            Ecra.rodapeEstamosEmTeste.Text = "False"
            Ecra.Show()
            Ecra.Controls.Find("textoDesignacao", True).Single().Text = "Bebidas"
            Ecras.CLICAR(Ecra, "BunifuThinButton21")
        End Using

        Dim Categoria = New ProdutoMicroCategoria22(St).Listar_Todas_Categorias().Single()
        Assert.Equal("Bebidas", Categoria.Designacao)
        Assert.Equal("GERAL", Categoria.Nome_Categoria)
    End Sub

    <Fact>
    Public Sub ACategoriaCriadaNaSubcategoriaFicaEscolhida()
        ' The category button: the category registered in the dialog it opens is the one chosen.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Dim Vistos As New HashSet(Of Form)
        Using Ecra As New F02MicroCategoriaProdutoSoN2
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.rodapeCodigoMicroCategoria.Text = "Novo"
            Ecra.rodapeEstamosEmTeste.Text = "False"
            Ecra.Show()
            Ecras.FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ecra.Controls.Find("botaoCategoria", True).Single(), {EventArgs.Empty}),
                Function(Dialogo)
                    If Not TypeOf Dialogo Is F02CategoriaProdutoSoN2 Then Return False
                    If Vistos.Add(Dialogo) Then
                        Dialogo.Controls.Find("textoDesignacao", True).Single().Text = "Bebidas"
                        Dialogo.BeginInvoke(New Action(Sub() Ecras.CLICAR(Dialogo, "BunifuThinButton21")))
                    End If
                    Return True
                End Function)

            Assert.Equal("Bebidas", Ecra.Controls.Find("ComboCategorias", True).Single().Text)
            Assert.Equal(Ecras.LER(St, "SELECT CodigoCategoriaProduto FROM tb03CategoriaProdutos WHERE Designacao = 'Bebidas'"), Ecra.rodapeCodigoCategoria.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Clicks Controlo50; in the first screen of type T that opens, Nome50 is typed and saved.
    ''' </summary>
    Private Sub CRIAR_NO_DIALOGO(Of T As Form)(Controlo50 As Object, Nome50 As String)
        Dim Vistos As New HashSet(Of Form)
        Ecras.FECHAR_DIALOGOS(Sub() Controlo50.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controlo50, {EventArgs.Empty}),
            Function(Dialogo)
                If Not TypeOf Dialogo Is T Then Return False
                If Vistos.Add(Dialogo) Then
                    Dialogo.Controls.Find("textoDesignacao", True).Single().Text = Nome50
                    Dialogo.BeginInvoke(New Action(Sub() Ecras.CLICAR(Dialogo, "BunifuThinButton21")))
                End If
                Return True
            End Function)
    End Sub

    <Fact>
    Public Sub AFamiliaCriadaNaCategoriaFicaEscolhida()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Using Ecra As New F02CategoriaProdutoN3
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.rodapeCodigoCategoria.Text = "Novo"
            Ecra.Show()
            CRIAR_NO_DIALOGO(Of F02SuperCategoriaProdutoN3)(Ecra.Controls.Find("botaoSuperCategoria", True).Single(), "Bebidas")

            Assert.Equal("Bebidas", Ecra.Controls.Find("comboSuperCategoria", True).Single().Text)
            Assert.Equal(Ecras.LER(St, "SELECT CodigoSuperCategoriaProduto FROM tb03SuperCategoriaProdutos WHERE Designacao = 'Bebidas'"), Ecra.rodapeCodigoSuperCategoria.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ACategoriaDoAtalhoFicaGravadaENumeradaDe01()
        ' The default GERAL comes first in the list and is not shown, nor counted.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Using Ecra As New FrmMenuCategoriaSoN2
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.Show()
            CRIAR_NO_DIALOGO(Of F02CategoriaProdutoSoN2)(GetType(FrmMenuCategoriaSoN2).GetProperty("botaoAddNovo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Ecra), "Sumos")

            Dim Linha = Assert.Single(CType(Ecra.Controls.Find("Tabela", True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow))
            Assert.Equal("01|Sumos", Linha.Cells(0).Value & "|" & Linha.Cells(2).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ExcluirUmaFamiliaNaoExcluiUmaSubcategoria()
        ' The family Bebidas and the subcategory Sumos have the same code; the user confirms.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("INSERT INTO tb03SuperCategoriaProdutos VALUES ('01', '', 'Bebidas', 0, 0, 2);" & vbLf &
                                                 "INSERT INTO tb03MicroCategoriaProdutos VALUES ('0', '01', '', 'Sumos', 0, 0, 1);")
        Using Janela As New Form, Menu As New Fz02MenuSuperCategoriasN3
            Menu.rodapeStringDeConexao.Text = St
            Janela.Controls.Add(Menu)
            Janela.Show()
            Dim Tabela = CType(Menu.Controls.Find("Tabela", True).Single(), DataGridView)
            Tabela.ClearSelection()
            Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "01").Selected = True
            Dim Perguntou = False
            Ecras.FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Menu.Controls.Find("botaoExcluir", True).Single(), {EventArgs.Empty}),
                Function(Dialogo)
                    If Perguntou Then Return False
                    Perguntou = True
                    Dialogo.DialogResult = DialogResult.Yes
                    Return True
                End Function)
        End Using

        Assert.Equal("1", Ecras.LER(St, "SELECT Excluido FROM tb03SuperCategoriaProdutos WHERE CodigoSuperCategoriaProduto = '01'"))
        Assert.Equal("Sumos", Ecras.LER(St, "SELECT Designacao FROM tb03MicroCategoriaProdutos"))
    End Sub
End Class
