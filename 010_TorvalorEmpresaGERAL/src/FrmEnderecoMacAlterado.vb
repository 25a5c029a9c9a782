Public Class FrmEnderecoMacAlterado

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Closing this warning by any route ends the whole application.
    ''' </summary>
    Private Sub FrmEnderecoMacAlterado_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Application.Exit()
    End Sub
End Class
