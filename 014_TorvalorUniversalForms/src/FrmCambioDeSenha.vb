''' <summary>
''' A form that changes a user's password, or sets a new one in recovery mode, using the connection
''' string, username and recovery flag held in the rodape* controls. On load, BUSCAR_E_ESCREVER
''' fills in the user and decides whether the old password is asked for. Outside recovery, each edit
''' of the old-password box checks it against the database, and the new-password fields appear only
''' while it matches. FORMULARIO_VALIDO runs on every edit of the two new-password boxes to update
''' the message label and the save button. GRAVAR runs the same validation again, checks the old
''' password again outside recovery, and then writes the new password through Utilizador.
''' </summary>
Public Class FrmCambioDeSenha

    Private Sub BUSCAR_E_ESCREVER(ByVal NomeDeUsuario50 As String)
        Dim UUU As New Utilizador
        ' The record from the database replaces the empty instance, so the username shown is the
        ' stored one rather than the incoming text.
        UUU = Utilizador.BUSCAR_UM_UTILIZADOR(Me.rodapeStringDeConexao.Text, NomeDeUsuario50)

        Me.textoNomeDeUsuario.Text = UUU.NomeDeUsuario

        ' In recovery mode the old-password box is disabled, so the visibility lines below show
        ' the new-password fields and save button straight away.
        If Me.rodapeEhRecuperacao.Text = True Then
            Me.textoSenhaAntiga.Enabled = False
        Else : Me.textoSenhaAntiga.Enabled = True
        End If

        ' Outside recovery mode, the new-password fields and the save button stay hidden until
        ' textoSenhaAntiga_TextChanged confirms the current password.
        Me.textoSenha1.Visible = Not Me.textoSenhaAntiga.Enabled
        Me.textoSenha2.Visible = Not Me.textoSenhaAntiga.Enabled

        Me.legendaSenha1.Visible = Not Me.textoSenhaAntiga.Enabled
        Me.legendaSenha2.Visible = Not Me.textoSenhaAntiga.Enabled

        Me.botaoGravar.Visible = Not Me.textoSenhaAntiga.Enabled
    End Sub

    ''' <summary>
    ''' Checks run in this order: allowed characters in textoSenha1 only, then Validar.Senha on both
    ''' boxes, then equality. The first check that fails shows a red message and disables save. For
    ''' example, "abc1" and "abc2" that both pass Validar.Senha end in the mismatch message.
    ''' textoSenha2's characters are covered only through the equality check.
    ''' </summary>
    Private Function FORMULARIO_VALIDO() As Boolean
        Dim RETORNO As Boolean = False

        If Validar.NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA(Me.textoSenha1.Text) Then

            ' Plain And evaluates both Validar.Senha calls even when the first one fails.
            If Validar.Senha(Me.textoSenha1.Text) And Validar.Senha(Me.textoSenha2.Text) Then
                If Me.textoSenha1.Text = Me.textoSenha2.Text Then
                    ' On success the label is hidden, so the green text never shows.
                    Me.legendaValidacao.Visible = False
                    Me.legendaValidacao.ForeColor = Color.Green
                    Me.legendaValidacao.Text = "Tudo em dia!"
                    Me.botaoGravar.Enabled = True
                    RETORNO = True
                Else
                    Me.legendaValidacao.Visible = True
                    Me.legendaValidacao.ForeColor = Color.Red
                    Me.legendaValidacao.Text = "As senha que informou não são iguais"
                    Me.botaoGravar.Enabled = False
                    RETORNO = False
                End If
            Else
                Me.legendaValidacao.Visible = True
                Me.legendaValidacao.ForeColor = Color.Red
                Me.legendaValidacao.Text = "Por favor, informe a senha nos dois campos!"
                Me.botaoGravar.Enabled = False
                RETORNO = False
            End If
        Else
            Me.legendaValidacao.Visible = True
            Me.legendaValidacao.ForeColor = Color.Red
            Me.legendaValidacao.Text = "Existem caracteres não permitidos!"
            Me.botaoGravar.Enabled = False
            RETORNO = False
        End If

        Return RETORNO
    End Function

    Private Sub GRAVAR()

        If Me.FORMULARIO_VALIDO() Then

            Dim StringDeConexao, UsernameDeRemetente, SenhaAntiga, SenhaNova As String

            StringDeConexao = Me.rodapeStringDeConexao.Text
            ' The username comes from rodaoeNomeDeUsuario, not from textoNomeDeUsuario, which the
            ' old-password check in textoSenhaAntiga_TextChanged uses.
            UsernameDeRemetente = Me.rodaoeNomeDeUsuario.Text

            SenhaAntiga = Me.textoSenhaAntiga.Text
            SenhaNova = Me.textoSenha1.Text

            ' CBool throws InvalidCastException if the recovery text is not convertible to
            ' Boolean.
            If Not CBool(Me.rodapeEhRecuperacao.Text) Then
                ' The old password is checked again here because saving can also start from Enter
                ' in textoSenha2, not only from the revealed button.
                Dim SENHADELE_EH_ESTA As Boolean = Utilizador.ESTE_USUARIO_TEM_ESTA_SENHA(StringDeConexao, UsernameDeRemetente, SenhaAntiga)

                If SENHADELE_EH_ESTA Then
                    Dim DEU_CERTO As Boolean = Utilizador.ACTUALIZA_SENHA(StringDeConexao, UsernameDeRemetente, SenhaNova)

                    If DEU_CERTO Then
                        Dim msg As String = "Os dados do utilizador foram registados"
                        MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBox.Show("A senha antiga não está correcta!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' Recovery writes the new password without any old-password check.
                Dim DEU_CERTO As Boolean = Utilizador.ACTUALIZA_SENHA(StringDeConexao, UsernameDeRemetente, SenhaNova)

                If DEU_CERTO Then
                    Dim msg As String = "A senha foi recuprada com sucesso!"
                    MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Falha ao recupearar a senha", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Else
            Dim msg As String = "Por favor prencha correctamente os dados!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Loading depends on the rodape* controls being filled in before the form is shown.
    ''' </summary>
    Private Sub FrmConfigurarUtilizadorInicio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim UsernameEntrante As String = Me.rodaoeNomeDeUsuario.Text
        BUSCAR_E_ESCREVER(UsernameEntrante)

        ' Focus starts on the old password even when it is disabled in recovery, in which case the
        ' call has no effect.
        Me.textoSenhaAntiga.Focus()

    End Sub

