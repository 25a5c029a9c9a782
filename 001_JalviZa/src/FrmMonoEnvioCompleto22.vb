''' <summary>
''' Windows form whose load handler does nothing and whose click handler closes the form.
''' </summary>
Public Class FrmMonoEnvioCompleto22
    Private Sub FrmMonoEnvioCompleto22_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub botaoFinalizar_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub
End Class
