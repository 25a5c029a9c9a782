''' <summary>
''' Fills three panels, one for each category level, with a freshly created child control when the
''' form loads. The load handler also resets the tab control to its first tab. Each fill clears its
''' panel, creates the child, copies this form's connection-string and test-mode footer texts into
''' the child's matching footers, and docks it to fill the panel. The three fills are independent
''' and touch only their own panel.
''' </summary>
Public Class MenuTodaCategoriaN3

    Private Sub IR_PARA_MICRO_CATEGORIAS()
        ' Clearing first means a repeated call replaces the hosted control instead of stacking a
        ' second one.
        panelMicroCategorias.Controls.Clear()
        Dim c As Fz02MenuMicroCategoriasN3 = New Fz02MenuMicroCategoriasN3()
        ' Footer texts are copied once, so later changes here do not reach the child.
        c.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        c.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        c.Dock = DockStyle.Fill
        panelMicroCategorias.Controls.Add(c)
    End Sub

    Private Sub IR_PARA_CATEGORIAS()
        panelCategorias.Controls.Clear()
        Dim c As Fz02MenuCategoriasN3 = New Fz02MenuCategoriasN3()
        c.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        c.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        c.Dock = DockStyle.Fill
        panelCategorias.Controls.Add(c)
    End Sub
    Private Sub IR_PARA_super_categoria()
        panelSuperCategorias.Controls.Clear()
        Dim c As Fz02MenuSuperCategoriasN3 = New Fz02MenuSuperCategoriasN3()
        c.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        c.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        c.Dock = DockStyle.Fill
        panelSuperCategorias.Controls.Add(c)
    End Sub

    Private Sub CONTROLO_GERAL()
        IR_PARA_MICRO_CATEGORIAS()
        IR_PARA_CATEGORIAS()
        IR_PARA_super_categoria()
    End Sub

    Private Sub MenuTodaVenda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabControl1.SelectedIndex = 0
        CONTROLO_GERAL()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
    End Sub

    Private Sub panelMicroCategorias_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelMicroCategorias.Paint

    End Sub
End Class
