Imports Eldatix
Public Class FrmRecuperacaoSenha

    ''' <summary>
    ''' Fills the email and full-name labels from the record returned for the username in
    ''' rodapeUsername; ENVIAR_EMAIL later reads the recipient and greeting back from these labels,
    ''' so the form must have loaded first.
    ''' </summary>
    Private Sub BUSCAR_E_ECREVER()
        Dim user As String = rodapeUsername.Text
        Dim oUtilizador As New UtilizadorLocalPoras
        oUtilizador = UtilizadorLocalPoras.BUSCAR_UM_UTILIZADOR(user)
        legendaEmail.Text = oUtilizador.Email
        legendaNomeCompleto.Text = oUtilizador.NomeCompleto
    End Sub

    ''' <summary>
    ''' Disables the send button so a second click cannot start another reset while this one runs;
    ''' ENVIAR_EMAIL re-enables it at the end.
    ''' </summary>
    Private Sub iniciar_animacao()
        BunifuThinButton21.Enabled = False
        barraDeProgresso.Visible = True
        barraDeProgresso.Value = 10
    End Sub

    Private Sub ENVIAR_EMAIL()

        iniciar_animacao()
        Dim user As String = rodapeUsername.Text
        Dim Dest As String = legendaEmail.Text
        ' A new six-character value is made on each click, so each attempt sends a different
        ' password.
        Dim novaSenha As String = BuscaUrgente.BUSCAR_UM_TEXTO_ALEATORIO_DE_6_DIGITOS_ALFANUMERICOS()

        Dim REMETENTE As String = ModuloConexao.RemetenteServidorEmails
        Dim servidor As String = ModuloConexao.ServidorDeEmails
        Dim porta As String = ModuloConexao.PortaServidorEmail
        Dim emailRemetente As String = ModuloConexao.EmailPadrao
        Dim senha As String = ModuloConexao.SenhaServidorEmaisl
        Dim assunto As String = "Redefinição de Senha"
        Dim CORPOparte1 As String = "Exmo. Sr " & legendaNomeCompleto.Text & ", A sua senha foi redefinida para: "
        Dim CORPOparte2 As String = novaSenha & "."
        Dim CORPO As String = CORPOparte1 & CORPOparte2

        MessageBox.Show("Um email será enviado...", "Renletec Admin/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Dim T As Boolean = False
        Try
            ' The port is kept as text and converted here; a non-numeric value throws and is
            ' reported by the Catch as a network or address failure.
            T = CorreioElectronico.EnviarEmail2(servidor, CInt(porta), emailRemetente, senha, Dest, assunto, CORPO)
            Dim ENVIADO_TAMBEM As Boolean = False
            ' The stored password changes only after the send reports success, so a failed send
            ' leaves the old password in place.
            If T Then ENVIADO_TAMBEM = UtilizadorLocalPoras.ACTUALIZASENHA_DO_UTILIZADOR(user, novaSenha)
            If T And ENVIADO_TAMBEM Then
                MessageBox.Show("A SENHA FOI REDEFINIDA COM SUCESSO", "Renletec Admin/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Full success ends the whole application, not just this form.
                Application.Exit()
            Else

                MessageBox.Show("Falha ao redefinir a senha!", "Renletec Admin/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("FALHA AO ENVIAR O EMAIL!Verifique a conexão com a rede e o endereço de email!e tente novamente!", "Renletec Admin/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        BunifuThinButton21.Enabled = True

    End Sub

    Private Sub BunifuThinButton22_Click(sender As Object, e As EventArgs) Handles BunifuThinButton22.Click
        Me.Close()
    End Sub

    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        ENVIAR_EMAIL()
    End Sub

    Private Sub FrmRecuperacaoSenha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ECREVER()
    End Sub

    ' Mono raises FormClosing again from inside Application.Exit, so that second call is not passed on.
    Private Sub FrmRecuperacaoSenha_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any other close, including BunifuThinButton22's Me.Close, also ends the whole
        ' application.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub
End Class
