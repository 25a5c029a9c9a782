Public Class FrmEnderecoMacAlterado

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Closing this warning by any route ends the whole application. Mono raises FormClosing again
    ''' from inside Application.Exit, so that second call is not passed on.
    ''' </summary>
    Private Sub FrmEnderecoMacAlterado_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub
End Class
