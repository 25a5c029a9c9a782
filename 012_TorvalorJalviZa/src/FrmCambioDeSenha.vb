''' <summary>
''' A form for changing a user's password, working in a normal mode that needs the current password
''' or in a recovery mode chosen by the text of rodapeEhRecuperacao. On load it reads the user name
''' from rodaoeNomeDeUsuario, looks the user up through Utilizador using the connection string held
''' in rodapeStringDeConexao, and sets which fields start visible. Typing in the old-password box
''' checks it against the database on every change and shows the new-password fields only while it
''' matches. Typing in either new-password box reruns the validation. Saving repeats that
''' validation, checks the old password again outside recovery mode, calls
''' Utilizador.ACTUALIZA_SENHA, and closes the form only on success.
''' </summary>
Public Class FrmCambioDeSenha
    '*******************************************************************************************************************
    '                                   AMBIENTE DA TELA
    '*******************************************************************************************************************
    Private Sub BUSCAR_E_ESCREVER(ByVal NomeDeUsuario50 As String)
        Dim UNI_Utilizador As New Utilizador
        ' The empty Utilizador is replaced by the lookup result. The name shown comes from that
        ' record, and textoSenhaAntiga_TextChanged later uses textoNomeDeUsuario as the name to
        ' check.
        UNI_Utilizador = Utilizador.BUSCAR_UM_UTILIZADOR(rodapeStringDeConexao.Text, NomeDeUsuario50)
        textoNomeDeUsuario.Text = UNI_Utilizador.NomeDeUsuario

        ' The label text is compared with a Boolean, so it must hold text convertible to one, such
        ' as True or False. In recovery the old password cannot be typed, which makes the
        ' new-password fields visible at once.
        If rodapeEhRecuperacao.Text = True Then
            textoSenhaAntiga.Enabled = False
        Else
            textoSenhaAntiga.Enabled = True
        End If

        ' Outside recovery mode, the new-password fields and the save button stay hidden until the
        ' current password typed in textoSenhaAntiga is confirmed.
        textoSenha1.Visible = Not textoSenhaAntiga.Enabled
        textoSenha2.Visible = Not textoSenhaAntiga.Enabled
        legendaSenha1.Visible = Not textoSenhaAntiga.Enabled
        legendaSenha2.Visible = Not textoSenhaAntiga.Enabled
        botaoGravar.Visible = Not textoSenhaAntiga.Enabled
    End Sub

    ''' <summary>
    ''' Runs three checks in order: allowed characters in textoSenha1, then Validar.Senha on both
    ''' fields, then equality. The first failure sets a red message and disables botaoGravar. It
    ''' runs on every keystroke in either new field and again inside GRAVAR.
    ''' </summary>
    Private Function FORMULARIO_VALIDO() As Boolean
        Dim RESPOSTA As Boolean = False

        ' Only textoSenha1 is scanned for disallowed characters. textoSenha2 is covered by the
        ' equality test below, since an identical string holds the same characters.
        If Validar.NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA(textoSenha1.Text) Then
            ' And evaluates both Validar.Senha calls. A rejection of either field lands in the
            ' Else branch with the same message.
            If Validar.Senha(textoSenha1.Text) And Validar.Senha(textoSenha2.Text) Then


                If textoSenha1.Text = textoSenha2.Text Then
                    legendaValidacao.Visible = False
                    legendaValidacao.ForeColor = Color.Green
                    legendaValidacao.Text = "Tudo em dia!"
                    botaoGravar.Enabled = True
                    RESPOSTA = True
                Else
                    legendaValidacao.Visible = True
                    legendaValidacao.ForeColor = Color.Red
                    legendaValidacao.Text = "As senha que informou não são iguais"
                    botaoGravar.Enabled = False
                    RESPOSTA = False
                End If

            Else
                legendaValidacao.Visible = True
                legendaValidacao.ForeColor = Color.Red
                legendaValidacao.Text = "Por favor, informe a senha nos dois campos!"
                botaoGravar.Enabled = False
                RESPOSTA = False
            End If


        Else
            legendaValidacao.Visible = True
            legendaValidacao.ForeColor = Color.Red
            legendaValidacao.Text = "Existem caracteres não permitidos!"
            botaoGravar.Enabled = False
            RESPOSTA = False
        End If


        Return RESPOSTA
    End Function

    ''' <summary>
    ''' Reached from botaoGravar and from Enter in textoSenha2. The Enter path does not depend on
    ''' the button being visible or enabled, so FORMULARIO_VALIDO here is what blocks invalid input.
    ''' </summary>
    Private Sub GRAVAR()

        If FORMULARIO_VALIDO() Then
            Dim StringDeConexao As String = rodapeStringDeConexao.Text
            ' Reads the same user-name source as the Load handler, not textoNomeDeUsuario.
            Dim NomeDeUsuario As String = rodaoeNomeDeUsuario.Text
            Dim SenhaAntiga As String = textoSenhaAntiga.Text
            Dim NovaSenha As String = textoSenha1.Text

            If rodapeEhRecuperacao.Text = False Then
                ' TextChanged already checked the old password through ESTA_SENHA_EH_MESMO_DELE.
                ' This second check, through ESTE_USUARIO_TEM_ESTA_SENHA, is what decides whether
                ' the update runs.
                Dim ESTE_USUARIO_TEM_ESTA_SENHA As Boolean = Utilizador.ESTE_USUARIO_TEM_ESTA_SENHA(StringDeConexao, NomeDeUsuario, SenhaAntiga)
                If ESTE_USUARIO_TEM_ESTA_SENHA Then
                    Dim ACTUALIZAR As Boolean = Utilizador.ACTUALIZA_SENHA(StringDeConexao, NomeDeUsuario, NovaSenha)
                    If ACTUALIZAR Then
                        Dim MENSAGEM As String = "A SUA SENHA FOI CAMBIADA COM SUCESSO!"
                        MessageBox.Show(MENSAGEM, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form closes only after a successful update. On any failure it stays
                        ' open with the typed values intact so the user can retry.
                        Me.Close()
                    Else
                        MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBox.Show("A senha antiga não está correcta!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' In recovery no old password is checked, and the update runs as soon as the new
                ' pair is valid.
                Dim ACTUALIZAR As Boolean = Utilizador.ACTUALIZA_SENHA(StringDeConexao, NomeDeUsuario, NovaSenha)
                If ACTUALIZAR Then
                    Dim MENSAGEM As String = "A senha foi recuprada com sucesso!"
                    MessageBox.Show(MENSAGEM, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Falha ao recupearar a senha", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Else
            Dim MENSAGEM As String = "Por favor prencha correctamente os dados!"
            MessageBox.Show(MENSAGEM, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    '*******************************************************************************************************************
    '                                   ROTINAS DA TELA
    '*******************************************************************************************************************
    Private Sub FrmCambioDeSenha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim NomeDeUsuario As String = rodaoeNomeDeUsuario.Text

        BUSCAR_E_ESCREVER(NomeDeUsuario)
        textoSenhaAntiga.Focus()

    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        Me.Close()
    End Sub

    Private Sub textoSenha1_TextChanged(sender As Object, e As EventArgs) Handles textoSenha1.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    Private Sub textoSenha2_TextChanged(sender As Object, e As EventArgs) Handles textoSenha2.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    Private Sub textoSenhaAntiga_TextChanged(sender As Object, e As EventArgs) Handles textoSenhaAntiga.TextChanged
        ' Queries the database on every change. For example, typing a six-character password gives
        ' five mismatches, with the fields hidden, before the sixth character can match.
        Dim ESTA_SENHA_EH_MESMO_DELE As Boolean = Utilizador.ESTA_SENHA_EH_MESMO_DELE(rodapeStringDeConexao.Text, textoNomeDeUsuario.Text, textoSenhaAntiga.Text)

        If ESTA_SENHA_EH_MESMO_DELE Then
            textoSenha1.Visible = True
            textoSenha2.Visible = True
            botaoGravar.Visible = True
            legendaSenha1.Visible = True
            legendaSenha2.Visible = True
            legendaValidacao.Text = "A senha que informou está correcta!"
        Else
            textoSenha1.Visible = False
            textoSenha2.Visible = False
            botaoGravar.Visible = False
            legendaSenha1.Visible = False
            legendaSenha2.Visible = False
            legendaValidacao.Text = "A senha que informou está errada!"
        End If

    End Sub

    Private Sub textoSenhaAntiga_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenhaAntiga.KeyPress

        ' Chr(13) is Enter. It moves focus from the old password to textoSenha1, then to
        ' textoSenha2, where Enter saves.
        If e.KeyChar = Chr(13) Then
            textoSenha1.Focus()
        End If

    End Sub

    Private Sub textoSenha1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha1.KeyPress

        If e.KeyChar = Chr(13) Then
            textoSenha2.Focus()
        End If

    End Sub

    Private Sub textoSenha2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha2.KeyPress
        If e.KeyChar = Chr(13) Then
            GRAVAR()
        End If
    End Sub

    Private Sub selectorMostrarSenha_CheckedChanged(sender As Object, e As EventArgs) Handles selectorMostrarSenha.CheckedChanged
        ' Only the two new-password boxes change. textoSenhaAntiga keeps whatever masking it was
        ' given.
        textoSenha1.UseSystemPasswordChar = Not selectorMostrarSenha.Checked
        textoSenha2.UseSystemPasswordChar = Not selectorMostrarSenha.Checked
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' This list is shown for information only. The real rule is
        ' Validar.NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA, so the two must be changed together.
        Dim CARACTERES_PERMITIDOS As String = "Número  Letras +  .  -   _  @   #   /"
        Dim MENSAGEM As String = "São permitidos os seguintes caracteres;" & vbNewLine & CARACTERES_PERMITIDOS
        MessageBox.Show(MENSAGEM, "RENLETEC GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Question)
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub
End Class
