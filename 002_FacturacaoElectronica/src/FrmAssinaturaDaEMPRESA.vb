' On load, shows the key returned by LER_CONTEUDO_TXT for a fixed file path and compares it with
' the running-key text box, marking the label green "CORRECTO" or red "ERRO"; Button2 closes the
' application.
Imports Torvalor.JalviZa.Ficheiro
Public Class FrmAssinaturaDaEMPRESA
    Private Sub FrmAssinaturaDaEMPRESA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim key As String = LER_CONTEUDO_TXT("C:\Wimdows/PrivateKeyCLIENTE.txt")
        textoChavePrivadaReal.Text = key

        'verifica se as chaves são iguais
        Dim verificaChave As String = textoChavePrivadaRodando.Text

        ' Matching is exact string equality against the text box's content at load time.
        If key = verificaChave Then
            legendaValidaChaves.Text = "CORRECTO"
            legendaValidaChaves.ForeColor = Color.Green
        Else
            legendaValidaChaves.Text = "ERRO"
            legendaValidaChaves.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Application.Exit()
    End Sub
End Class
