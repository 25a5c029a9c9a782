''' <summary>
''' Manages the provinces of a country: it lists them in a grid, filters them by country or by name,
''' and adds, edits or deletes one through a panel that takes turns with the top container on
''' screen. The connection string, the mode and the country being managed are read from footer text
''' boxes. Load fills the country combos, sets the title and then lists the rows. The edit panel
''' keeps its state in rodapeCodigoProvincia ("Novo" for an insert, otherwise the province code) and
''' in rodapeCodigoPais, and GRAVAR reads both to choose between ADICIONAR and ACTUALIZA. Data
''' access goes through a Provincia27 instance and through methods called on Pais27.
''' </summary>
Public Class FrmProvincias19

#Region "--------------------------Novas Variaveis-------------------------------------"


#End Region


#Region "--------------------Subs-------------------------------------------"

    Private Sub LISTAR_PROVINCIA()
        Dim CodigoPais5 = rodapeCodigoPaisEmGestao.Text
        Dim Lista1 As New List(Of String)

        Lista1 = Pais27.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text, False)

        comboPais.Items.Clear()
        comboPaisPesquisa.Items.Clear()
        comboPaisPesquisa.Items.Add("Todos")


        For Each item In Lista1
            comboPais.Items.Add(item)
            comboPaisPesquisa.Items.Add(item)
        Next

        ' Moving the selection to index 0 raises comboPaisPesquisa_SelectedIndexChanged, so rows
        ' may already be listed here, before Load lists them itself.
        comboPaisPesquisa.SelectedIndex = 0

        If UCase(CodigoPais5) <> "TODOS" And UCase(CodigoPais5) <> "TODAS" And UCase(CodigoPais5) <> "VAZIO" Then
            Dim NomePais As String = Pais27.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(rodapeStringDeConexao.Text, CodigoPais5)
            rodapeCodigoPais.Text = CodigoPais5
            comboPaisPesquisa.Text = NomePais
            comboPais.Text = NomePais
            comboPaisPesquisa.Enabled = False
            comboPais.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Colours the first five cells of each row blue when cell 4 (EhCapitalEN) converts to True and
    ''' red otherwise, so an empty cell shows red.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim Estilo7 As New DataGridViewCellStyle
        Dim Cor7 As New Color
        For i = 0 To Tabela.Rows.Count - 1
            Cor7 = Color.Black
            If CBool(Tabela.Rows(i).Cells(4).Value) Then
                Cor7 = Color.Blue
            Else
                Cor7 = Color.Red
            End If

            Tabela.Rows(i).Cells(0).Style.ForeColor = Cor7
            Tabela.Rows(i).Cells(1).Style.ForeColor = Cor7
            Tabela.Rows(i).Cells(2).Style.ForeColor = Cor7
            Tabela.Rows(i).Cells(3).Style.ForeColor = Cor7
            Tabela.Rows(i).Cells(4).Style.ForeColor = Cor7

        Next
    End Sub

    Private Sub LISTAR_TODOS_REGISTO()
        Dim CodigoPais6 = rodapeCodigoPaisEmGestao.Text
        Dim Tbl As New Provincia27(rodapeStringDeConexao.Text)
        Dim Lista1 As New List(Of Provincia27)
        Lista1 = Tbl.LISTAR_PROVINCIAS_DESTE_PAIS(CodigoPais6)


        Tabela.Rows.Clear()
        Dim i As Integer = 0
        For Each Item In Lista1
            i = i + 1
            ' The row number is a running counter formatted to a length of 2, and it restarts at 1
            ' on every refresh, so it is not a database key.
            Dim Numero6 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 2)
            Dim Codigo6 As String = Item.CodigoProvincia
            Dim Designacao6 As String = Item.Designacao
            Tabela.Rows.Add(Numero6, Codigo6, Designacao6, Item.EhCapitalPT, Item.EhCapitalEN)
        Next
        ' Nothing stays selected after a refresh, so editing or deleting needs a fresh pick by the
        ' user.
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Works the same way as LISTAR_TODOS_REGISTO, but the caller supplies the country code; the
    ''' search combo uses it.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO_DESTE_PAIS(ByVal CodigoPais50 As String)
        Dim Tbl As New Provincia27(rodapeStringDeConexao.Text)
        Dim Lista1 As New List(Of Provincia27)
        Lista1 = Tbl.LISTAR_PROVINCIAS_DESTE_PAIS(CodigoPais50)

        Tabela.Rows.Clear()
        Dim i As Integer = 0
        For Each Item In Lista1
            i = i + 1
            Dim Numero6 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 2)
            Dim Codigo6 As String = Item.CodigoProvincia
            Dim Designacao6 As String = Item.Designacao
            Tabela.Rows.Add(Numero6, Codigo6, Designacao6, Item.EhCapitalPT, Item.EhCapitalEN)
        Next
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' The name search is always scoped to the managed country and ignores what comboPaisPesquisa
    ''' shows.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(ByVal Designacao50 As String)
        Dim Tbl As New Provincia27(rodapeStringDeConexao.Text)
        Dim Lista1 As New List(Of Provincia27)
        Lista1 = Tbl.LISTAR_POR_NOME(Designacao50, rodapeCodigoPaisEmGestao.Text)

        Tabela.Rows.Clear()

        Dim i As Integer = 0
        For Each Item In Lista1
            i = i + 1
            Dim Numero6 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 2)

            Dim Codigo6 As String = Item.CodigoProvincia
            Dim Designacao6 As String = Item.Designacao
            Tabela.Rows.Add(Numero6, Codigo6, Designacao6, Item.EhCapitalPT, Item.EhCapitalEN)

        Next

        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Tbl serves only to run the query; the instance first placed in Tbl2 is replaced by the
    ''' province that comes back.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        Dim Tbl As New Provincia27(rodapeStringDeConexao.Text)
        Dim Tbl2 As New Provincia27(rodapeStringDeConexao.Text)
        Tbl2 = Tbl.BUSCAR_UMA_PROVINCIA(Codigo50)

        ' Escrever os seus respectivos campos
        textoDesignacao.Text = Tbl2.Designacao
        comboPais.Text = Tbl2.NomePais
        rodapeCodigoProvincia.Text = Tbl2.CodigoProvincia
        rodapeCodigoPais.Text = Tbl2.CodigoPais

        ' The capital checkbox reflects EhCapitalEN, not EhCapitalPT.
        selectorCapital.Checked = Tbl2.EhCapitalEN
    End Sub

    ''' <summary>
    ''' True shows the edit panel and hides the top container, and False does the reverse, so
    ''' exactly one of the two is visible.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        'Mostrando ou escondendo o contentor do formulario
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not (Codigo50)
    End Sub

    Private Sub GRAVAR()
        Dim Tbl As New Provincia27(rodapeStringDeConexao.Text)
        'Validando o Formulario
        Dim Validado As Boolean = True
        If Validado = True Then
            ' Checks whether a province other than the current code is already a capital; for a
            ' new record that code is "Novo".
            Dim ExisteCapital = CBool(Tbl.JA_EXISTE_UMA_PROVINCIA_CAPITAL_ALEM_DESTA(rodapeCodigoProvincia.Text))
            Dim DefinirCapital = selectorCapital.Checked
            'Validando o Capital
            Dim ValidadoCapital As Boolean = False
            ' Saving is refused only when another capital exists and this record is marked as
            ' capital. For example, an existing capital with the box ticked gives False and shows
            ' the message, while an unticked box always passes.
            ValidadoCapital = Not (ExisteCapital) Or Not (DefinirCapital)
            If ValidadoCapital Then

                'Texto
                Dim Designacao9 = textoDesignacao.Text
                Dim CodigoPais9 = rodapeCodigoPais.Text


                ' "Novo", set by PREPARAR_PARA_NOVO_REGISTO and compared case-insensitively, means
                ' insert; any other value is taken as the code of the row to update.
                If UCase(rodapeCodigoProvincia.Text) = "NOVO" Then
                    Dim Resultado1 = Tbl.ADICIONAR(Designacao9, CodigoPais9, DefinirCapital)
                    ' ADICIONAR returns a string, and only a result longer than one character
                    ' counts as success. On failure the panel stays open, so the typed data is
                    ' kept for another try.
                    If Resultado1.Length > 1 Then
                        MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        MOSTRAR_ESCONDER(False)
                        ' The reload lists the managed country and drops any search filter.
                        LISTAR_TODOS_REGISTO()
                    Else
                        MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        MOSTRAR_ESCONDER(True)
                    End If
                Else
                    ' APENAS ALTERAR OS DADOS
                    Dim Resultado1 = Tbl.ACTUALIZA(rodapeCodigoProvincia.Text, Designacao9, CodigoPais9, DefinirCapital)
                    If Resultado1 = True Then
                        MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        MOSTRAR_ESCONDER(False)
                        LISTAR_TODOS_REGISTO()
                    Else
                        MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        MOSTRAR_ESCONDER(True)
                    End If
                End If

            Else
                Dim Mensagem5 = "Já existe uma província capital!" & vbNewLine
                Mensagem5 = Mensagem5 & "Por favor desactive a Opção Capital."
                MessageBox.Show(Mensagem5, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Sets the window title: a fixed text in programmer mode, otherwise the managed country's name
    ''' in upper case, falling back to a generic title if the lookup throws.
    ''' </summary>
    Private Sub PREPARAR_AMBIENTE()

        'Titulo conforme o modo
        If UCase(rodapeCodigoModo.Text) = "PROGRAMADOR" Then
            Me.Text = "JALNEVAN/Estamos e modo Programador"
        Else
            Try
                Dim PaisEmGestao = UCase(Pais27.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(rodapeStringDeConexao.Text, rodapeCodigoPaisEmGestao.Text))
                Me.Text = $"{PaisEmGestao}"
            Catch ex As Exception
                Me.Text = $"JALNEVAN/Gestão de Províncias"
            End Try
        End If
        'Cor dos ajustes da pesquisa
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor

    End Sub

    Private Sub EDITAR_ESTE_REGISTO()

        ' Editing needs exactly one selected row; none or several show an error.
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo6 = CType(Tabela.SelectedRows(0).Cells(1).Value, String)
            'Escrever os campos
            BUSCAR_E_ESCREVER(Codigo6)
            ' The code from the grid overwrites the one BUSCAR_E_ESCREVER wrote, so GRAVAR updates
            ' the row that was selected.
            rodapeCodigoProvincia.Text = Codigo6
            'Mostrando os campos
            MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected province without asking for confirmation and reloads the grid whether
    ''' the delete worked or not.
    ''' </summary>
    Private Sub EXCLUIR_REGISTO()
        Dim Tbl As New Provincia27(rodapeStringDeConexao.Text)
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo5 = CType(Tabela.SelectedRows(0).Cells(1).Value, String)
            Dim Resultado4 = Tbl.EXCLUIR(Codigo5)
            If Resultado4 = True Then
                'Excluindo o Registo
                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LISTAR_TODOS_REGISTO()
            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LISTAR_TODOS_REGISTO()
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        'Mostra painel
        MOSTRAR_ESCONDER(True)
        'Limpar o texto
        textoDesignacao.Text = ""
        'Esconde legenda
        legendaDesignacaoObrigacao.Visible = False
        ' This marker puts GRAVAR into insert mode.
        rodapeCodigoProvincia.Text = "Novo"
        ' The country code starts as the country the combo already shows, or "Vazio" if none,
        ' until comboPais_SelectedIndexChanged sets it, unless the form is locked to one country.
        rodapeCodigoPais.Text = "Vazio"
        If comboPais.Items.Contains(comboPais.Text) Then
            rodapeCodigoPais.Text = Pais27.BUSCAR_CODIGO_POR_DESIGNACAO(rodapeStringDeConexao.Text, comboPais.Text)
        End If
        'Capital
        selectorCapital.Checked = False
        'Codigo Pais
        Dim CodigoPais10 = rodapeCodigoPaisEmGestao.Text

        ' A locked country overrides the code taken from the combo, whatever the combo shows.
        If UCase(CodigoPais10) <> "TODOS" And UCase(CodigoPais10) <> "TODAS" And UCase(CodigoPais10) <> "VAZIO" Then
            rodapeCodigoPais.Text = CodigoPais10
        End If

    End Sub

    ''' <summary>
    ''' Opens the municipality form as a modal dialog for the selected province, passing it the
    ''' connection string and the province code from column 1.
    ''' </summary>
    Private Sub IR_PARA_PROVINCIAS_DESTE_PAIS()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo5 = CType(Tabela.SelectedRows(0).Cells(1).Value, String)
            Dim Tbl5 As New Provincia27(rodapeStringDeConexao.Text)
            Dim Frm5 As New FrmMunicipios()

            'Parametrizando : String de Conexão e Codigo da Provincia
            Frm5.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            Frm5.rodapeCodigoProvinciaEmGestao.Text = Codigo5

            'Exibindo o Formulario dos Municipios
            Frm5.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here,
            ' and the province grid is then reloaded.
            Frm5.Dispose()
            Call LISTAR_TODOS_REGISTO()

        Else
            MessageBox.Show("Por favor, seleccione um país, para gerir as suas províncias!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region



    ''' <summary>
    ''' The order matters: the combos are filled first (which may already list rows through the
    ''' search combo event), then the title is set, then the rows are listed explicitly.
    ''' </summary>
    Private Sub FrmProvincias19_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call LISTAR_PROVINCIA()
        Call PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()

    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()

    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        'Edição de Informações
        EDITAR_ESTE_REGISTO()

    End Sub


    ''' <summary>
    ''' This button deletes the selected province.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Excluir Dados
        EXCLUIR_REGISTO()
    End Sub


    ''' <summary>
    ''' Opens the municipalities of the selected province.
    ''' </summary>
    Private Sub botaoGerirCidades2_Click(sender As Object, e As EventArgs) Handles botaoGerirCidades2.Click
        IR_PARA_PROVINCIAS_DESTE_PAIS()

    End Sub

    Private Sub comboPaisPesquisa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboPaisPesquisa.SelectedIndexChanged
        If comboPaisPesquisa.Text.Length > 0 And UCase(comboPaisPesquisa.Text) <> "TODOS" And UCase(comboPaisPesquisa.Text) <> "TODAS" Then
            Dim CodigoPais6 = Pais27.BUSCAR_CODIGO_POR_DESIGNACAO(rodapeStringDeConexao.Text, comboPaisPesquisa.Text)
            LISTAR_TODOS_REGISTO_DESTE_PAIS(CodigoPais6)
        Else
            LISTAR_TODOS_REGISTO()
        End If
    End Sub

    ''' <summary>
    ''' Runs a database query on every keystroke, including when the box is cleared.
    ''' </summary>
    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged

        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)

    End Sub

    Private Sub botaoPesquisa_Click(sender As Object, e As EventArgs) Handles botaoPesquisa.Click
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    ''' <summary>
    ''' Cancel hides the panel without clearing its fields; the next new or edit action overwrites
    ''' them.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    Private Sub comboPais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboPais.SelectedIndexChanged
        ' Keeps the panel's country code in step with the combo, whether the user picks a country
        ' or code changes the selection.
        rodapeCodigoPais.Text = Pais27.BUSCAR_CODIGO_POR_DESIGNACAO(rodapeStringDeConexao.Text, comboPais.Text)
    End Sub

    Private Sub GerirCidadesMunicípiosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GerirCidadesMunicípiosToolStripMenuItem.Click
        IR_PARA_PROVINCIAS_DESTE_PAIS()
    End Sub

    Private Sub RecarregarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarTabelaToolStripMenuItem.Click
        ' Reloads the managed country's provinces and ignores the current search text and country
        ' filter.
        LISTAR_TODOS_REGISTO()
    End Sub

    Private Sub AdicionarNovoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdicionarNovoToolStripMenuItem.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

End Class
