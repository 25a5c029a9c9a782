''' <summary>
''' Handles the first-run setup form where the user completes their profile (full name, gender,
''' password twice, phone, email, short name and title) before the program can continue. On load it
''' fills the title list, loads the user named in the footer and clears the name and gender fields.
''' Each edit re-runs FORMULARIO_VALIDO, which sets the status label and turns the save button on or
''' off. GRAVAR updates the user record and then initializes the signatories. The form can close
''' only after the PeloBotao80 flag is set: by a full save or by a confirmed cancel that ends the
''' application.
''' </summary>
Public Class FrmConfigurarUtilizadorInicio
    ''' <summary>
    ''' Stays False until a save finishes or the user confirms leaving. Until then, FormClosing
    ''' cancels every close attempt, including Alt+F4 and Me.Close.
    ''' </summary>
    Dim PeloBotao80 As Boolean = False
    ''' <summary>
    ''' Looks up the user through the footer's connection string and shows only the username. The
    ''' full name and gender boxes are emptied, so the user must always type them again.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal NomeDeUsuario50 As String)
        Dim DadosDoUtilizador As New Utilizador
        DadosDoUtilizador = Utilizador.BUSCAR_UM_UTILIZADOR(Me.rodapeStringDeConexao.Text, NomeDeUsuario50)
        Me.textoNomeDeUsuario.Text = DadosDoUtilizador.NomeDeUsuario
        Me.textoNomeCompleto.Text = ""
        Me.comboGenero.Text = ""

        ' Gender is now empty, so this replaces the list that Load filled with "G" by the list for
        ' an empty gender.
        LISTAR_TITULOS(comboGenero.Text)
    End Sub
    ''' <summary>
    ''' Runs the checks in a fixed order (name, gender, both passwords, matching passwords, phone,
    ''' email). It stops at the first failure, shows that message in red and disables the save
    ''' button. Only when every check passes does it enable saving and hide the label.
    ''' </summary>
    Private Function FORMULARIO_VALIDO() As Boolean
        Dim OK As Boolean = False
        ' Only the first letter is kept, in upper case. So "feminino" becomes "F" and passes, and
        ' "xM" becomes "X" and fails.
        Dim GeneroAbreviado As String = UCase(Strings.Left(Me.comboGenero.Text, 1))

        'Nome(Não pode haver números)
        If _
            VALIDAR.NomeDePessoa(Me.textoNomeCompleto.Text) = True Then

            'Gênero(Se for M ou F)
            If (GeneroAbreviado = "M" Or UCase(GeneroAbreviado) = "MASCULINO" Or GeneroAbreviado = "F" Or UCase(GeneroAbreviado) = "FEMININO") Then

                'Senha(1 e 2 preenchidos e iguais)
                If VALIDAR.Senha(Me.textoSenha1.Text) = True And VALIDAR.Senha(Me.textoSenha2.Text) = True Then

                    'As senhas devem ser iguais
                    If Me.textoSenha1.Text = Me.textoSenha2.Text Then

                        'Telefone
                        If VALIDAR.Telefone(Me.textoTelefone.Text) Then

                            'Email
                            If VALIDAR.Email(Me.textoEmail.Text) Then
                                ' The success text and green colour are set while the label is
                                ' hidden, so on success nothing is shown.
                                Me.legendaValidacao.Visible = False
                                Me.legendaValidacao.ForeColor = Color.Green
                                Me.legendaValidacao.Text = "Tudo em dia!"
                                Me.botaoGravar.Enabled = True
                                OK = True
                            Else
                                Me.legendaValidacao.Visible = True
                                Me.legendaValidacao.ForeColor = Color.Red
                                Me.legendaValidacao.Text = "Por favor informe um email válido!"
                                Me.botaoGravar.Enabled = False
                                OK = False
                            End If

                        Else
                            Me.legendaValidacao.Visible = True
                            Me.legendaValidacao.ForeColor = Color.Red
                            Me.legendaValidacao.Text = "Por favor informe um nº tde telefone válido!"
                            Me.botaoGravar.Enabled = False
                            OK = False
                        End If

                    Else
                        Me.legendaValidacao.Visible = True
                        Me.legendaValidacao.ForeColor = Color.Red
                        Me.legendaValidacao.Text = "As senha que informou não são iguais"
                        Me.botaoGravar.Enabled = False
                        OK = False
                    End If

                Else
                    Me.legendaValidacao.Visible = True
                    Me.legendaValidacao.ForeColor = Color.Red
                    Me.legendaValidacao.Text = "Por favor, informe a senha nos dois campos!"
                    Me.botaoGravar.Enabled = False
                    OK = False
                End If

            Else
                Me.legendaValidacao.Visible = True
                Me.legendaValidacao.ForeColor = Color.Red
                Me.legendaValidacao.Text = "Por favor informe o gênero (M ou F)"
                Me.botaoGravar.Enabled = False
                OK = False
            End If

        Else
            Me.legendaValidacao.Visible = True
            Me.legendaValidacao.ForeColor = Color.Red
            Me.legendaValidacao.Text = "Por favor informe um nome válido!"
            Me.botaoGravar.Enabled = False
            OK = False
        End If
        Return OK
    End Function
    ''' <summary>
    ''' Always reads titles through the local connection string, not the footer's. It clears the
    ''' combo before adding items, so repeated calls never build up duplicates.
    ''' </summary>
    Private Sub LISTAR_TITULOS(ByVal Genero50 As String)
        Dim StringDeConexao As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL
        Dim TituloBD As List(Of String)
        TituloBD = New List(Of String)
        TituloBD = TituloPopular.LISTAR_APELIDOS_DESTE_GENERO1(StringDeConexao, Genero50)
        Me.comboTituloApelido.Items.Clear()
        For Each TituloPopular As String In TituloBD
            Me.comboTituloApelido.Items.Add(TituloPopular)
        Next
    End Sub
    ''' <summary>
    ''' Validates again even though the button is only enabled when the form is valid, because the
    ''' Enter key in the email box also reaches this method.
    ''' </summary>
    Private Sub GRAVAR()
        If FORMULARIO_VALIDO() = True Then
            Dim StringDeConexao As String = Me.rodapeStringDeConexao.Text
            ' The username is read from the footer, not from the username text box filled by
            ' BUSCAR_E_ESCREVER.
            Dim NomeDeUsuario As String = Me.rodaoeNomeDeUsuario.Text
            Dim Genero As String = Me.comboGenero.Text
            Dim NomeCompleto As String = Me.textoNomeCompleto.Text
            Dim Telefone As String = Me.textoTelefone.Text
            Dim Email As String = Me.textoEmail.Text
            Dim Senha As String = Me.textoSenha1.Text
            Dim Apelido50 As String = Me.textoApelido.Text
            Dim Titulo50 As String = Me.comboTituloApelido.Text

            'Gravar o novo utilizador
            Dim OK As Boolean = Utilizador.ACTUALIZA_NOME_E_GENERO(StringDeConexao, NomeCompleto,
                                                                     NomeDeUsuario, Senha, Genero, Email, Telefone, Apelido50, Titulo50)
            ' Signatories are initialized only after the user update succeeds, using the same name
            ' and gender that were just saved.
            If OK = True Then
                'Incializar os assinantes no BD para o usuário acima
                Dim INICIALIZAR_ASSINANTES As Boolean = ChefeAssinante.INICIALIZAR_TODOS_NOMES(StringDeConexao, NomeCompleto, Genero)
                If INICIALIZAR_ASSINANTES = True Then
                    ' The flag must be set before Close; otherwise FormClosing would cancel this
                    ' close.
                    PeloBotao80 = True
                    Dim Texto As String = "Os dados do utilizador foram registados"
                    MessageBox.Show(Texto, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    'Houve gravação mais não foram iniciados os assinantes.
                    'Assim sendo este usuário não pode fazer nada com assinatura.
                    Dim Texto As String = "Os dados do usuário foram gravados" & Chr(13) & Chr(10) &
                       "Mas, os assinantes não foram inicializados!"
                    ' The user record is already saved here, but the form stays open because the
                    ' flag is not set, so the user may press save again.
                    MessageBox.Show(Texto, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                'Ocorreu um erro ao executar a função do BD para actualizar os dados do usuário
                MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If



        Else
            Dim Texto As String = "Por favor prencha correctamente os dados!"
            MessageBox.Show(Texto, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub
    Private Sub FrmConfigurarUtilizadorInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Converts the footer text to a Boolean. If the text cannot be converted, the
            ' exception is swallowed and the link keeps its designer visibility.
            Me.LinkLabel1.Visible = Me.rodapeEstamosEmTeste.Text
        Catch ex As Exception

        End Try
        ' This list is replaced almost at once by the LISTAR_TITULOS call inside
        ' BUSCAR_E_ESCREVER.
        LISTAR_TITULOS("G")
        ' With no border there is no title-bar close button, so the form is left through its
        ' buttons. Alt+F4 is still caught by FormClosing.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        Dim NomeDeUsuario50 As String = Me.rodaoeNomeDeUsuario.Text
        BUSCAR_E_ESCREVER(NomeDeUsuario50)
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub textoNomeCompleto_TextChanged(sender As Object, e As EventArgs) Handles textoNomeCompleto.TextChanged
        ' Setting textoApelido.Text raises its own TextChanged when the value changes, and that
        ' handler already rebuilds the title. The title is then rebuilt a second time on the next
        ' line.
        Me.textoApelido.Text = TEXTOS.Abreviar2(Me.textoNomeCompleto.Text)
        CRIAR_TITULO_HONORIFICO()
        FORMULARIO_VALIDO()
    End Sub

    Private Sub comboGenero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboGenero.SelectedIndexChanged
        ' Reloads the title choices for the newly chosen gender before the title preview is
        ' rebuilt.
        LISTAR_TITULOS(Me.comboGenero.Text)
        CRIAR_TITULO_HONORIFICO()
        FORMULARIO_VALIDO()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Dim Texto As String = "É obrigatório inserir esta informação!" & Chr(13) & Chr(10) &
                                    "Se cancelar, o programa será encerrado."
        Dim Texto2 As String = "Deseja mesmo sair do programa?"
        Dim TextoDoBoxDeConfirmacao As String = Texto & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Texto2

        Dim caixaDeConfirmacao As DialogResult = MessageBox.Show(TextoDoBoxDeConfirmacao, "Confirmação de saída do sistema!",
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If caixaDeConfirmacao = Windows.Forms.DialogResult.Yes Then
            ' Set before Application.Exit so the FormClosing handler lets this form close instead
            ' of cancelling the exit.
            PeloBotao80 = True
            Application.Exit()
        End If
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

    Private Sub FrmConfigurarUtilizadorInicio_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any close not started by a finished save or a confirmed cancel is blocked with e.Cancel.
        If PeloBotao80 = False Then
            Dim Texto As String = "Não pode sair desta tela de forma forçada (com ALT+F4)" & Chr(13) & Chr(10) &
                                  "Escolha uma das opções dos botões (Continuar/Cancelar)"
            MessageBox.Show(Texto, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub textoEmail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoEmail.KeyPress
        ' Enter (character 13) in the last field saves, ending the chain name → gender → password
        ' → confirmation → phone → email.
        If e.KeyChar = ChrW(13) Then
            GRAVAR()
        End If
    End Sub

    Private Sub textoNomeCompleto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoNomeCompleto.KeyPress
        If e.KeyChar = ChrW(13) Then
            comboGenero.Focus()
        End If
    End Sub

    Private Sub comboGenero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboGenero.KeyPress
        If e.KeyChar = ChrW(13) Then
            textoSenha1.Focus()
        End If
    End Sub

    Private Sub textoSenha1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha1.KeyPress
        If e.KeyChar = ChrW(13) Then
            textoSenha2.Focus()
        End If
    End Sub

    Private Sub textoSenha2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha2.KeyPress
        If e.KeyChar = ChrW(13) Then
            textoTelefone.Focus()
        End If
    End Sub

    Private Sub textoTelefone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoTelefone.KeyPress
        If e.KeyChar = ChrW(13) Then
            textoEmail.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills every required field with sample values. Each text box's TextChanged handler then
    ''' re-runs validation, and the name change also rebuilds the short name and title. Reached only
    ''' through LinkLabel1.
    ''' </summary>
    Private Sub PREENCHER_OS_CAMPOS()
        Me.textoNomeCompleto.Text = "Joao Exemplo"
        Me.comboGenero.Text = "M"
        Me.textoSenha1.Text = "123"
        Me.textoSenha2.Text = "123"
        Me.textoTelefone.Text = "900000000"
        Me.textoEmail.Text = "utilizador@exemplo.example"
    End Sub

    Private Sub CRIAR_TITULO_HONORIFICO()
        ' textoApelido already holds the result of Abreviar2 on the full name, so the shortening
        ' is applied a second time here.
        Dim Apelido As String = TEXTOS.Abreviar2(Me.textoApelido.Text)
        Dim Titulo As String = Me.comboTituloApelido.Text
        Dim Genero As String = Me.comboGenero.Text
        Dim NovoTitulo As String
        ' Combines the short name, the chosen title and the gender text, and shows the result in
        ' Label12 as a preview. Nothing here is saved.
        NovoTitulo = TituloPopular.CRIAR_TITULO_POPULAT_TESTE(Apelido, Titulo, Genero)

        Me.Label12.Text = NovoTitulo


    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        PREENCHER_OS_CAMPOS()
    End Sub

    Private Sub textoApelido_TextChanged(sender As Object, e As EventArgs) Handles textoApelido.TextChanged
        CRIAR_TITULO_HONORIFICO()
    End Sub

    ''' <summary>
    ''' Changing the chosen title only refreshes the preview; validation is not re-run.
    ''' </summary>
    Private Sub comboTituloApelido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTituloApelido.SelectedIndexChanged
        CRIAR_TITULO_HONORIFICO()
    End Sub
End Class
