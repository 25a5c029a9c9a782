' Opens the electronic invoicing form modally from a link on this panel, after copying this
' panel's connection footer text into it.
Imports Torvalor.AGT

Public Class FzPainelControloInicio

    Private Sub botaoEditarFacturacaoElectronica_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoEditarFacturacaoElectronica.LinkClicked
        Dim adicionarVenda As New FrmAdrirFE
        adicionarVenda.rodapeConexao.Text = rodapeConexao.Text
        adicionarVenda.ShowDialog()
        ' A form shown with ShowDialog is not disposed on close, so it is released here.
        adicionarVenda.Dispose()
    End Sub
End Class
