''' <summary>
''' Windows form for maintaining user accounts: it lists users in a grid and lets the operator add,
''' edit or remove them through the shared methods of Utilizador, each given the connection string
''' held in rodapeStringDeConexao. On load it fills the category combos, sets the top-bar colour and
''' programmer flag, fills the grid, then runs validation once. Buttons, menu items and a grid
''' double-click all lead to PREPARAR_PARA_NOVO_REGISTO, EDITAR_ESTE_REGISTO or EXCLUIR_REGISTO, and
''' MOSTRAR_ESCONDER swaps the edit panel with the top bar. Hidden footer controls carry state
''' between steps: rodapeAccao decides whether GRAVAR inserts or updates, and rodapeCodigoTipo
''' carries the category code. Almost every field change reruns VALIDAR_CAMPOS, which is what
''' enables the save button.
''' </summary>
Public Class FrmUtilizadores
#Region "VARIAVEIS GLOBAIS"
    ' Propriedades de APOIO|
    Private ApelidoAutomatico80 As String = ""
    Private PodeEdirarEuSouOProgramador80 As Boolean = False 'Esta propriedade sómente activa a edição de parâmetros do sistema para o PROGRAMADOR, coisa que um cliente normal em hipótese alguma pode editar.
#End Region

#Region "LISTAGENS"

    ''' <summary>
    ''' Colours each row's five cells blue when cell 4 converts to True and red otherwise; an empty
    ''' cell (Nothing) converts to False and gives red. Each row must have at least five cells or
    ''' the indexing fails.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        ' 1. Aqui está o truque...
        Dim LINHAS_DA_TABELA As Integer = Tabela.Rows.Count 'Determinar o total de linhas da tabela.
        '
        Dim CONTA_LINHAS As Integer 'O contador
        '
        Dim CORES_DO_REGISTO As DataGridViewCellStyle = New DataGridViewCellStyle 'Esta variável permite-nos selecionar a linha e determinar as propriedades da cor
        'Começar o ciclo here
        For CONTA_LINHAS = 0 To LINHAS_DA_TABELA - 1
            'Determinar a cor here
            Dim COR01 As Color
            ' Black is only a starting value; both branches below replace it.
            COR01 = Color.Black
            'PRÓXIMA_LINHA_DA_BD = 1 Então gst_activo
            If Tabela.Rows(CONTA_LINHAS).Cells(4).Value Then
                COR01 = Color.Blue
            Else
                COR01 = Color.Red
            End If
            'Começar a colorir
            '0 1 2  3  4
            'Color the ROW here
            Tabela.Rows(CONTA_LINHAS).Cells(0).Style.ForeColor = COR01
            Tabela.Rows(CONTA_LINHAS).Cells(1).Style.ForeColor = COR01
            Tabela.Rows(CONTA_LINHAS).Cells(2).Style.ForeColor = COR01
            Tabela.Rows(CONTA_LINHAS).Cells(3).Style.ForeColor = COR01
            Tabela.Rows(CONTA_LINHAS).Cells(4).Style.ForeColor = COR01
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call, so rows never accumulate across reloads. Column
    ''' 1 holds the username, which EDITAR_ESTE_REGISTO and EXCLUIR_REGISTO read back as the record
    ''' key.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()
        Dim LISTAGEM50 As New List(Of Utilizador)
        LISTAGEM50 = Utilizador.LISTAR_TODOS_UTILIZADORES(rodapeStringDeConexao.Text)
        '
        Tabela.Rows.Clear()
        '
        Dim NUMERO As Integer = 0
        '
        For Each ITEM01 As Utilizador In LISTAGEM50
            NUMERO += 1
            ' Column 0 is only the position in the returned list (1, 2, 3…), given to the Numeros
            ' helper with length 2, so it changes whenever the list order changes and is not a
            ' stored id.
            Dim ID_STR As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NUMERO, 2)
            Dim NOME34 As String = ITEM01.NomeDeUsuario
            Dim NOME35 As String = ITEM01.NomeCompleto
            Dim NOME36 As String = ITEM01.NomeCategoria
            Tabela.Rows.Add({ID_STR, NOME34, NOME35, NOME36})
        Next
        ' With no row preselected, edit and delete refuse to act until the user picks a row,
        ' because both require exactly one selected row.
        Tabela.ClearSelection()

    End Sub

    Private Sub LISTAR_POR_MODULO(ByVal CodigoModulo50 As String)
    End Sub

    Private Sub LISTAR_CATEGORIAS()
        Dim MATRIX As New List(Of String)
        MATRIX = TipoDeUtilizador.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text)
        '
        comboCategoria.Items.Clear() 'Limpar o combo
        'ComboBox
        comboModuloMenu.Items.Clear() 'Limpara o ComboBox
        comboModuloMenu.Items.Add("Todos")
        '
        For Each ITEM01 As String In MATRIX
            ' The comparison is on the upper-cased name, so "Super Administrador" in any letter
            ' case is left out of both combos and cannot be assigned from this form.
            If UCase(ITEM01) <> "SUPER ADMINISTRADOR" Then
                comboCategoria.Items.Add(ITEM01)
                comboModuloMenu.Items.Add(ITEM01)
            End If
        Next
        '
        comboModuloMenu.SelectedIndex = 0
    End Sub

    Private Sub LISTAR_TITULOS(ByVal Genero50 As String)
        
    End Sub

#End Region

#Region "OPERAÇÕES NA BASE DE DADOS"

    ''' <summary>
    ''' Loads one user by username and copies every field into the edit panel.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        Dim ABRIR As New Utilizador
        ABRIR = Utilizador.BUSCAR_UM_UTILIZADOR(rodapeStringDeConexao.Text, Codigo50)
        textoUsername.Text = ABRIR.NomeDeUsuario
        textoApelido.Text = ABRIR.NomeApelido
        textoNomeCompleto.Text = ABRIR.NomeCompleto
        textoTelefone.Text = ABRIR.Telefone
        textoEmail.Text = ABRIR.Email
        ' GRAVAR takes the category code from this footer field, not from the combo, so it must be
        ' set along with the combo text.
        rodapeCodigoTipo.Text = ABRIR.CodigoCategoria
        comboCategoria.Text = ABRIR.NomeCategoria
        comboGenero.Text = ABRIR.Genero
        comboTituloApelido.Text = ABRIR.NomeTitulo
        '
        If UCase(ABRIR.CodigoCategoria) = "SA" Or UCase(ABRIR.NomeCategoria) = "SUPER ADMINISTRADOR" Then
            comboCategoria.Enabled = False
        Else
            comboCategoria.Enabled = True
        End If
        'Segurança
        textoSenha.Text = "kkkkkkkkkkkkkkkkkkkkkkkkkkkkkkkkkk"
        textoSenha.UseSystemPasswordChar = True
        textoSenha.Enabled = False
        '
        '
    End Sub

    ''' <summary>
    ''' True shows the edit panel and hides the top bar; False does the reverse.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub

    ''' <summary>
    ''' Copies every field into locals, then chooses by rodapeAccao: "NOVO" or "ADICIONAR" (any
    ''' letter case) inserts, and any other value, such as "Editar", updates.
    ''' </summary>
    Private Sub GRAVAR()
        Dim UTILIZADOR_OK As Boolean = True
        'Determinar se a operação é BÁSICA OU AVANÇADA
        If UTILIZADOR_OK = True Then 'Editar pois truto, porque nem todos podem acessar esta cena...

            Dim STRING_USERNAME As String = textoUsername.Text
            Dim STRING_SENHA As String = textoSenha.Text
            Dim STRING_GENERO As String = comboGenero.Text
            Dim STRING_CODIGO_TIPO As String = rodapeCodigoTipo.Text
            Dim STRING_STRING_DE_CONEXAO As String = rodapeStringDeConexao.Text
            Dim STRING_NOME_COMPLETO As String = textoNomeCompleto.Text
            Dim STRING_TELEFONE As String = textoTelefone.Text
            Dim STRING_EMAIL As String = textoEmail.Text
            Dim STRING_APELIDO As String = textoApelido.Text
            Dim STRING_COMBO_TITULO_APELIDO As String = comboTituloApelido.Text
            'Inserir um novo registo ou actualizar
            If UCase(rodapeAccao.Text) = "NOVO" Or UCase(rodapeAccao.Text) = "ADICIONAR" Then
                'Neste caso, novo registo
                Dim RESULTADO As String = Utilizador.ADICIONAR(STRING_STRING_DE_CONEXAO, STRING_CODIGO_TIPO, STRING_USERNAME, STRING_SENHA, STRING_NOME_COMPLETO,
                                                               STRING_GENERO, STRING_EMAIL, STRING_TELEFONE, STRING_APELIDO, STRING_COMBO_TITULO_APELIDO)
                '
                If RESULTADO.Length > 1 Then
                    ' ADICIONAR returns a string, and success means a length above one; an empty
                    ' or one-character result takes the failure branch, which keeps the edit panel
                    ' open so the typed data stays on screen.
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The panel is hidden before the reload so the refreshed grid, with the new
                    ' row, is what the user sees.
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If
            Else
                Dim BOLEANO As Boolean 'Para efeitos de edição
                ' The username is the key here; it cannot change because EDITAR_ESTE_REGISTO
                ' disables that box.
                BOLEANO = Utilizador.ACTUALIZA(STRING_STRING_DE_CONEXAO, STRING_NOME_COMPLETO, STRING_CODIGO_TIPO, STRING_USERNAME, STRING_GENERO, STRING_EMAIL, STRING_TELEFONE, STRING_APELIDO, STRING_COMBO_TITULO_APELIDO)
                If BOLEANO = True Then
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


    ''' <summary>
    ''' Checks category, full name, username, gender, phone and email in that order and stops at the
    ''' first failure, showing that field's label and a summary message. Labels of later fields keep
    ''' whatever visibility they had before.
    ''' </summary>
    Private Function VALIDAR_CAMPOS() As Boolean 'chamado em vários lugartes
        Dim NOME_PESSOA As String = textoNomeCompleto.Text
        Dim USERNAME As String = textoUsername.Text
        '
        Dim RESULTADO As Boolean
        RESULTADO = False
        'Condições
        If Validar.Qualquer_campo_de_texto_nao_vazio(comboCategoria.Text) = True Then
            legendaValidaCategoria.Visible = False
            ' And, unlike AndAlso, evaluates both sides, so the database lookup runs on every
            ' validation (each keystroke in several fields), even when the name itself is invalid.
            If Validar.NomeDePessoa(NOME_PESSOA) = True And O_NOME_AINDA_NAO_EXISTE(USERNAME, NOME_PESSOA) = True Then
                legendaValidaNome.Visible = False
                If Validar.Nome_com_mais_de_1_caracteres(textoUsername.Text) = True Then
                    legendavalidaUsername.Visible = False
                    If Validar.Qualquer_campo_de_texto_nao_vazio(comboGenero.Text) = True Then
                        legendaValidaGenero.Visible = False
                        If Validar.Telefone(textoTelefone.Text) = True Then
                            legendaValidaTelefone.Visible = False
                            If Validar.Email(textoEmail.Text) = True Then
                                legendaValidaEmail.Visible = False
                                'Aqui, a mensagem
                                legendaValidaTudo.Visible = False
                                legendaValidaTudo.Text = "Preenchimento completo"
                                'Aqui tá ok
                                RESULTADO = True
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
        ' The save button only follows the result of the last validation; GRAVAR itself does not
        ' revalidate.
        botaoGravar.Enabled = RESULTADO 'Activar ou não
        Return RESULTADO

    End Function

    ''' <summary>
    ''' Asks whether another user, apart from this username, already has this full name, and colours
    ''' the name box red or black as a side effect.
    ''' </summary>
    Private Function O_NOME_AINDA_NAO_EXISTE(ByVal uSERNAME50 As String, ByVal nOME50 As String) As Boolean
        Dim STRING_CONEXAO As String = rodapeStringDeConexao.Text
        Dim EXISTE As Boolean = Utilizador.EXISTE_UM_USUARIO_COM_ESTE_NOME_ALEM_DESTE(STRING_CONEXAO, uSERNAME50, nOME50)
        If EXISTE = False Then
            textoNomeCompleto.ForeColor = Color.Black
            Return True
        Else
            textoNomeCompleto.ForeColor = Color.Red
            Return False
        End If
    End Function


