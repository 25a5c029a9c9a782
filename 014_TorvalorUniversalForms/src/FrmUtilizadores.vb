''' <summary>
''' Lets a user list, create, edit, deactivate and manage privileges of application users through a
''' grid and an editing panel that swap visibility via MOSTRAR_ESCONDER. On load it fills the
''' category and title combos, sets the programmer flag from rodapeEntidade and fills the grid.
''' Editing goes through rodapeAccao: PREPARAR_PARA_NOVO_REGISTO sets it to "Novo" and
''' EDITAR_ESTE_REGISTO sets it to "Editar", and GRAVAR reads it to choose between insert and
''' update. Nearly every field change reruns VALIDAR_CAMPOS, which keeps the Save button enabled
''' only while all checks pass. Database calls all take the connection string held in
''' rodapeStringDeConexao, except the title list.
''' </summary>
Public Class FrmUtilizadores
    ''' <summary>
    ''' Set only by PREPARAR_AMBIENTE, True when rodapeEntidade is "PROGRAMADOR"; GERIR_PRIVILEGIOS
    ''' reads it to let the ADMIN user's privileges be opened directly.
    ''' </summary>
    Private PodeEdirarEuSouOProgramador80 As Boolean = False
    ''' <summary>
    ''' Remembers the nickname most recently generated from the full name; it starts empty and is
    ''' compared with the current nickname to tell a generated one from a typed one.
    ''' </summary>
    Private ApelidoAutomatico80 As String = ""
#Region "Aparência"
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim CorDeEstilo As New DataGridViewCellStyle
        ' Colours each row blue when its fifth cell converts to True and red otherwise; CBool of
        ' an empty cell (Nothing) gives False, so such rows turn red.
        For i As Integer = 0 To Tabela.Rows.Count - 1
            Dim Linha_Preta As Color = Color.Black

            If CBool(Tabela.Rows(i).Cells(4).Value) Then
                Linha_Preta = Color.Blue
            Else
                Linha_Preta = Color.Red
            End If
            Tabela.Rows(i).Cells(0).Style.ForeColor = Linha_Preta
            Tabela.Rows(i).Cells(1).Style.ForeColor = Linha_Preta
            Tabela.Rows(i).Cells(2).Style.ForeColor = Linha_Preta
            Tabela.Rows(i).Cells(3).Style.ForeColor = Linha_Preta
            Tabela.Rows(i).Cells(4).Style.ForeColor = Linha_Preta
        Next
    End Sub
#End Region

#Region "VISUALIZAR E LISTAR NA TABELA TODOS REGISTOS EM BASE DADOS"
    Private Sub LISTAR_TODOS_REGISTO()
        Dim Lista_de_nomes As New List(Of Utilizador)
        ' Fetches every user and rebuilds the grid from scratch, so a reload never leaves stale or
        ' duplicate rows.
        Lista_de_nomes = Utilizador.LISTAR_TODOS_UTILIZADORES(rodapeStringDeConexao.Text)
        Tabela.Rows.Clear()
        Dim Contador As Integer = 0
        For Each Registo As Utilizador In Lista_de_nomes
            Contador += 1
            ' Contador starts at 1 for the first row and is passed with a length of 2 to build the
            ' display number in column 0.
            Dim CONTADOR50 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)
            Dim UserName50 As String = Registo.NomeDeUsuario
            Dim NomeCompleto50 As String = Registo.NomeCompleto
            Dim NomeCategoria50 As String = Registo.NomeCategoria
            ' Column 1 holds the username, which EDITAR_ESTE_REGISTO, EXCLUIR_REGISTO and
            ' GERIR_PRIVILEGIOS read back as the record key.
            Tabela.Rows.Add(CONTADOR50, UserName50, NomeCompleto50, NomeCategoria50)
        Next
        ' Leaves no row selected, so edit, delete and privileges require the user to pick a row
        ' first.
        Tabela.ClearSelection()
    End Sub
    Private Sub LISTAR_POR_MODULO(ByVal CodigoModulo50 As String)
    End Sub
    Private Sub LISTAR_CATEGORIAS()
        Dim Lista_de_nomes As New List(Of String)
        Lista_de_nomes = TipoDeUtilizador.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text)
        comboCategoria.Items.Clear()
        comboModuloMenu.Items.Clear()
        comboModuloMenu.Items.Add("Todos")
        For Each Categoria As String In Lista_de_nomes
            ' The comparison ignores case, so "Super Administrador" in any casing is kept out of
            ' both combos and cannot be assigned from this form.
            If Not UCase(Categoria) = UCase("SUPER ADMINISTRADOR") Then
                comboCategoria.Items.Add(Categoria)
                comboModuloMenu.Items.Add(Categoria)
            End If
        Next
        comboModuloMenu.SelectedIndex = 0
    End Sub
    Private Sub LISTAR_TITULOS(ByVal Genero50 As String)
        ' Titles are read from the local connection built by Aplicacao, not from the footer
        ' connection string used everywhere else.
        Dim Conexao As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL()
        Dim Lista_de_nomes As New List(Of String)
        Lista_de_nomes = TituloPopular.LISTAR_APELIDOS_DESTE_GENERO1(Conexao, Genero50)
        ' Clears the previous gender's titles before adding the ones for Genero50, so the list
        ' only ever holds one gender's titles.
        comboTituloApelido.Items.Clear()
        For Each Categoria As String In Lista_de_nomes
            comboTituloApelido.Items.Add(Categoria)
        Next
    End Sub
