' On load, reads the stored private key text, shows it, and colours the label by whether it
' matches the key in the running text box.
Imports Torvalor.JalviZa.Ficheiro

Public Class FrmAssinaturaDaPROGRAMADOR

    Private Sub FrmAssinaturaDaPROGRAMADOR_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim chavePrivadaReal As String = LER_CONTEUDO_TXT("C:\Wimdows/PrivateKeyCLIENTE.txt")

        Me.textoChavePrivadaReal.Text = chavePrivadaReal

        Dim chavePrivadaRodando As String = Me.textoChavePrivadaRodando.Text

        ' Plain string equality, so any extra whitespace or line break read from the file gives
        ' ERRO.
        If chavePrivadaReal = chavePrivadaRodando Then

            legendaValidaChaves.Text = "CORRECTO"
            legendaValidaChaves.ForeColor = Color.Green
        Else

            legendaValidaChaves.Text = "ERRO"
            legendaValidaChaves.ForeColor = Color.Red

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Ends the whole application, not just this form.
        System.Windows.Forms.Application.Exit()
    End Sub
End Class
