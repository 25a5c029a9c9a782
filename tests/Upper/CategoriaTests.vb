Imports System.Reflection
Imports System.Windows.Forms
Imports Torvalor.UniversalForms
Imports Xunit

' 014: with one level of categories, a product category is saved under the default category GERAL;
' with two, a subcategory takes the category registered from its screen.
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
End Class