#End Region

#Region "PREPARAR FORMULÁRIO"

    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)

        Dim REGISTO As New Utilizador
        REGISTO = Utilizador.BUSCAR_UM_UTILIZADOR(rodapeStringDeConexao.Text, Codigo50)
        textoUsername.Text = REGISTO.NomeDeUsuario
        ' The nickname is written before the full name because setting textoNomeCompleto fires its
        ' TextChanged handler, which keeps this loaded nickname unless it is at most one character
        ' or equals ApelidoAutomatico80.
        textoApelido.Text = REGISTO.NomeApelido
        textoNomeCompleto.Text = REGISTO.NomeCompleto
        textoTelefone.Text = REGISTO.Telefone
        textoEmail.Text = REGISTO.Email
        ' rodapeCodigoTipo carries the category code that GRAVAR sends; it is loaded here directly
        ' rather than looked up from the category name.
        rodapeCodigoTipo.Text = REGISTO.CodigoCategoria
        comboCategoria.Text = REGISTO.NomeCategoria
        comboGenero.Text = REGISTO.Genero
        comboTituloApelido.Text = REGISTO.NomeTitulo
        ' A user is treated as super administrator by code "SA" or by category name, either
        ' ignoring case; for such a user the category combo is locked.
        If UCase(REGISTO.CodigoCategoria) = UCase("SA") Or UCase(REGISTO.NomeCategoria) = UCase("SUPER ADMINISTRADOR") Then
            comboCategoria.Enabled = False
        Else
            comboCategoria.Enabled = True
        End If
        ' The stored password is never loaded: the box gets placeholder text, is masked and
        ' disabled, and the update path in GRAVAR does not pass a password, so this text is not
        ' saved.
        textoSenha.Text = "kkkkkkkkkkkkkkkkkkkkkkkkkkkkkkkkkk"
        textoSenha.UseSystemPasswordChar = True
        textoSenha.Enabled = False
    End Sub
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        ' True shows the editing panel and hides the top panel; False does the reverse to return
        ' to the list.
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub
    Private Sub GRAVAR()
        Dim PODE_GRAVAR As Boolean = True
        If PODE_GRAVAR = True Then
            Dim UserName50 As String = textoUsername.Text
            Dim Senha50 As String = textoSenha.Text
            Dim Genero50 As String = comboGenero.Text
            Dim codigoTipo50 As String = rodapeCodigoTipo.Text
            Dim Conexao50 As String = rodapeStringDeConexao.Text
            Dim NomeCompleto50 As String = textoNomeCompleto.Text
            Dim Telefone50 As String = textoTelefone.Text
            Dim Email50 As String = textoEmail.Text
            Dim NomeApelido50 As String = textoApelido.Text
            Dim Titulo50 As String = comboTituloApelido.Text
            ' "Novo" or "Adicionar" in any casing takes the insert path; any other value, such as
            ' "Editar", takes the update path.
            If UCase(rodapeAccao.Text) = UCase("Novo") Or UCase(rodapeAccao.Text) = UCase("Adicionar") Then
                Dim Adicionar As String = CStr(Utilizador.ADICIONAR(Conexao50, codigoTipo50, UserName50, Senha50, NomeCompleto50, Genero50, Email50, Telefone50, NomeApelido50, Titulo50))
                ' The insert result is converted to text and success requires more than one
                ' character, so an empty or one-character result is reported as a failure.
                If Adicionar.Length > 1 Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' On failure the editing panel stays visible so the entered data can be
                    ' corrected and saved again.
                    MOSTRAR_ESCONDER(True)
                End If
            Else
                ' The update passes the username as the record key and no password; the username
                ' box is disabled in edit mode so the key cannot change.
                Dim Editar As Boolean = Utilizador.ACTUALIZA(Conexao50, NomeCompleto50, codigoTipo50, UserName50, Genero50, Email50, Telefone50, NomeApelido50, Titulo50)
                If Editar = True Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If
            End If
        Else
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Function VALIDAR_CAMPOS() As Boolean
        Dim NomeCompleto50 As String = textoNomeCompleto.Text
        Dim username50 As String = textoUsername.Text
        ' The function's own name holds the result; it starts False and becomes True only at the
        ' innermost branch, after every check has passed.
        VALIDAR_CAMPOS = False
        ' Checks run in a fixed order (category, full name, username, gender, phone, email) and
        ' stop at the first failure, showing its own label and a matching general message; labels
        ' of later checks keep whatever visibility they last had.
        If Validar.Qualquer_campo_de_texto_nao_vazio(comboCategoria.Text) Then
            legendaValidaCategoria.Visible = False
            ' And does not short-circuit, so the database lookup in O_NOME_AINDA_NAO_EXISTE runs
            ' and recolours the name box on every call, even when the name format is already
            ' invalid.
            If Validar.NomeDePessoa(NomeCompleto50) And O_NOME_AINDA_NAO_EXISTE(username50, NomeCompleto50) Then
                legendaValidaNome.Visible = False
                If Validar.Nome_com_mais_de_1_caracteres(textoUsername.Text) Then
                    legendavalidaUsername.Visible = False
                    If Validar.Qualquer_campo_de_texto_nao_vazio(comboGenero.Text) Then
                        legendaValidaGenero.Visible = False
                        If Validar.Telefone(textoTelefone.Text) Then
                            legendaValidaTelefone.Visible = False
                            If Validar.Email(textoEmail.Text) Then
                                legendaValidaEmail.Visible = False
                                legendaValidaTudo.Visible = False
                                legendaValidaTudo.Text = "Preenchimento completo"
                                VALIDAR_CAMPOS = True
                            Else
                                legendaValidaEmail.Visible = True
                                legendaValidaTudo.Visible = True
                                legendaValidaTudo.Text = "Por favor, informe o Email!"
                            End If
                        Else
                            legendaValidaTelefone.Visible = True
                            legendaValidaTudo.Visible = True
                            legendaValidaTudo.Text = "Por favor, informe o nº de telefone!"
                        End If
                    Else
                        legendaValidaGenero.Visible = True
                        legendaValidaTudo.Visible = True
                        legendaValidaTudo.Text = "Por favor, seleccione o gênero!"
                    End If
                Else
                    legendavalidaUsername.Visible = True
                    legendaValidaTudo.Visible = True
                    legendaValidaTudo.Text = "Por favor, informe o nome de utilizador!"
                End If
            Else
                legendaValidaNome.Visible = True
                legendaValidaTudo.Visible = True
                legendaValidaTudo.Text = "O nome que informou não é válido ou já existe."
            End If
        Else
            legendaValidaCategoria.Visible = True
            legendaValidaTudo.Visible = True
            legendaValidaTudo.Text = "Por favor, escolha uma categoria"
        End If
        ' Ties the Save button to the outcome, so GRAVAR can only be triggered through it while
        ' every field is valid.
        botaoGravar.Enabled = VALIDAR_CAMPOS
    End Function
    Private Function O_NOME_AINDA_NAO_EXISTE(ByVal uSERNAME50 As String, ByVal nOME50 As String) As Boolean
        Dim ConexaoGeral50 As String = rodapeStringDeConexao.Text
        ' Sends the username along with the full name; a False result means the name is free,
        ' which is returned as True with the name box turned black, otherwise red.
        Dim Result As Boolean = Utilizador.EXISTE_UM_USUARIO_COM_ESTE_NOME_ALEM_DESTE(ConexaoGeral50, uSERNAME50, nOME50)
        If Result = False Then
            textoNomeCompleto.ForeColor = Color.Black
            Return True
        Else
            textoNomeCompleto.ForeColor = Color.Red
            Return False
        End If
    End Function
    Private Sub PREPARAR_AMBIENTE()
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
        ' UCase makes the match case-insensitive, so "programador" also enables the flag and the
        ' yellow header; any other entity clears the flag.
        Dim Entidade As String = UCase(rodapeEntidade.Text)
        Select Case Entidade
            Case "PROGRAMADOR"
                PodeEdirarEuSouOProgramador80 = True
                contentorTOPO.BackColor = Color.Yellow
            Case Else
                PodeEdirarEuSouOProgramador80 = False
                contentorTOPO.BackColor = Color.White
        End Select
    End Sub