#End Region

#Region "OUTRAS OPERAÇÕES"
    ''' <summary>
    ''' Compares the upper-cased footer entity with "PROGRAMADOR": a match sets the programmer flag
    ''' and turns the top bar yellow; anything else clears the flag and uses white.
    ''' </summary>
    Private Sub PREPARAR_AMBIENTE()
        'Preparar a cor do Menu
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
        '
        'Verificar quem entrou
        '
        Dim ENCTIDADE01 As String = UCase(rodapeEntidade.Text)
        If ENCTIDADE01 = "PROGRAMADOR" Then 'Mudar de cor
            PodeEdirarEuSouOProgramador80 = True 'Entao, actualize!
            '

            contentorTOPO.BackColor = Color.Yellow
        Else
            'Neste caso, o boss está acompanhado por alguém.
            PodeEdirarEuSouOProgramador80 = False
            contentorTOPO.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected and takes the username from cell 1 as the key.
    ''' </summary>
    Private Sub EDITAR_ESTE_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then 'Apenas se tivermos selecionado UMA linha
            textoSenha.UseSystemPasswordChar = True
            textoSenha.Enabled = False
            Dim CODIGO50 As String = Tabela.SelectedRows(0).Cells(1).Value
            BUSCAR_E_ESCREVER(CODIGO50)
            rodapeAccao.Text = "Editar"
            ' The username is the update key, so it is locked while editing.
            textoUsername.Enabled = False 'desactivar o Código
            MOSTRAR_ESCONDER(True)
            LISTAR_TITULOS(comboGenero.Text)
            ' Run after the fields are filled so the save button reflects the loaded record.
            VALIDAR_CAMPOS()
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Each assignment below fires its TextChanged handler, so validation reruns several times
    ''' while the panel is cleared.
    ''' </summary>
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        'Mostrar The code
        comboCategoria.Enabled = True
        MOSTRAR_ESCONDER(True)
        textoUsername.Enabled = True
        textoNomeCompleto.Text = ""
        textoTelefone.Text = ""
        comboCategoria.Text = ""
        comboGenero.Text = ""
        textoUsername.Text = ""
        textoEmail.Text = ""
        '
        legendaValidaCategoria.Visible = False
        ' From here on, textoUsername_TextChanged copies each username change into the password
        ' box.
        rodapeAccao.Text = "Novo"
        ' Only a new record gets a visible, editable password; editing keeps it masked and
        ' disabled.
        textoSenha.UseSystemPasswordChar = False
        textoSenha.Enabled = True
        textoSenha.Text = ""
        textoApelido.Text = ""
        comboTituloApelido.Text = ""
    End Sub

    ''' <summary>
    ''' Same single-selection rule as editing; the grid is reloaded after either outcome so it
    ''' matches the database.
    ''' </summary>
    Private Sub EXCLUIR_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then 'Apenas se tivermos selecionado UMA linha
            Dim CODIGO50 As String = Tabela.SelectedRows(0).Cells(1).Value
            Dim BOLEANO As Boolean = Utilizador.EXCLUIR(rodapeStringDeConexao.Text, CODIGO50)
            '
            If BOLEANO = True Then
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

    Private Sub GERIR_PRIVILEGIOS()
    End Sub

    ''' <summary>
    ''' Opens the category form modally with the same connection string; Using disposes it when it
    ''' closes. Categories are reloaded afterwards so any added there show up in the combos.
    ''' </summary>
    Private Sub GERIR_CATEGORIAS()
        Using FORMULARIO As New FrmTipoUtilizadores
            FORMULARIO.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            FORMULARIO.ShowDialog()
        End Using
        LISTAR_CATEGORIAS()
    End Sub

    ''' <summary>
    ''' Builds a form of address from the Abreviar2 result of the nickname plus the chosen title and
    ''' gender, and shows it in Label12; several change handlers call it so the preview stays
    ''' current.
    ''' </summary>
    Private Sub CRIAR_TITULO_HONORIFICO()
        Dim APELIDO As String = Textos.Abreviar2(textoApelido.Text)
        Dim COMBO_TIUTLO As String = comboTituloApelido.Text
        Dim COMBO_GENERO As String = comboGenero.Text
        Dim TRATAMENTO As String = TituloPopular.CRIAR_TITULO_POPULAT_TESTE(APELIDO, COMBO_TIUTLO, COMBO_GENERO)
        Label12.Text = TRATAMENTO
    End Sub
