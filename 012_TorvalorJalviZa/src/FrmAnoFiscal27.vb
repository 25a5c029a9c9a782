' Keeps the list of fiscal years in the grid Tabela and offers a panel to add or edit one. On load
' the grid is filled from AnoEconomico27.LISTAR_anos_economicos and default years are coloured
' blue. The New, Edit and double-click handlers open the edit panel, and Gravar inserts or updates
' a year and then reloads the grid. Two footer labels carry state between calls.
' rodapeStringDeConexao holds the connection string passed to every data call. rodapeCodigoTipo
' holds either "Novo" or the code of the year being edited, and GRAVAR uses it to choose between
' insert and update.
Imports Torvalor.JalviZa.Numeros

Public Class FrmAnoFiscal27

    ''' <summary>
    ''' Colours each row by its default flag in column 3: blue for default and black otherwise,
    ''' applied to all six cells. It has to run after the rows are added, because it reads back the
    ''' values that LISTAR_TODOS_REGISTO wrote.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()

        Dim colordeFonteRegistoCor As DataGridViewCellStyle = New DataGridViewCellStyle()

        Dim QuantasLinhas As Integer = Tabela.Rows.Count
        Dim linhaAcores As Integer
        For linhaAcores = 0 To QuantasLinhas - 1 Step 1
            Dim registoEPadrao As Boolean
            Dim FonteCor As Drawing.Color = Color.Black
            ' The cell's Object value is converted implicitly. Column 3 holds the Boolean
            ' Eh_Padrao that LISTAR_TODOS_REGISTO added.
            registoEPadrao = Tabela.Rows(linhaAcores).Cells(3).Value
            If registoEPadrao = True Then
                FonteCor = Color.Blue
            Else
                FonteCor = Color.Black
            End If
            Tabela.Rows(linhaAcores).Cells(0).Style.ForeColor = FonteCor
            Tabela.Rows(linhaAcores).Cells(1).Style.ForeColor = FonteCor
            Tabela.Rows(linhaAcores).Cells(2).Style.ForeColor = FonteCor
            Tabela.Rows(linhaAcores).Cells(3).Style.ForeColor = FonteCor
            Tabela.Rows(linhaAcores).Cells(4).Style.ForeColor = FonteCor
            Tabela.Rows(linhaAcores).Cells(5).Style.ForeColor = FonteCor
        Next

    End Sub

    Private Sub LISTAR_TODOS_REGISTO()
        Dim Registos As New List(Of AnoEconomico27)

        Registos = AnoEconomico27.LISTAR_anos_economicos(rodapeStringDeConexao.Text)
        ' Clearing before the loop stops the grid from piling up duplicate rows when it is
        ' reloaded after each save.
        Tabela.Rows.Clear()

        Dim contador As Integer = 0
        For Each Registo As AnoEconomico27 In Registos
            contador += 1
            ' Row numbers come from the counter starting at 1, not from the database, so they are
            ' renumbered on every reload. The helper from the imported module formats the counter
            ' with a length argument of 2.
            Dim Numero As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 2)
            Dim Codigo As Integer = Registo.AnoEc
            Dim designacao As String = Registo.Designacao
            Dim ehPadrao As Boolean = Registo.Eh_Padrao
            Dim Estado As String = Registo.EstadoPT
            Dim Total As String = 1

            ' The argument order fixes the column layout that the rest of the form reads: 0
            ' number, 1 year code, 2 designation, 3 default flag, 4 total, 5 state.
            Tabela.Rows.Add(Numero, Codigo, designacao, ehPadrao, Total, Estado)
        Next

        ' With no row selected after a reload, Edit asks the user to pick a row until one is
        ' clicked.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()

    End Sub

    ''' <summary>
    ''' Fills only the first three columns, so the default-flag cell and the cells after it stay
    ''' empty. It does not call the colouring routine.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(Designacao50 As String)
        Dim Registos As New List(Of TipoDeUtilizador)

        Registos = TipoDeUtilizador.LISTAR_POR_NOME(rodapeStringDeConexao.Text, Designacao50)
        Tabela.Rows.Clear()

        Dim contador As Integer = 0
        For Each Registo As TipoDeUtilizador In Registos
            contador += 1
            Dim Numero As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 2)
            Dim Codigo As String = Registo.CodigoCategoria
            Dim designacao As String = Registo.NomeCategoria
            Dim ehPadrao As String = Registo.NomeCategoria

            Tabela.Rows.Add(Numero, Codigo, designacao)
        Next

        Tabela.ClearSelection()

    End Sub

    Private Sub BUSCAR_E_ESCREVER(Codigo50 As String)

        Dim Registo As New AnoEconomico27

        ' CInt throws on text that is not numeric, so the code passed in has to be the grid's
        ' integer year code.
        Registo = AnoEconomico27.BUSCAR_UM_ANO(rodapeStringDeConexao.Text, CInt(Codigo50))

        textoDesignacao.Text = Registo.Designacao
        rodapeCodigoTipo.Text = Registo.AnoEc

    End Sub

    ''' <summary>
    ''' True shows the edit panel and hides the top area, and False does the reverse, so only one of
    ''' the two is visible after each call.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not (Codigo50)
    End Sub
    Private Sub GRAVAR()

        Dim IsValidForm As Boolean = True
        If IsValidForm = True Then
            Dim designacao As String = textoDesignacao.Text
            ' UCase lets this check match the "Novo" written by PREPARAR_PARA_NOVO_REGISTO. Any
            ' other value is taken as the code of an existing year.
            If UCase(rodapeCodigoTipo.Text) = "NOVO" Then
                ' The designation must parse as an integer. Otherwise nothing is saved.
                Dim anoNovo As Integer
                If Not Integer.TryParse(designacao, anoNovo) Then
                    MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim duplo As String = AnoEconomico27.ADICIONAR23(rodapeStringDeConexao.Text, anoNovo)
                ' A returned string longer than one character counts as success. An empty or
                ' one-character result is treated as failure, and the panel stays open for
                ' correction.
                If duplo.Length > 1 Then
                    MessageBox.Show("Registo Gravado com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If
            Else
                ' On the update path the footer code is converted to the year key, and the
                ' designation text is sent unchanged.
                Dim prova As Boolean = AnoEconomico27.ACTUALIZAR(rodapeStringDeConexao.Text, CInt(rodapeCodigoTipo.Text), designacao)
                If prova Then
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
    Private Sub EDITAR_ESTE_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim codigo As String = Tabela.SelectedRows(0).Cells(1).Value
            ' A row whose code equals "SA" is refused. Any other code loads that year into the
            ' edit panel.
            If codigo <> "SA" Then
                BUSCAR_E_ESCREVER(codigo)
                ' BUSCAR_E_ESCREVER has already set this label from the record, and it is written
                ' again here from the grid. Because it no longer reads "Novo", GRAVAR will take
                ' the update branch with this code.
                rodapeCodigoTipo.Text = codigo
                MOSTRAR_ESCONDER(True)
            Else
                Dim tex As String = "Esta categoria é padrão, não pode ser alterada!"
                MessageBox.Show(tex, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub EXCLUIR_REGISTO()
        MessageBox.Show("Esta operação não está permitida!")
    End Sub
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
        ' The designation defaults to the current calendar year from the system clock. GRAVAR
        ' later parses that text back into an integer.
        Dim anoCorrente As Integer = Now.Year
        textoDesignacao.Text = anoCorrente
        legendaDesignacaoObrigacao.Visible = False
        rodapeCodigoTipo.Text = "Novo"

    End Sub
    Private Sub VALIDAR_FORMULARIO()
        Dim designacao As String = textoDesignacao.Text
        Dim passaNomevalido = Validar.Nome_com_mais_de_1_caracteres(designacao)
        If passaNomevalido = True Then
            Dim conexao As String = rodapeStringDeConexao.Text
            Dim antigoCodigo As String = rodapeCodigoTipo.Text
            Dim existe As String = TipoDeUtilizador.EXISTE_UMA_CATEGORIA_ALEM_DESTA(conexao, antigoCodigo, designacao)
            ' CBool converts the returned string and throws on text that is neither a Boolean nor
            ' a number. A false result clears the warning and enables Gravar; a true result shows
            ' the warning and disables saving.
            If Not CBool(existe) Then
                legendaDesignacaoObrigacao.Text = ""
                textoDesignacao.ForeColor = Drawing.Color.Black
                legendaDesignacaoObrigacao.Visible = False
                botaoGravar.Enabled = True
            Else
                legendaDesignacaoObrigacao.Text = "Esta categoria já existe"
                textoDesignacao.ForeColor = Drawing.Color.Red
                legendaDesignacaoObrigacao.Visible = True
                botaoGravar.Enabled = False
            End If
        Else
            legendaDesignacaoObrigacao.Text = "O nome informado não é válido"
            textoDesignacao.ForeColor = Drawing.Color.Red
            legendaDesignacaoObrigacao.Visible = True
            botaoGravar.Enabled = False
        End If

    End Sub

    Private Sub PREPARAR_AMBIENTE()
        ' Gives the two spacer panels the same background as the search bar.
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub

    ''' <summary>
    ''' The background colours are set before the first listing, so the form opens with the grid
    ''' already filled.
    ''' </summary>
    Private Sub FrmAnoFiscal_Load(sender As Object, e As EventArgs) Handles Me.Load
        PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' Cancel only hides the panel. The text box and footer code keep their values until New or
        ' Edit overwrites them.
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Double-clicking any cell edits the selected row, just like the Edit button.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged

    End Sub
End Class