#Region "Eventos do formulário"
    Private Sub FrmInsercaoDoisAnalisados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' rodapeEstamosEmTeste must hold text CBool can convert, such as "True" or "False", or
        ' loading throws; the sample-data link is shown only in test mode.
        LinkLabel2.Visible = CBool(rodapeEstamosEmTeste.Text)
        LISTAR_CATEGORIAS()
        ' Starts the title list with gender "G"; it is refilled whenever a gender is chosen or a
        ' record is opened.
        LISTAR_TITULOS("G")
        PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()
        ' Runs last, on the still-empty form, so the Save button starts disabled and the relevant
        ' warning is shown.
        VALIDAR_CAMPOS()
    End Sub


#End Region

#End Region

#Region "EVENTOS DO FORMULÁRIO"
    Private Sub EDITAR_ESTE_REGISTO()
        ' Exactly one selected row is required; with none, or several, only an error message is
        ' shown.
        If Tabela.SelectedRows.Count = 1 Then
            textoSenha.UseSystemPasswordChar = True
            textoSenha.Enabled = False
            Dim Codigo50 As String = CStr(Tabela.SelectedRows(0).Cells.Item(1).Value)
            BUSCAR_E_ESCREVER(Codigo50)
            ' "Editar" makes GRAVAR take the update path; the username is locked because the
            ' update uses it as the key.
            rodapeAccao.Text = "Editar"
            textoUsername.Enabled = False
            MOSTRAR_ESCONDER(True)
            ' Reloads the titles for the gender just loaded into comboGenero.
            LISTAR_TITULOS(comboGenero.Text)
            VALIDAR_CAMPOS()
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        comboCategoria.Enabled = True
        MOSTRAR_ESCONDER(True)
        textoUsername.Enabled = True
        textoNomeCompleto.Text = ""
        textoTelefone.Text = ""
        comboCategoria.Text = ""
        comboGenero.Text = ""
        textoUsername.Text = ""
        textoEmail.Text = ""
        legendaValidaCategoria.Visible = False
        ' Set after the username box is cleared, so that clear still ran under the previous mode;
        ' the password is cleared below regardless.
        rodapeAccao.Text = "Novo"
        ' In new mode the password is shown and editable, and textoUsername_TextChanged copies
        ' each username change into it.
        textoSenha.UseSystemPasswordChar = False
        textoSenha.Enabled = True
        textoSenha.Text = ""
        ' Cleared after the full name, because clearing the name fires its handler, which may
        ' write a generated nickname that must not remain.
        textoApelido.Text = ""
        comboTituloApelido.Text = ""
    End Sub

    Private Sub EXCLUIR_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo50 As String = CStr(Tabela.SelectedRows(0).Cells.Item(1).Value)
            ' The success message reports the record as deactivated; the grid is reloaded after
            ' both success and failure so it matches the database.
            Dim TEM_EDICAO As Boolean = Utilizador.EXCLUIR(rodapeStringDeConexao.Text, Codigo50)
            If TEM_EDICAO = True Then
                MessageBox.Show("O registo foi desactivado com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LISTAR_TODOS_REGISTO()

            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LISTAR_TODOS_REGISTO()
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        ' Returns to the list without saving; field values remain until the next new or edit
        ' action overwrites them.
        Tabela.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub textoDesignacao_Enter(sender As Object, e As EventArgs) Handles textoUsername.Enter
        ' Entering the username box hides the category warning, and leaving it empty shows that
        ' warning again.
        legendaValidaCategoria.Visible = False
    End Sub


    Private Sub textoDesignacao_Leave(sender As Object, e As EventArgs) Handles textoUsername.Leave
        If textoUsername.Text = "" Then
            legendaValidaCategoria.Visible = True
        End If
    End Sub

    Private Sub comboModulo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCategoria.SelectedIndexChanged
        ' Looks up the code for the chosen category name, which GRAVAR sends as the user type.
        rodapeCodigoTipo.Text = TipoDeUtilizador.BUSCAR_CODIGO_POR_NOME(rodapeStringDeConexao.Text, comboCategoria.Text)
        VALIDAR_CAMPOS()
    End Sub
    Private Sub GERIR_PRIVILEGIOS()
        If Tabela.SelectedRows.Count = 1 Then
            Dim UserName50 As String = CStr(Tabela.SelectedRows(0).Cells.Item(1).Value)
            ' Not applies to the comparison before Or, so any username other than "ADMIN"
            ' (ignoring case) opens the dialog, and ADMIN does too when the programmer flag is
            ' set.
            If Not UCase(UserName50) = UCase("ADMIN") Or PodeEdirarEuSouOProgramador80 Then
                Dim Frm As New FrmDIreitosSeleccionados
                Frm.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                Frm.textoNomedeUsuario.Text = UserName50
                Frm.rodapeEmTeste.Text = rodapeEstamosEmTeste.Text
                Frm.ShowDialog()
            Else
                ' Reached only for ADMIN without the flag; the flag comes from "PROGRAMADOR"
                ' alone, so here entity "P" also grants access after a notice, while any other
                ' entity is refused.
                Dim TEM_ACESSO_A_EDITAR_ADMIN As Boolean = UCase(rodapeEntidade.Text) = UCase("PROGRAMADOR") Or UCase(rodapeEntidade.Text) = "P"
                If TEM_ACESSO_A_EDITAR_ADMIN = True Then
                    Dim Mensagem As String = "Notamos que estamos no emodo exclusivo (em manutenção)!" & vbNewLine & "Os privilégios do Admin serão editados!"
                    MessageBox.Show(Mensagem, "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Dim Frm As New FrmDIreitosSeleccionados
                    Frm.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                    Frm.textoNomedeUsuario.Text = UserName50
                    Frm.rodapeEmTeste.Text = rodapeEstamosEmTeste.Text
                    Frm.ShowDialog()
                Else
                    Dim MEnsagem As String = "Os privilégios do usuário ADMIN não podem ser editados!"
                    MessageBox.Show(MEnsagem, "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub GERIR_CATEGORIAS()
        ' The category manager is modal; categories are reloaded after it closes so additions or
        ' changes show in both combos.
        Using Frm As New FrmTipoUtilizadores
            Frm.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            Frm.ShowDialog()
        End Using
        LISTAR_CATEGORIAS()
    End Sub
#End Region

#Region "MENU DA TABELA"
    Private Sub EditarRegistoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistoToolStripMenuItem.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub ExcluirUsuárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirUsuárioToolStripMenuItem.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub botaoPrivilegios_Click(sender As Object, e As EventArgs) Handles botaoPrivilegios.Click
        GERIR_PRIVILEGIOS()
    End Sub

    Private Sub GERIRPRIVILÉGIOSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GERIRPRIVILÉGIOSToolStripMenuItem.Click
        GERIR_PRIVILEGIOS()
    End Sub

    Private Sub RecarrgarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarrgarTabelaToolStripMenuItem.Click
        LISTAR_TODOS_REGISTO()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        GERIR_CATEGORIAS()
    End Sub

    Private Sub textoNomeCompleto_TextChanged(sender As Object, e As EventArgs) Handles textoNomeCompleto.TextChanged
        ' Fills the nickname from the full name while it is empty, a single character or still the
        ' last filled value, so a nickname the user typed is not overwritten.
        If textoApelido.Text.Length <= 1 OrElse textoApelido.Text = ApelidoAutomatico80 Then
            textoApelido.Text = Textos.Abreviar2(textoNomeCompleto.Text)
            ApelidoAutomatico80 = textoApelido.Text
        End If

        ' The title preview is rebuilt before validation because the nickname may just have
        ' changed.
        CRIAR_TITULO_HONORIFICO()
        VALIDAR_CAMPOS()
    End Sub

    Private Sub textoUsername_TextChanged(sender As Object, e As EventArgs) Handles textoUsername.TextChanged
        ' While creating, every username edit overwrites the password, so a new user's password
        ' equals the username unless it is typed after the last username change.
        If UCase(rodapeAccao.Text) = UCase("Novo") Then
            textoSenha.Text = textoUsername.Text
        End If
        VALIDAR_CAMPOS()
    End Sub

    Private Sub comboGenero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboGenero.SelectedIndexChanged
        ' Titles are reloaded for the new gender before the preview is rebuilt, so the preview
        ' uses the current gender and title text.
        LISTAR_TITULOS(comboGenero.Text)
        CRIAR_TITULO_HONORIFICO()
        VALIDAR_CAMPOS()
    End Sub

    Private Sub textoTelefone_TextChanged(sender As Object, e As EventArgs) Handles textoTelefone.TextChanged
        VALIDAR_CAMPOS()
    End Sub

    Private Sub textoEmail_TextChanged(sender As Object, e As EventArgs) Handles textoEmail.TextChanged
        VALIDAR_CAMPOS()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Visible only in test mode; each assignment fires its own change handler, so nickname,
        ' title preview and validation update as if typed.
        textoTelefone.Text = "900000000"
        textoEmail.Text = "utilizador.teste@exemplo.example"
        textoNomeCompleto.Text = "Carlos Teste"
        comboGenero.Text = "M"
    End Sub

    Private Sub comboCategoria_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboCategoria.KeyPress
        ' Swallowing every key press means the category can only be chosen from the list, and the
        ' gender combo below behaves the same way.
        e.Handled = True
    End Sub

    Private Sub comboGenero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboGenero.KeyPress
        e.Handled = True
    End Sub

    Private Sub botaoNovaSuperCategoria_Click(sender As Object, e As EventArgs) Handles botaoNovaSuperCategoria.Click
        GERIR_CATEGORIAS()
    End Sub

    Private Sub Tabela_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellContentClick

    End Sub
#End Region

#Region "TITULO HONORIFICO"
    Private Sub CRIAR_TITULO_HONORIFICO()
        ' Abbreviates the nickname again, then lets TituloPopular combine it with the chosen title
        ' and gender into the text shown in Label12.
        Dim nOME As String = Textos.Abreviar2(textoApelido.Text)
        Dim TIRULO As String = comboTituloApelido.Text
        Dim GENERO As String = comboGenero.Text
        Dim Titulo As String = TituloPopular.CRIAR_TITULO_POPULAT_TESTE(nOME, TIRULO, GENERO)
        Label12.Text = Titulo

    End Sub
    Private Sub textoApelido_TextChanged(sender As Object, e As EventArgs) Handles textoApelido.TextChanged
        CRIAR_TITULO_HONORIFICO()
    End Sub

    Private Sub comboTituloApelido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTituloApelido.SelectedIndexChanged
        CRIAR_TITULO_HONORIFICO()
    End Sub
#End Region

    Private Sub textoSenha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha.KeyPress
        If e.KeyChar = ChrW(22) Then e.Handled = True    'Deshabilitar Ctrl+V
    End Sub
End Class