#End Region

#Region "EVENTOS <> FORMULÁRIO"
    ''' <summary>
    ''' LinkLabel2 shows only when the footer test flag text converts to True; text that CBool
    ''' cannot read as a boolean or a number throws here.
    ''' </summary>
    Private Sub FrmUtilizadores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'EM RODAPE, ADICIONAR UMA PROPRIEDADE NOVA (String de Conexão)
        LinkLabel2.Visible = CBool(rodapeEstamosEmTeste.Text) 'Apenas para testes. Este botão permite preencher o formulário de telefone e email.
        '
        LISTAR_CATEGORIAS()
        ' Categories are listed before the grid, and the final VALIDAR_CAMPOS sets the save
        ' button's starting state.
        LISTAR_TITULOS("G")
        '
        PREPARAR_AMBIENTE()
        '
        LISTAR_TODOS_REGISTO()
        '
        VALIDAR_CAMPOS()
    End Sub
#End Region

#Region "BOTÕES"
    ''' <summary>
    ''' The menu item and the button both take the same path for a new record.
    ''' </summary>
    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    ''' <summary>
    ''' Button1, like the context-menu item below, deletes the selected record.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub EditarRegistoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistoToolStripMenuItem.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub ExcluirUsuárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirUsuárioToolStripMenuItem.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub GERIRPRIVILÉGIOSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GERIRPRIVILÉGIOSToolStripMenuItem.Click
        GERIR_PRIVILEGIOS()
    End Sub

    Private Sub RecarrgarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarrgarTabelaToolStripMenuItem.Click
        LISTAR_TODOS_REGISTO()
    End Sub

    Private Sub botaoPrivilegios_Click(sender As Object, e As EventArgs) Handles botaoPrivilegios.Click
        GERIR_PRIVILEGIOS()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        GERIR_CATEGORIAS()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    ''' <summary>
    ''' Closes the panel without saving; clearing the selection means the next edit or delete needs
    ''' a fresh pick.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Edits whatever row is selected, not necessarily the cell index in e.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub botaoNovaSuperCategoria_Click(sender As Object, e As EventArgs) Handles botaoNovaSuperCategoria.Click
        GERIR_CATEGORIAS()
    End Sub

