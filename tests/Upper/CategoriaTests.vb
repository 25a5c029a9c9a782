Imports Torvalor.UniversalForms
Imports Xunit

' 014: with one level of categories, a product category is saved under the default category GERAL.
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
End Class
