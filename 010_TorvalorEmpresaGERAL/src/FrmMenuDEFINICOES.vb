' Fills the central panel with a fresh docked FzParametrosDoAplicativo on load and on each button
' click, discarding whatever the panel held before.
Imports Torvalor.JalviZa

Public Class FrmMenuDEFINICOES

    Private Sub IR_PARA_DEFINICOES_DO_APLICATIVO()
        ' Snapshot the children first, because Clear detaches them without disposing; an empty
        ' panel gives a zero-length array.
        Dim antigos(Me.panelSalaCentral.Controls.Count - 1) As Control
        Me.panelSalaCentral.Controls.CopyTo(antigos, 0)
        Me.panelSalaCentral.Controls.Clear()
        For Each antigo As Control In antigos
            antigo.Dispose()
        Next
        Dim frmDefinicaoDoAplicativo As New FzParametrosDoAplicativo
        ' Footer texts are copied once, so later changes here don't reach the child.
        frmDefinicaoDoAplicativo.rodapeTipoItem.Text = Me.rodapeTipoItem.Text
        frmDefinicaoDoAplicativo.rodapeConexao.Text = Me.rodapeConexao.Text
        frmDefinicaoDoAplicativo.Dock = DockStyle.Fill
        Me.panelSalaCentral.Controls.Add(frmDefinicaoDoAplicativo)
    End Sub

    Private Sub FrmMenuDEFINICOES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call IR_PARA_DEFINICOES_DO_APLICATIVO()
    End Sub

    Private Sub botaoDefinicoesAplicativo_Click_1(sender As Object, e As EventArgs) Handles botaoDefinicoesAplicativo.Click
        Call IR_PARA_DEFINICOES_DO_APLICATIVO()
    End Sub

End Class