#Region "Botões de comando"
    Private Sub botaoGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub
#End Region

#Region "Campo de texto"
    Private Sub textoSenha1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textoSenha1.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    Private Sub textoSenha2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textoSenha2.TextChanged
        Me.FORMULARIO_VALIDO()
    End Sub

    ''' <summary>
    ''' Each keystroke triggers a database lookup. The new-password fields appear on a match and
    ''' hide again as soon as the text stops matching. Only the label text changes here, not its
    ''' visibility.
    ''' </summary>
    Private Sub textoSenhaAntiga_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textoSenhaAntiga.TextChanged
        Dim ElaEhAVerdadeira As Boolean = Utilizador.ESTA_SENHA_EH_MESMO_DELE(Me.rodapeStringDeConexao.Text, Me.textoNomeDeUsuario.Text, Me.textoSenhaAntiga.Text)
        If ElaEhAVerdadeira Then
            Me.textoSenha1.Visible = ElaEhAVerdadeira
            Me.textoSenha2.Visible = ElaEhAVerdadeira
            Me.botaoGravar.Visible = ElaEhAVerdadeira
            Me.legendaSenha1.Visible = ElaEhAVerdadeira
            Me.legendaSenha2.Visible = ElaEhAVerdadeira
            Me.legendaValidacao.Text = "A senha que informou está correcta!"
        Else
            Me.textoSenha1.Visible = ElaEhAVerdadeira
            Me.textoSenha2.Visible = ElaEhAVerdadeira
            Me.botaoGravar.Visible = ElaEhAVerdadeira
            Me.legendaSenha1.Visible = ElaEhAVerdadeira
            Me.legendaSenha2.Visible = ElaEhAVerdadeira
            Me.legendaValidacao.Text = "A senha que informou está errada!"
        End If

    End Sub
#End Region

#Region "Teclas pressionadas nas caixas"

    Private Sub textoSenhaAntiga_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textoSenhaAntiga.KeyPress
        ' ChrW(Keys.Enter) is the carriage-return character, so Enter moves focus along the
        ' fields.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.textoSenha1.Focus()
        End If
    End Sub

    Private Sub textoSenha1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textoSenha1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.textoSenha2.Focus()
        End If
    End Sub

    Private Sub textoSenha2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textoSenha2.KeyPress
        ' Enter in the last box saves through GRAVAR, which still validates the form and checks
        ' the old password.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Invoco o botão de comando grava.
            Me.GRAVAR()
        End If
    End Sub

#End Region


    Private Sub selectorMostrarSenha_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles selectorMostrarSenha.CheckedChanged
        ' Only the two new-password boxes are unmasked; the old-password box is left as it is.
        Me.textoSenha1.UseSystemPasswordChar = Not Me.selectorMostrarSenha.Checked
        Me.textoSenha2.UseSystemPasswordChar = Not Me.selectorMostrarSenha.Checked
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The list is only displayed to the user; the actual check is done by
        ' Validar.NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA.
        Dim os_caracteres_que_posso_escrever As String = "Número  Letras +  .  -   _  @   #   /"
        Dim mensagem As String = "São permitidos os seguintes caracteres;" + vbNewLine + os_caracteres_que_posso_escrever
        MessageBox.Show(mensagem, "RENLETEC GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Question)
    End Sub
End Class
