''' <summary>
''' A Windows Forms screen that lists attribute definitions (table name, attribute, data type, order
''' number, default value) through NovaTabela, filters them by a name chosen in a combo box, and
''' adds, edits or deletes one record at a time. The connection string is read from
''' rodapeStringDeConexao.Text on every call, and rodapeCodigoFuncao.Text holds either "Novo" or the
''' code of the record being edited; GRAVAR reads it to choose between insert and update.
''' MOSTRAR_ESCONDER switches between the top panel and the edit panel. After each successful save
''' or delete, the grid is reloaded for the name currently shown in the combo.
''' </summary>
Public Class FrmGerirNovasTabelas

    ''' <summary>
    ''' Fills the combo with "Todas" first and then the names returned by
    ''' NovaTabela.LISTAR_NOMES_TODAS_FUNCOES.
    ''' </summary>
    Private Sub LISTAR_PROVINCIAS()
        Dim Objecto As New NovaTabela
        Dim ListaObjecto As New List(Of String)

        ListaObjecto = NovaTabela.LISTAR_NOMES_TODAS_FUNCOES(rodapeStringDeConexao.Text)

        comboNomeTabela.Items.Clear()
        comboNomeTabela.Items.Add("Todas")
        For Each Provincia As String In ListaObjecto
            comboNomeTabela.Items.Add(Provincia)
        Next
        ' Items.Clear leaves SelectedIndex at -1, so setting it to 0 is a change and raises
        ' comboNomeTabela_SelectedIndexChanged, which calls LISTAR_TUDO with "Todas".
        comboNomeTabela.SelectedIndex = 0
    End Sub
    Private Sub PINTAR_TABELA_INSERCAO()
    End Sub
    ''' <summary>
    ''' Rebuilds every grid row from NovaTabela.LISTAR_TABELAS_DESTA_TABELA for the given name; the
    ''' old rows are cleared first, so an empty list leaves an empty grid.
    ''' </summary>
    Private Sub LISTAR_TUDO(ByVal NomeTabela50 As String)
        Dim ListaObjecto As New List(Of NovaTabela)

        ListaObjecto = NovaTabela.LISTAR_TABELAS_DESTA_TABELA(rodapeStringDeConexao.Text, NomeTabela50)

        Tabela.Rows.Clear()
        Dim Linha As Integer = 0
        For Each Objecto As NovaTabela In ListaObjecto
            ' Linha restarts at 1 on each call and numbers the rows only in display order,
            ' formatted by Numeros with a length of 2; it is not the stored order number.
            Linha = Linha + 1
            Dim ColunaTabelaTEXTOCodigoNumeroOrdem As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Linha, 2)
            Dim ColunaTabelaCodigo As String = Objecto.CodigoAributo
            Dim ColunaTabelaNomeDaTabela As String = Objecto.NomeTabela
            Dim ColunaTabelaNomeAtributo As String = Objecto.NomeAtributo
            Dim ColunaTabelaTipoDeDados As String = Objecto.TipoDeDados
            Dim ColunaTabelaLetraTipoDeDados As String = Objecto.LetraTipoDados
            Dim ColunaTabelaTipoDeDadosDetalhe As String = Objecto.TipoDeDadosDetalhe
            Dim ColunaTabelaVersaoDoAplicativo As String = Objecto.VersaoDoAplicativo
            Dim ColunaTabelaExiste As Boolean = Objecto.JaExiste
            Dim ColunaTabelaNumeroOrdem As String = Objecto.NumeroOrdem
            Dim ColunaTabelaValorPadrao As String = Objecto.ValorPadrao

            ' The value order must match the grid's column order. Cell 1 holds the record code,
            ' which EXCLUIR_REGISTO and EDITAR_ESTE_REGISTO read back through Cells(1). The
            ' default value comes before the order number here.
            Tabela.Rows.Add(ColunaTabelaTEXTOCodigoNumeroOrdem, ColunaTabelaCodigo, ColunaTabelaNomeDaTabela, ColunaTabelaNomeAtributo, ColunaTabelaTipoDeDados, ColunaTabelaLetraTipoDeDados, ColunaTabelaTipoDeDadosDetalhe, ColunaTabelaVersaoDoAplicativo, ColunaTabelaValorPadrao, ColunaTabelaNumeroOrdem)
        Next

        ' Leaves no row selected, so edit and delete only act after the user picks a row.
        Tabela.ClearSelection()

        PINTAR_TABELA_INSERCAO()
    End Sub
    Private Sub LISTAR_POR_NOME(ByVal Designacao50 As String)
    End Sub
    ''' <summary>
    ''' Loads one record by code and copies its fields into the edit text boxes.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        Dim ObjectoEncontrado As New NovaTabela
        ObjectoEncontrado = NovaTabela.BUSCAR_UMA_RETENCAO_POR_CODIGO(rodapeStringDeConexao.Text, Codigo50)

        textoCodigo.Text = ObjectoEncontrado.CodigoAributo
        textoNomeTabela.Text = ObjectoEncontrado.NomeTabela
        textoAtributo.Text = ObjectoEncontrado.NomeAtributo
        textoTipoDedados.Text = ObjectoEncontrado.TipoDeDados
        textoLetraTipoDados.Text = ObjectoEncontrado.LetraTipoDados
        textoDetalheTipoDados.Text = ObjectoEncontrado.TipoDeDadosDetalhe
        textoVersaoDoAplicativo.Text = ObjectoEncontrado.VersaoDoAplicativo
        textoNumeroDeOrdem.Text = ObjectoEncontrado.NumeroOrdem
        textoValorPadrao.Text = ObjectoEncontrado.ValorPadrao

    End Sub
    ''' <summary>
    ''' Writing "Novo" to rodapeCodigoFuncao is what sends GRAVAR down the insert branch. The table
    ''' name is taken from the combo, so it can be "Todas".
    ''' </summary>
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        textoCodigo.Text = ""
        rodapeCodigoFuncao.Text = "Novo"
        textoNomeTabela.Text = comboNomeTabela.Text
        textoAtributo.Text = ""
        textoTipoDedados.Text = ""
        textoLetraTipoDados.Text = ""
        textoDetalheTipoDados.Text = ""
        textoVersaoDoAplicativo.Text = ""
        textoNumeroDeOrdem.Text = ""
        textoValorPadrao.Text = ""
    End Sub
    Private Sub EXCLUIR_REGISTO()
        ' Edit and delete both require exactly one selected row; zero or several rows show the
        ' same message.
        If Me.Tabela.SelectedRows.Count = 1 Then
            Dim Codigo As String = Me.Tabela.SelectedRows.Item(0).Cells(1).Value
            Dim Excluindo As Boolean = NovaTabela.EXCLUIR(rodapeStringDeConexao.Text, Codigo)

            ' The grid is reloaded whether the delete succeeds or fails.
            If Excluindo = True Then
                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LISTAR_TUDO(comboNomeTabela.Text)
            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LISTAR_TUDO(comboNomeTabela.Text)
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' True shows the edit panel and hides the top panel; False does the reverse.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        '0 é esconder, 1 é mostrar
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub
    ''' <summary>
    ''' Builds a NovaTabela from the edit fields, then inserts or updates it depending on
    ''' rodapeCodigoFuncao.
    ''' </summary>
    Private Sub GRAVAR()
        Dim Codigo As New NovaTabela

        Codigo.CodigoAributo = textoCodigo.Text
        Codigo.NomeTabela = textoNomeTabela.Text
        Codigo.NomeAtributo = textoAtributo.Text
        Codigo.TipoDeDados = textoTipoDedados.Text
        Codigo.LetraTipoDados = textoLetraTipoDados.Text
        Codigo.TipoDeDadosDetalhe = textoDetalheTipoDados.Text
        Codigo.VersaoDoAplicativo = textoVersaoDoAplicativo.Text
        ' Ordem must be a whole number; empty or non-numeric text stops the save with a message
        ' before anything is saved.
        Try
            Codigo.NumeroOrdem = CInt(textoNumeroDeOrdem.Text)
        Catch ex As InvalidCastException
            MessageBox.Show("Por favor, indique um número de ordem válido", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Codigo.ValorPadrao = textoValorPadrao.Text
        ' Every record saved from this form is marked as already existing.
        Codigo.JaExiste = True

        Dim StringDeConexao As String = rodapeStringDeConexao.Text
        Dim CodigoRetornado As String
        ' UCase lets "Novo" match "NOVO". Any other text, such as the code written by
        ' EDITAR_ESTE_REGISTO, selects the update branch.
        Dim TipoOperacao As String = UCase(rodapeCodigoFuncao.Text)

        If TipoOperacao = "NOVO" Then
            CodigoRetornado = NovaTabela.ADICIONAR(StringDeConexao, Codigo)

            ' The code returned by ADICIONAR counts as success only when it is longer than one
            ' character; an empty or one-character result is treated as a failure.
            If CodigoRetornado.Length > 1 Then
                MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MOSTRAR_ESCONDER(False)
                LISTAR_TUDO(comboNomeTabela.Text)
            Else
                MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On failure the edit panel stays visible, so the typed values remain for another
                ' try.
                MOSTRAR_ESCONDER(True)
            End If
        Else
            Dim CodigoNoRodape As String = rodapeCodigoFuncao.Text
            Dim ActualizadoComSucesso As Boolean = NovaTabela.ACTUALIZAR(StringDeConexao, Codigo)

            If ActualizadoComSucesso = True Then
                MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MOSTRAR_ESCONDER(False)
                LISTAR_TUDO(comboNomeTabela.Text)
            Else
                MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MOSTRAR_ESCONDER(True)
            End If
        End If
    End Sub

    Private Sub PREPARAR_AMBIENTE()
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub
    Private Sub EDITAR_ESTE_REGISTO()
        ' The code is written to rodapeCodigoFuncao after the fields are filled, and it is what
        ' makes the next GRAVAR an update of this record.
        If Me.Tabela.SelectedRows.Count = 1 Then
            Dim Codigo As String = Me.Tabela.SelectedRows.Item(0).Cells(1).Value
            BUSCAR_E_ESCREVER(Codigo)
            rodapeCodigoFuncao.Text = Codigo
            MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Copies the panel colours first, then fills the combo, whose selection change already lists
    ''' "Todas", and then lists "Todas" again explicitly.
    ''' </summary>
    Private Sub FrmGerirNovasTabelas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        PREPARAR_AMBIENTE()
        LISTAR_PROVINCIAS()
        LISTAR_TUDO("Todas")
    End Sub
    Private Sub botaoNovo_Click(sender As System.Object, e As System.EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
    End Sub
    Private Sub botaoEditar_Click(sender As System.Object, e As System.EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub
    Private Sub botaoGravar_Click(sender As System.Object, e As System.EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub
    Private Sub botaoCancelar_Click(sender As System.Object, e As System.EventArgs) Handles botaoCancelar.Click
        ' Cancelling only hides the edit panel. The typed values are not saved and stay in the
        ' text boxes until the next new or edit action overwrites them.
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()

    End Sub
    Private Sub Tabela_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub
    ''' <summary>
    ''' Any change of selection reloads the grid for the chosen name, including the change made by
    ''' LISTAR_PROVINCIAS.
    ''' </summary>
    Private Sub comboNomeTabela_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboNomeTabela.SelectedIndexChanged
        LISTAR_TUDO(comboNomeTabela.Text)
    End Sub
End Class
