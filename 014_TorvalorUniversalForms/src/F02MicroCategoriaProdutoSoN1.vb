''' <summary>
''' The category editor for one level of categories: F02MicroCategoriaProdutoSoN2 with the parent
''' fixed to the default category "0" (GERAL), so that its picker stays hidden.
''' </summary>
Public Class F02MicroCategoriaProdutoSoN1
    Inherits F02MicroCategoriaProdutoSoN2

    Private Sub F02MicroCategoriaProdutoSoN1_Load(sender As Object, e As EventArgs) Handles Me.Load
        rodapeCodigoCategoria.Text = "0"
        legendaCategoria.Visible = False
        ComboCategorias.Visible = False
        botaoCategoria.Visible = False
    End Sub
End Class
