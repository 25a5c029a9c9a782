' Manages Bairro records on a Windows form: it lists them in the Tabela grid, filters them by name
' or by comuna, and opens an editing panel to add, change or delete one. Each data call builds a
' fresh Bairro or Comuna object from the connection string held in rodapeStringDeConexao.
' rodapeCodigoMunicipio holds the editing mode: the text "Novo" means insert, and any other value
' is the code of the record being edited. rodapeCodigoProvincia holds the comuna code that GRAVAR
' saves. MOSTRAR_ESCONDER switches between the editing panel and the top panel.
Imports Torvalor.Entidades
Public Class FrmBairro
    Private Sub LISTAR_PROVINCIAS()
        ' Fills both comuna combos from one name list; the search combo also gets a leading
        ' "Todas" entry, so its indexes are one higher than in comboComunas.
        Dim Nova = New Comuna(rodapeStringDeConexao.Text)
        Dim ColeccaoProvincias As List(Of String) = New List(Of String)

        ColeccaoProvincias = Nova.LISTAR_TODOS_NOMES

        comboComunas.Items.Clear()
        comboProvinciaPesquisa.Items.Clear()
        comboProvinciaPesquisa.Items.Add("Todas")

        For Each item In ColeccaoProvincias
            comboComunas.Items.Add(item)
            comboProvinciaPesquisa.Items.Add(item)
        Next
        ' Setting the index to 0 raises comboProvinciaPesquisa_SelectedIndexChanged when the index
        ' actually changes, and with "Todas" selected that handler reloads the full list.
        comboProvinciaPesquisa.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every record; the first column is a running counter, not a stored
    ''' value, so the third record shown gets counter 3 formatted with length argument 2.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()
        Dim Nova = New Bairro(rodapeStringDeConexao.Text)
        Dim Coleccao As List(Of Bairro) = New List(Of Bairro)
        Dim Contador As Integer
        Dim Codigo, CodigoComuna, Designacao, Id, NomeComuna As String
        Dim EhCapital As Boolean

        Coleccao = Nova.LISTAR
        Tabela.Rows.Clear()

        Contador = 0
        For Each item In Coleccao
            Contador = Contador + 1
            ' The counter restarts at each reload, so the Id column follows display order and
            ' cannot be used to find a record; row lookups use column 1 instead.
            Id = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)
            Codigo = item.CodigoMunicipio
            CodigoComuna = item.CodigoComuna
            Designacao = item.Designacao
            EhCapital = item.EhCapital
            NomeComuna = item.NomeComuna

            Tabela.Rows.Add(Id, Codigo, CodigoComuna, Designacao, NomeComuna, EhCapital)
        Next
        Tabela.ClearSelection()
    End Sub
    ''' <summary>
    ''' Filters by the typed name, and also by comuna when the search combo shows something other
    ''' than "Todas"; the comparison is case-insensitive, so "todas" also means no comuna filter.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(Designacao50 As String)
        Dim Nova = New Bairro(rodapeStringDeConexao.Text)
        Dim Comunas = New Comuna(rodapeStringDeConexao.Text)
        Dim CodigoComuna50 As String = "Todas"
        If comboProvinciaPesquisa.Text.Length > 0 And UCase(comboProvinciaPesquisa.Text) <> "TODAS" Then
            ' Converts the displayed comuna name to its code; otherwise the literal "Todas" is
            ' passed to LISTAR_POR_NOME as the comuna argument.
            CodigoComuna50 = Comunas.BUSCAR_CODIGO_POR_DESIGNACAO(comboProvinciaPesquisa.Text)
        End If
        Dim Coleccao As List(Of Bairro) = New List(Of Bairro)
        Dim Contador As Integer
        Dim Codigo, CodigoComuna, Designacao, Id, NomeComuna As String
        Dim EhCapital As Boolean

        Coleccao = Nova.LISTAR_POR_NOME(Designacao50, CodigoComuna50)

        Tabela.Rows.Clear()

        Contador = 0
        For Each item In Coleccao
            Contador = Contador + 1
            Id = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)
            Codigo = item.CodigoMunicipio
            CodigoComuna = item.CodigoComuna
            Designacao = item.Designacao
            EhCapital = item.EhCapital
            NomeComuna = item.NomeComuna

            Tabela.Rows.Add(Id, Codigo, CodigoComuna, Designacao, NomeComuna, EhCapital)
        Next
        Tabela.ClearSelection()
    End Sub
    ''' <summary>
    ''' Same grid fill as LISTAR_TODOS_REGISTO, but limited to the records returned for one comuna
    ''' code.
    ''' </summary>
    Private Sub listar_municipios_desta_provincia(Codigo_provincia50 As String)
        Dim Nova = New Bairro(rodapeStringDeConexao.Text)
        Dim Coleccao As List(Of Bairro) = New List(Of Bairro)
        Dim Contador As Integer
        Dim Codigo, CodigoComuna, Designacao, Id, NomeComuna As String
        Dim EhCapital As Boolean

        Coleccao = Nova.LISTAR_MUNICIPIOS_DESTA_PROVINCIA(Codigo_provincia50)
        Tabela.Rows.Clear()

        Contador = 0
        For Each item In Coleccao
            Contador = Contador + 1
            Id = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)
            Codigo = item.CodigoMunicipio
            CodigoComuna = item.CodigoComuna
            Designacao = item.Designacao
            EhCapital = item.EhCapital
            NomeComuna = item.NomeComuna

            Tabela.Rows.Add(Id, Codigo, CodigoComuna, Designacao, NomeComuna, EhCapital)
        Next
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads one record by code and copies its fields into the editing panel, including the comuna
    ''' code that GRAVAR will save.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(Codigo50 As String)
        Dim NovoGestor = New Bairro(rodapeStringDeConexao.Text)
        Dim Novo = New Bairro(rodapeStringDeConexao.Text)
        Novo = NovoGestor.BUSCAR(Codigo50)

        textoDesignacao.Text = Novo.Designacao
        comboComunas.Text = Novo.NomeComuna
        selectorCapital.Checked = Novo.EhCapital
        rodapeCodigoMunicipio.Text = Novo.CodigoMunicipio
        rodapeCodigoProvincia.Text = Novo.CodigoComuna
    End Sub

    ''' <summary>
    ''' True shows the editing panel and hides the top panel; False does the reverse, so the two are
    ''' never visible together.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub

    ''' <summary>
    ''' Inserts or updates, depending on the mode text in rodapeCodigoMunicipio, using the comuna
    ''' code in rodapeCodigoProvincia.
    ''' </summary>
    Private Sub GRAVAR()
        Dim Gestor = New Bairro(rodapeStringDeConexao.Text)
        Dim ExactoNor As Boolean = True
        If ExactoNor = True Then
            Dim Designacao As String = textoDesignacao.Text
            Dim CodigoMunicipio As String = rodapeCodigoProvincia.Text
            Dim EhCapital As Boolean = selectorCapital.Checked

            ' PREPARAR_PARA_NOVO_REGISTO writes "Novo", and the check uses UCase, so any casing
            ' selects insert.
            If UCase(rodapeCodigoMunicipio.Text) = "NOVO" Then
                Dim Codigo As String
                Codigo = Gestor.ADICIONAR(CodigoMunicipio, Designacao, EhCapital)
                ' A returned code longer than one character counts as success; an empty or
                ' single-character result is reported as a failure.
                If Codigo.Length > 1 Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    ' On success the panel closes and the full list reloads, which drops any
                    ' active search filter; on failure the panel stays open with the entered data.
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If
            Else
                Dim Actualiza As Boolean
                Actualiza = Gestor.ACTUALIZA(rodapeCodigoMunicipio.Text, CodigoMunicipio, Designacao, EhCapital)
                If Actualiza Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If
            End If
        Else
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub PREPARAR_AMBIENTE()
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub
    ''' <summary>
    ''' The comuna lists are loaded first so that the search combo exists and is set to "Todas"
    ''' before the records are listed.
    ''' </summary>
    Private Sub FrmInsercaoDoisAnalisados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_PROVINCIAS()
        PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()
    End Sub
    ''' <summary>
    ''' Column 1 of the selected row holds CodigoMunicipio, the key used to fetch the record.
    ''' </summary>
    Private Sub EDITAR_ESTE_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo As String
            Codigo = Tabela.SelectedRows(0).Cells(1).Value
            BUSCAR_E_ESCREVER(Codigo)
            ' Writing the code here makes sure the mode field is not "Novo", so GRAVAR takes the
            ' update path.
            rodapeCodigoMunicipio.Text = Codigo
            MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected row's record by the code in column 1, then reloads the full list
    ''' whether or not the delete succeeded.
    ''' </summary>
    Private Sub EXCLUIR_REGISTO()
        Dim Nova = New Bairro(rodapeStringDeConexao.Text)
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo As String
            Codigo = Tabela.SelectedRows(0).Cells(1).Value
            Dim Resultado As Boolean = Nova.EXCLUIR(Codigo)
            If Resultado Then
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
    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    ''' <summary>
    ''' Clears the editing fields and sets the mode text to "Novo" so the next GRAVAR inserts.
    ''' </summary>
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
        'Limpa o conteudo do formulario
        textoDesignacao.Text = ""
        comboComunas.Text = ""
        ' Clearing the comuna code stops a value from the last edited record being saved with the
        ' new one.
        rodapeCodigoProvincia.Text = ""
        selectorCapital.Checked = False
        legendaDesignacaoObrigacao.Visible = False
        rodapeCodigoMunicipio.Text = "Novo"
    End Sub
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub
    ''' <summary>
    ''' A double-click edits the row selected at that moment, the same as the Editar button.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    ''' <summary>
    ''' Closes the panel without saving; the field values stay until the next edit or new record
    ''' overwrites them.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub
    ''' <summary>
    ''' Runs the database search on every keystroke, including when the box is emptied, which passes
    ''' an empty name to LISTAR_POR_NOME.
    ''' </summary>
    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub botaoPesquisa_Click(sender As Object, e As EventArgs) Handles botaoPesquisa.Click
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub textoDesignacao_Enter(sender As Object, e As EventArgs) Handles textoDesignacao.Enter
        legendaDesignacaoObrigacao.Visible = False
    End Sub

    ''' <summary>
    ''' The "required" label appears only when the field is left empty, and entering the field hides
    ''' it again.
    ''' </summary>
    Private Sub textoDesignacao_Leave(sender As Object, e As EventArgs) Handles textoDesignacao.Leave
        If textoDesignacao.Text = "" Then
            legendaDesignacaoObrigacao.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Selecting a named comuna lists only its records by that comuna's code; an empty selection or
    ''' "Todas" shows all records.
    ''' </summary>
    Private Sub comboProvinciaPesquisa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboProvinciaPesquisa.SelectedIndexChanged
        Dim Nova = New Comuna(rodapeStringDeConexao.Text)

        If comboProvinciaPesquisa.Text.Length > 0 And UCase(comboProvinciaPesquisa.Text) <> "TODAS" Then
            Dim Codigo_provincia50 As String
            Codigo_provincia50 = Nova.BUSCAR_CODIGO_POR_DESIGNACAO(comboProvinciaPesquisa.Text)
            listar_municipios_desta_provincia(Codigo_provincia50)
        Else
            LISTAR_TODOS_REGISTO()
        End If
    End Sub

    ''' <summary>
    ''' Keeps rodapeCodigoProvincia in step with the chosen comuna name; text of one character or
    ''' less is ignored, so clearing the combo does not trigger a lookup.
    ''' </summary>
    Private Sub comboComunas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboComunas.SelectedIndexChanged
        Dim Especie = New Comuna(rodapeStringDeConexao.Text)

        If (comboComunas.Text.Length > 1) Then
            rodapeCodigoProvincia.Text = Especie.BUSCAR_CODIGO_POR_DESIGNACAO(comboComunas.Text)
        End If
    End Sub
End Class
