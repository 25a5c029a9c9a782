' Runs the first-time user setup window. On load it looks up the user named in rodaoeNomeDeUsuario
' through the connection string in rodapeStringDeConexao, writes the username and clears the name
' and gender fields. Edits to name, gender, passwords, phone or email rerun FORMULARIO_VALIDO,
' which sets legendaValidacao and enables or disables botaoGravar; edits to name, nickname, gender
' or title rebuild the title preview in Label12. GRAVAR validates again, updates the user record
' and then initializes the subscriber names. The shared PeloBotao80 flag lets the form close only
' after a successful save or a confirmed cancel.
Imports Torvalor.JalviZa
Imports Torvalor.UniversalForms

Public Class FrmConfigurarUtilizadorInicio

    Private Sub BUSCAR_E_ESCREVER(ByVal NomeDeUsuario50 As String)
        '   PRIMEIRO VAMOS BUSCAR O USUÁRIO
        Dim UmUtilizador As New Torvalor.JalviZa.Utilizador()
        ' The empty Utilizador created above is replaced by whatever BUSCAR_UM_UTILIZADOR returns
        ' for this connection string and username.
        UmUtilizador = Torvalor.JalviZa.Utilizador.BUSCAR_UM_UTILIZADOR(rodapeStringDeConexao.Text, NomeDeUsuario50)
        '   DEPOIS, VAMOS ESCREVER OS DADOS NO FORMULÁRIO!
        textoNomeDeUsuario.Text = UmUtilizador.NomeDeUsuario
        ' Name and gender start blank, so the user has to enter both before the form can pass
        ' validation.
        textoNomeCompleto.Text = ""
        comboGenero.Text = ""


        ' comboGenero was just cleared, so the title list is reloaded for an empty gender here.
        LISTAR_TITULOS(comboGenero.Text)
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order: name, gender, both passwords, matching passwords, phone, email.
    ''' The first failure shows its red message, disables botaoGravar and returns False. Only a full
    ''' pass enables saving. The TextChanged handlers call this for its side effects on the label
    ''' and button, while GRAVAR uses the return value.
    ''' </summary>
    Private Function FORMULARIO_VALIDO() As Boolean
        FORMULARIO_VALIDO = False
        ' Keeps only the upper-cased first character of the gender text, so "masculino" gives "M"
        ' and "f" gives "F", while an empty combo gives "" and fails the gender check.
        Dim GENER0_ABREVIADO As String = UCase(Microsoft.VisualBasic.Left(comboGenero.Text, 1))
        If Validar.NomeDePessoa(textoNomeCompleto.Text) = True Then
            If GENER0_ABREVIADO = "M" Or UCase(GENER0_ABREVIADO) = "MASCULINO" Or GENER0_ABREVIADO = "F" Or UCase(GENER0_ABREVIADO) = "FEMININO" Then
                '   AQUI PRECISAMOS VALIDAR AS SENHAS
                If Validar.Senha(textoSenha1.Text) = True And Validar.Senha(textoSenha2.Text) = True Then
                    ' Each password must first pass Validar.Senha on its own, and only then are
                    ' the two compared with each other.
                    If textoSenha1.Text = textoSenha2.Text Then
                        '   VAMOS VALIDAR O TELEFONE E O EMAIL
                        If Validar.Telefone(textoTelefone.Text) = True Then
                            If Validar.Email(textoEmail.Text) = True Then
                                'AQUI ESTÁ TUDO VÁLIDO
                                legendaValidacao.Visible = False
                                legendaValidacao.ForeColor = Color.Green
                                legendaValidacao.Text = "Tudo em dia!"
                                botaoGravar.Enabled = True
                                FORMULARIO_VALIDO = True
                            Else
                                legendaValidacao.Visible = True
                                legendaValidacao.ForeColor = Color.Red
                                legendaValidacao.Text = "Por favor informe um email válido!"
                                botaoGravar.Enabled = False
                                FORMULARIO_VALIDO = False
                            End If
                        Else
                            legendaValidacao.Visible = True
                            legendaValidacao.ForeColor = Color.Red
                            legendaValidacao.Text = "Por favor informe um nº tde telefone válido!"
                            botaoGravar.Enabled = False
                            FORMULARIO_VALIDO = False
                        End If
                    Else
                        legendaValidacao.Visible = True
                        legendaValidacao.ForeColor = Color.Red
                        legendaValidacao.Text = "As senha que informou não são iguais"
                        botaoGravar.Enabled = False
                        FORMULARIO_VALIDO = False
                    End If

                Else
                    legendaValidacao.Visible = True
                    legendaValidacao.ForeColor = Color.Red
                    legendaValidacao.Text = "Por favor, informe a senha nos dois campos!"
                    botaoGravar.Enabled = False
                    FORMULARIO_VALIDO = False
                End If
            Else
                legendaValidacao.Visible = True
                legendaValidacao.ForeColor = Color.Red
                legendaValidacao.Text = "Por favor informe o gênero (M ou F)"
                botaoGravar.Enabled = False
                FORMULARIO_VALIDO = False
            End If
        Else
            legendaValidacao.Visible = True
            legendaValidacao.ForeColor = Color.Red
            legendaValidacao.Text = "Por favor informe um nome válido!"
            botaoGravar.Enabled = False
            FORMULARIO_VALIDO = False
        End If
    End Function

    ''' <summary>
    ''' Unlike the rest of the form, this reads the titles through
    ''' Navegacao.BUSCAR_STRING_DE_CONEXAO and not through the footer connection string. The combo
    ''' is emptied before refilling, so titles from the previous gender do not remain.
    ''' </summary>
    Private Sub LISTAR_TITULOS(ByVal Genero50 As String)
        Dim MaisTitulo As New List(Of String)
        MaisTitulo = Torvalor.UniversalForms.TituloPopular.LISTAR_APELIDOS_DESTE_GENERO1(Navegacao.BUSCAR_STRING_DE_CONEXAO, Genero50)
        comboTituloApelido.Items.Clear()
        For Each LinhaStringtITULO As String In MaisTitulo
            comboTituloApelido.Items.Add(LinhaStringtITULO)
        Next
    End Sub

    ''' <summary>
    ''' Validation is rerun here so a save through the Enter key in textoEmail gets the same checks
    ''' as the button.
    ''' </summary>
    Private Sub GRAVAR()
        '   PRIMEIRO VAMOS VALIDAR:
        If FORMULARIO_VALIDO() = True Then ' Puxar o método para validar o formulário...
            '   SE SIM, ENTÃO VAMOS GRAVAR
            Dim StringDeConexao100 As String = rodapeStringDeConexao.Text
            ' The username in the footer label identifies which user record gets updated.
            Dim NomeDeUsuario50 As String = rodaoeNomeDeUsuario.Text
            Dim Genero50 As String = comboGenero.Text
            Dim NomeCompleto200 As String = textoNomeCompleto.Text
            Dim Telefone30 As String = textoTelefone.Text
            Dim Email100 As String = textoEmail.Text
            Dim Senha100 As String = textoSenha1.Text
            Dim Apelido200 As String = textoApelido.Text
            Dim TituloDoApelido As String = comboTituloApelido.Text
            '   BUSCA O USUÁRIO, E ACTUALIZA OS DADOS
            If Torvalor.JalviZa.Utilizador.ACTUALIZA_NOME_E_GENERO(StringDeConexao100, NomeCompleto200, NomeDeUsuario50, Senha100, Genero50, Email100, Telefone30, Apelido200, TituloDoApelido) = True Then
                ' Subscriber names are initialized only after the user update succeeds. If this
                ' step fails, the user data stays saved but the form stays open and PeloBotao80 is
                ' left unset.
                If ChefeAssinante.INICIALIZAR_TODOS_NOMES(StringDeConexao100, NomeCompleto200, Genero50) = True Then
                    ' The flag has to be set before Me.Close so the FormClosing handler does not
                    ' cancel the close.
                    PeloBotao80 = True
                    Dim MsgG As String = "Os dados do utilizador foram registados"
                    MessageBox.Show(MsgG, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    Dim Msg1 As String = "Os dados do usuário foram gravados" & vbNewLine &
                                        "Mas, os assinantes não foram inicializados!"
                    MessageBox.Show(Msg1, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim MsgDadosNaoValidosParaGravar As String = "Por favor prencha correctamente os dados!"
            MessageBox.Show(MsgDadosNaoValidosParaGravar, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Builds the title preview from the shortened nickname, the chosen title and the gender text.
    ''' The preview goes only to Label12; GRAVAR saves the raw nickname and title instead.
    ''' </summary>
    Private Sub CRIAR_TITULO_HONORIFICO()
        '   PRIMEIRO VAMOS BUSCAR O SEGUINTE:
        Dim NOME As String = Textos.Abreviar2(textoApelido.Text)
        Dim APELIDO_TITULO As String = comboTituloApelido.Text
        Dim GENERO As String = comboGenero.Text
        Dim TITULO_PERSONALIZADO As String = Torvalor.UniversalForms.TituloPopular.CRIAR_TITULO_POPULAT_TESTE(NOME, APELIDO_TITULO, GENERO)
        Label12.Text = TITULO_PERSONALIZADO
    End Sub
    ''' <summary>
    ''' Fills the required fields with sample values. It is reached only through LinkLabel1, and
    ''' each assignment fires that field's TextChanged handler, so the form revalidates as it fills.
    ''' </summary>
    Private Sub PREENCHER_OS_CAMPOS()
        textoNomeCompleto.Text = "Joao Exemplo"
        comboGenero.Text = "M"
        textoSenha1.Text = "123"
        textoSenha2.Text = "123"
        textoTelefone.Text = "900000000"
        textoEmail.Text = "utilizador@teste.example"
    End Sub
    Private Sub FrmConfigurarUtilizadorInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The footer text is converted to Boolean. If the conversion fails, the exception is
            ' ignored and LinkLabel1 keeps the visibility set in the designer.
            LinkLabel1.Visible = rodapeEstamosEmTeste.Text
        Catch ex As Exception

        End Try
        ' A starting title list for "G" is loaded before the user's gender is known.
        LISTAR_TITULOS("G")
        ' With no border there is no title bar to close from, so the window can be left only
        ' through its buttons.
        Me.FormBorderStyle = FormBorderStyle.None
        Dim NomDeUsuario50 As String = rodaoeNomeDeUsuario.Text
        BUSCAR_E_ESCREVER(NomDeUsuario50)
    End Sub
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub
    Private Sub textoNomeCompleto_TextChanged(sender As Object, e As EventArgs) Handles textoNomeCompleto.TextChanged
        ' Overwriting textoApelido fires its own TextChanged handler, which already rebuilds the
        ' title, so the next call rebuilds it a second time.
        textoApelido.Text = Textos.Abreviar2(textoNomeCompleto.Text)
        CRIAR_TITULO_HONORIFICO()
        FORMULARIO_VALIDO()
    End Sub
    Private Sub comboGenero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboGenero.SelectedIndexChanged
        ' A new gender reloads its titles first, so the preview and validation after it use the
        ' refreshed combo.
        LISTAR_TITULOS(comboGenero.Text)
        CRIAR_TITULO_HONORIFICO()
        FORMULARIO_VALIDO()
    End Sub
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Dim MsgB As String = "É obrigatório inserir esta informação!" & vbNewLine &
                             "Se cancelar, o programa será encerrado."
        Dim MsgP As String = "Deseja mesmo sair do programa?"
        Dim MsgTudo As String = MsgB & vbNewLine & vbNewLine & MsgP
        ' Answering Yes sets the flag before Application.Exit so FormClosing lets this form close;
        ' answering No leaves the user on the setup screen.
        If MessageBox.Show(MsgTudo, "Confirmação de saída do sistema!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            PeloBotao80 = True
            Application.Exit()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        PREENCHER_OS_CAMPOS()
    End Sub
    Private Sub textoSenha1_TextChanged(sender As Object, e As EventArgs) Handles textoSenha1.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    Private Sub textoSenha2_TextChanged(sender As Object, e As EventArgs) Handles textoSenha2.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    Private Sub textoTelefone_TextChanged(sender As Object, e As EventArgs) Handles textoTelefone.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    Private Sub textoEmail_TextChanged(sender As Object, e As EventArgs) Handles textoEmail.TextChanged
        FORMULARIO_VALIDO()
    End Sub

    ''' <summary>
    ''' Stays False until a successful save or a confirmed cancel. While it is False, FormClosing
    ''' refuses every close request.
    ''' </summary>
    Private PeloBotao80 As Boolean = False
    ''' <summary>
    ''' Cancels the close, including Alt+F4, whenever the flag is False, so the user must either
    ''' save or confirm leaving the program.
    ''' </summary>
    Private Sub FrmConfigurarUtilizadorInicio_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If PeloBotao80 = False Then
            Dim MsgForma As String = "Não pode sair desta tela de forma forçada (com ALT+F4)" & vbNewLine &
                                     "Escolha uma das opções dos botões (Continuar/Cancelar)"
            MessageBox.Show(MsgForma, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub textoEmail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoEmail.KeyPress
        ' Enter (character 13) in the email box, the last field in the chain, submits the form.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            GRAVAR()
        End If
    End Sub

    Private Sub textoNomeCompleto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoNomeCompleto.KeyPress
        ' Enter moves focus along name, gender, password, confirmation, phone and email, in the
        ' same order that FORMULARIO_VALIDO checks them.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            comboGenero.Focus()
        End If
    End Sub

    Private Sub comboGenero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboGenero.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            textoSenha1.Focus()
        End If
    End Sub

    Private Sub textoSenha1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            textoSenha2.Focus()
        End If
    End Sub

    Private Sub textoSenha2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            textoTelefone.Focus()
        End If
    End Sub

    Private Sub textoTelefone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoTelefone.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            textoEmail.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A nickname typed by hand, and not only one derived from the full name, updates the title
    ''' preview.
    ''' </summary>
    Private Sub textoApelido_TextChanged(sender As Object, e As EventArgs) Handles textoApelido.TextChanged
        CRIAR_TITULO_HONORIFICO()
    End Sub

    ''' <summary>
    ''' Picking another title from the combo rebuilds the preview in Label12 right away.
    ''' </summary>
    Private Sub comboTituloApelido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTituloApelido.SelectedIndexChanged
        CRIAR_TITULO_HONORIFICO()
    End Sub

    Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint

    End Sub


End Class
