''' <summary>
''' The product categories in two or three levels, as the footer rodapeNivel says: 014's
''' Fz02MenuSubCategoriasN2 (categories and sub-categories) or MenuTodaCategoriaN3 (with super
''' categories), placed in the window.
''' </summary>
Public Class FrmMenuCategoriaMultiNivel

    Private Sub FrmMenuCategoriaMultiNivel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        panelCategorias.Controls.Clear()
        If rodapeNivel.Text = "3" Then
            Dim Menu3 As New Torvalor.UniversalForms.MenuTodaCategoriaN3
            Menu3.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            Menu3.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
            Menu3.rodapeNivelDeCategorias.Text = rodapeNivel.Text
            Menu3.Dock = DockStyle.Fill
            panelCategorias.Controls.Add(Menu3)
        Else
            Dim Menu2 As New Torvalor.UniversalForms.Fz02MenuSubCategoriasN2
            Menu2.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            Menu2.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
            Menu2.Dock = DockStyle.Fill
            panelCategorias.Controls.Add(Menu2)
        End If
    End Sub
End Class
