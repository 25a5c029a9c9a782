''' <summary>
''' A form where the Gravar button hands control to IR_EFECTIVAR_CORRECCAO and the Cancelar button
''' closes the form.
''' </summary>
Public Class FrmCorreccaoDocumentoFE

    Private Sub IR_EFECTIVAR_CORRECCAO()

    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        IR_EFECTIVAR_CORRECCAO()
    End Sub


    Private Sub FrmCorreccaoDocumentoFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
