Namespace Global.Torvalor.EmpresaGERAL
    ''' <summary>
    ''' Shown by the sales menus when the module's licence time is out of range. Closing it by any
    ''' route ends the whole application (Mono raises FormClosing again from inside Application.Exit,
    ''' so that second call is not passed on).
    ''' </summary>
    Public Class FrmErroDeLicenca

        Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
            Application.Exit()
        End Sub

        Private Sub FrmErroDeLicenca_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
        End Sub
    End Class
End Namespace
