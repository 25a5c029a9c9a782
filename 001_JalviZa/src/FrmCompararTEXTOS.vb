''' <summary>
''' Colours both text boxes green when their contents match and red otherwise, running the same
''' check from the button and from each box's TextChanged event so the colour follows every edit.
''' </summary>
Public Class FrmCompararTEXTOS
    Public Sub TEXTOS_IGUAIS()

        Dim SQL1 As String = textoA.Text
        Dim SQL2 As String = textoB.Text
        Dim ExportarBD_ON As Boolean = False

        ' Under the default binary Option Compare, case and whitespace count, so "abc" against
        ' "ABC" shows red.
        If SQL1 = SQL2 Then

            textoA.ForeColor = Color.Green
            textoB.ForeColor = Color.Green

        Else

            textoA.ForeColor = Color.Red
            textoB.ForeColor = Color.Red

        End If


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TEXTOS_IGUAIS()
    End Sub

    Private Sub textoA_TextChanged(sender As Object, e As EventArgs) Handles textoA.TextChanged
        TEXTOS_IGUAIS()
    End Sub

    Private Sub textoB_TextChanged(sender As Object, e As EventArgs) Handles textoB.TextChanged
        TEXTOS_IGUAIS()
    End Sub
End Class
