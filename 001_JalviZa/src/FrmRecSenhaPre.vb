''' <summary>
''' "Esqueci minha senha": asks for the user name, then opens FrmRecuperacaoSenha, which sends that
''' user a new password by mail.
''' </summary>
Public Class FrmRecSenhaPre

    Private Sub CONTINUAR()
        Dim nome As String = textoUsername.Text
        If UtilizadorLocalPoras.ESTE_UTILIZADOR_EXISTE(nome) Then
            Dim Recuperacao As New FrmRecuperacaoSenha
            Recuperacao.rodapeUsername.Text = nome
            Me.Hide()
            Recuperacao.ShowDialog()
            Me.Close()
        Else
            MessageBox.Show("Utilizador desconhecido", "SIGE/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub botaoContinuar_Click(sender As Object, e As EventArgs) Handles botaoContinuar.Click
        CONTINUAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The login that opened this form stays hidden, so closing it ends the program.
    ''' </summary>
    Private Sub FrmRecSenhaPre_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
