''' <summary>
''' Form offering two actions: open the details form as a modal dialog, or end the entire
''' application.
''' </summary>
Public Class FrmErroMAC
    Private Sub botaoVerDetalhes_Click(sender As Object, e As EventArgs) Handles botaoVerDetalhes.Click
        ' Using disposes the modal dialog once ShowDialog returns.
        Using frmDetalhe As New FrmDetalheErroMAC
            frmDetalhe.ShowDialog()
        End Using

    End Sub

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Application.Exit()
    End Sub

    Private Sub FrmErroMAC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