#End Region

#Region "CAIXAS DE TEXTO <> COMBOS"
    ''' <summary>
    ''' Every typed character is swallowed, so gender, like category below, can only come from the
    ''' list.
    ''' </summary>
    Private Sub comboGenero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboGenero.KeyPress
        e.Handled = True
    End Sub

    Private Sub comboCategoria_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboCategoria.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fills phone, email, name and gender with fixed sample values so validation can be passed
    ''' quickly during tests.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        'Enviar texto às caixas pré-ordenado (Útl apenas em modo de TESTE)
        textoTelefone.Text = "900000000"
        textoEmail.Text = "teste@correio.example"
        textoNomeCompleto.Text = "Carlos Teste"
        comboGenero.Text = "M"
    End Sub

    Private Sub textoTelefone_TextChanged(sender As Object, e As EventArgs) Handles textoTelefone.TextChanged
        VALIDAR_CAMPOS()
    End Sub

    Private Sub textoEmail_TextChanged(sender As Object, e As EventArgs) Handles textoEmail.TextChanged
        VALIDAR_CAMPOS()
    End Sub

    Private Sub comboGenero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboGenero.SelectedIndexChanged
        LISTAR_TITULOS(comboGenero.Text)
        CRIAR_TITULO_HONORIFICO()
        VALIDAR_CAMPOS()
    End Sub

    ''' <summary>
    ''' In new mode the password box mirrors the username on each change; in edit mode it is left
    ''' alone.
    ''' </summary>
    Private Sub textoUsername_TextChanged(sender As Object, e As EventArgs) Handles textoUsername.TextChanged
        'Defualt password
        If UCase(rodapeAccao.Text) = "NOVO" Then
            textoSenha.Text = textoUsername.Text
        End If
        '

        VALIDAR_CAMPOS()
    End Sub

    ''' <summary>
    ''' ApelidoAutomatico80 remembers the last generated nickname. Typing a name keeps regenerating
    ''' it until the user types a nickname of two or more characters that differs from that stored
    ''' value, after which it is kept.
    ''' </summary>
    Private Sub textoNomeCompleto_TextChanged(sender As Object, e As EventArgs) Handles textoNomeCompleto.TextChanged
        ' The nickname is auto-filled while it holds at most one character or the last generated
        ' value. A nickname the user typed is left alone.
        If textoApelido.Text.Length <= 1 Or textoApelido.Text = ApelidoAutomatico80 Then 'substituir
            'autosubstituir
            textoApelido.Text = Textos.Abreviar2(textoNomeCompleto.Text)
            ' Setting textoApelido above fires its own handler, so the title and validation also
            ' run there before these calls.
            ApelidoAutomatico80 = textoApelido.Text
        End If
        CRIAR_TITULO_HONORIFICO()
        '
        VALIDAR_CAMPOS()
    End Sub

    Private Sub textoApelido_TextChanged(sender As Object, e As EventArgs) Handles textoApelido.TextChanged
        CRIAR_TITULO_HONORIFICO()
        VALIDAR_CAMPOS()
    End Sub

    ''' <summary>
    ''' Converts the chosen category name into its code and stores it in rodapeCodigoTipo, which
    ''' GRAVAR sends to the database.
    ''' </summary>
    Private Sub comboCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCategoria.SelectedIndexChanged
        'Apresentar o codigo e validar
        Dim CODIGO_TIPO_USUARIO As String = TipoDeUtilizador.BUSCAR_CODIGO_POR_NOME(rodapeStringDeConexao.Text, comboCategoria.Text)
        rodapeCodigoTipo.Text = CODIGO_TIPO_USUARIO
        VALIDAR_CAMPOS()
    End Sub

    Private Sub comboTituloApelido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTituloApelido.SelectedIndexChanged
        '
        CRIAR_TITULO_HONORIFICO()
        VALIDAR_CAMPOS()
        '
    End Sub

    ''' <summary>
    ''' Password changes also refresh the save button, although no password rule is among the
    ''' checks.
    ''' </summary>
    Private Sub textoSenha_TextChanged(sender As Object, e As EventArgs) Handles textoSenha.TextChanged
        VALIDAR_CAMPOS()
    End Sub

#End Region

End Class
