''' <summary>
''' Administrator menu form: loading it runs a connection-data routine with an empty body, and its
''' exit menu item ends the application immediately, while a separate routine asks for Yes/No
''' confirmation before exiting.
''' </summary>
Public Class FrmMenuAdministrador
    Private Sub ANULAR_EMISSAO_DO_DOCUMENTO()
        Dim regexto = "Tem certeza de que deseja Sair do aplicativo?" & vbCrLf &
            "Confirmação de saída"
        Dim resposta = MessageBox.Show(regexto, "Renletec Gestão/Cancelando uma venda!",
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Any answer other than Yes, including closing the dialog, leaves the application running.
        If resposta = Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub
    Private Sub DADOS_DA_CONEXAO()

    End Sub
    Private Sub SairDaAplicaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SairDaAplicaçãoToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub FrmMenuAdministrador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DADOS_DA_CONEXAO()

    End Sub
End Class
