''' <summary>
''' Opens FrmCartaDeIntencao as a modal dialog when Button1 is clicked.
''' </summary>
Public Class FrmMenuDocumentos

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As New FrmCartaDeIntencao
        ' Blocks until the user closes the dialog.
        f.ShowDialog()
    End Sub
End Class
