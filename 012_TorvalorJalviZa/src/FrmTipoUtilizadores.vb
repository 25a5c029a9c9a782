''' <summary>
''' Windows Forms screen for managing user categories: a grid lists each category with how many
''' users it has, and a side panel edits the name of one category. All data goes through static
''' TipoDeUtilizador methods, using the connection string held in the rodapeStringDeConexao footer
''' label. The grid columns are running number, code, name and user count, and edit and delete read
''' the code and count back from the selected row. rodapeCodigoTipo holds the code being edited, or
''' "Novo" for a new entry, and both saving and validation read it. Each keystroke in the name box
''' revalidates it, and the save button is enabled only while the name is valid and no other
''' category uses it.
''' </summary>
Public Class FrmTipoUtilizadores
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim CorAuxiliar As New DataGridViewCellStyle
        ' Colours the first five cells of each row blue when the value in column 4 is true and red
        ' otherwise.
        For i = 0 To Tabela.Rows.Count - 1
            Dim Cor As Color
            Cor = Color.Black
            If Tabela.Rows(i).Cells(4).Value Then
                'Interno = Azul
                Cor = Color.Blue
            Else
                'Pais =vermelho
                Cor = Color.Red
            End If
            'Agora estabelecer a cor atribuida
            Tabela.Rows(i).Cells(0).Style.ForeColor = Cor
            Tabela.Rows(i).Cells(1).Style.ForeColor = Cor
            Tabela.Rows(i).Cells(2).Style.ForeColor = Cor
            Tabela.Rows(i).Cells(3).Style.ForeColor = Cor
            Tabela.Rows(i).Cells(4).Style.ForeColor = Cor

        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the full category list. Rows are numbered from 1, with a requested
    ''' length of 2, and each row's user count comes from its own database call.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()
        Dim Lista As New List(Of TipoDeUtilizador)
        Lista = TipoDeUtilizador.LISTAR(rodapeStringDeConexao.Text)
        Tabela.Rows.Clear()
        Dim i As Integer = 0
        For Each Categoria In Lista
            i = i + 1
            Dim Numero As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 2)
            Dim ID As String = Categoria.CodigoCategoria
            Dim Descricao As String = Categoria.NomeCategoria
            Dim QuantosUtilizadoresTem As String = TipoDeUtilizador.QUANTOS_UTILIZADORES_TEM(rodapeStringDeConexao.Text, ID)
            ' Column order matters: EDITAR_ESTE_REGISTO and EXCLUIR_REGISTO read the code from
            ' column 1 and the count from column 3.
            Tabela.Rows.Add({Numero, ID, Descricao, QuantosUtilizadoresTem})
        Next
        Tabela.ClearSelection()
    End Sub
    ''' <summary>
    ''' Same grid rebuild as LISTAR_TODOS_REGISTO, but filtered by the text typed in the search box.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(ByVal Designacao50 As String)
        Dim Lista As New List(Of TipoDeUtilizador)
        Lista = TipoDeUtilizador.LISTAR_POR_NOME(rodapeStringDeConexao.Text, Designacao50)
        Tabela.Rows.Clear()
        Dim i As Integer = 0
        For Each Categoria In Lista
            i = i + 1
            Dim Numero As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 2)
            Dim ID As String = Categoria.CodigoCategoria
            Dim Descricao As String = Categoria.NomeCategoria
            Dim QuantosUtilizadoresTem As String = TipoDeUtilizador.QUANTOS_UTILIZADORES_TEM(rodapeStringDeConexao.Text, ID)
            Tabela.Rows.Add({Numero, ID, Descricao, QuantosUtilizadoresTem})
        Next
        Tabela.ClearSelection()
    End Sub
    ''' <summary>
    ''' Loads one category by code and copies its name and code into the edit panel.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        Dim Categoria As New TipoDeUtilizador
        Categoria = TipoDeUtilizador.BUSCAR_UMA_CATEGORIA_POR_CODIGO(rodapeStringDeConexao.Text, Codigo50)
        ' Setting the name raises TextChanged, so VALIDAR_FORMULARIO runs here against whatever
        ' code rodapeCodigoTipo holds at that moment.
        textoDesignacao.Text = Categoria.NomeCategoria
        rodapeCodigoTipo.Text = Categoria.CodigoCategoria
    End Sub
    ''' <summary>
    ''' True shows the edit panel and hides the top panel, and False does the reverse, so only one
    ''' of the two is visible at a time.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub
    Private Sub GRAVAR()
        Dim VALIDO As Boolean = True
        If VALIDO = True Then
            Dim Descricao50 As String = textoDesignacao.Text
            ' The comparison ignores case, so it matches the "Novo" marker set by
            ' PREPARAR_PARA_NOVO_REGISTO.
            If UCase(rodapeCodigoTipo.Text) = "NOVO" Then

            Else
                Dim EditadoComSucesso As Boolean
                ' Updates the category named in rodapeCodigoTipo with the new name and the literal
                ' "Vazio" as the last argument.
                EditadoComSucesso = TipoDeUtilizador.ACTUALIZA(rodapeStringDeConexao.Text, rodapeCodigoTipo.Text, Descricao50, "Vazio")
                If EditadoComSucesso = True Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' On success the editor closes and the full list reloads. On failure the
                    ' editor stays open so the user can try again.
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
        ' Works only when exactly one row is selected.
        If Tabela.SelectedRows.Count = 1 Then
            Dim CorrenteCodigo As String = Tabela.SelectedRows(0).Cells(1).Value

            ' The category with code "SA" is protected from editing.
            If Not CorrenteCodigo = "SA" Then
                ' The code is set before BUSCAR_E_ESCREVER writes the name, because that write
                ' triggers validation. Validation then excludes this same category, so its
                ' unchanged name is not flagged as a duplicate.
                rodapeCodigoTipo.Text = CorrenteCodigo
                BUSCAR_E_ESCREVER(CorrenteCodigo)
                MOSTRAR_ESCONDER(True)
            Else
                Dim msg As String = "Esta categoria é padrão, não pode ser alterada!"
                MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub EXCLUIR_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim ID As String = Tabela.SelectedRows(0).Cells(1).Value
            ' The count comes from the grid cell as text and is compared to zero by implicit
            ' conversion. For example, "0" allows the delete and "2" blocks it.
            Dim QuantosUtilizadoresTem As String = Tabela.SelectedRows(0).Cells(3).Value
            If QuantosUtilizadoresTem <= 0 Then
                Dim excluido As Boolean = TipoDeUtilizador.EXCLUIR(rodapeStringDeConexao.Text, ID)
                If excluido = True Then
                    MessageBox.Show("O registo foi excluído com sucesso!", "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The list is reloaded after every outcome, including a refusal, so the counts
                    ' shown are refreshed.
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LISTAR_TODOS_REGISTO()
                End If
            Else
                ' The refusal message shows the user count read from the grid.
                Dim msg As String = "Esta categoria não pode ser excluída!" + vbNewLine + _
                                    "Porque existem (" + QuantosUtilizadoresTem + ") utilizadores ligados à ela."
                MessageBox.Show(msg, "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LISTAR_TODOS_REGISTO()
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
        ' If the box had text, clearing it raises TextChanged and runs validation while
        ' rodapeCodigoTipo still holds the previous code. The next line hides whatever legend that
        ' left visible, and the code becomes "Novo" only afterwards.
        textoDesignacao.Text = ""
        legendaDesignacaoObrigacao.Visible = False
        rodapeCodigoTipo.Text = "Novo"
    End Sub
    Private Sub VALIDAR_FORMULARIO()
        Dim novoValor As String = textoDesignacao.Text
        ' A name passes only if Validar accepts it and no other category already uses it. Either
        ' failure turns the text red, shows the legend and disables saving.
        If Validar.Nome_com_mais_de_1_caracteres(novoValor) = True Then
            Dim stringDeConexao As String = rodapeStringDeConexao.Text
            Dim codigoDestaCategoria As String = rodapeCodigoTipo.Text
            'Verificar se esta designação já existe
            Dim existeUmaCategoriaAlemDestaComEstaMesmaDesignacao As String = TipoDeUtilizador.EXISTE_UMA_CATEGORIA_ALEM_DESTA(stringDeConexao, codigoDestaCategoria, novoValor)
            If existeUmaCategoriaAlemDestaComEstaMesmaDesignacao = False Then
                'Sem outra categoria com este nome.
                legendaDesignacaoObrigacao.Text = ""
                textoDesignacao.ForeColor = Color.Black
                legendaDesignacaoObrigacao.Visible = False
                botaoGravar.Enabled = True
            Else
                'Já existe uma outra categoria com este nome
                legendaDesignacaoObrigacao.Text = "Esta categoria já existe"
                textoDesignacao.ForeColor = Color.Red
                legendaDesignacaoObrigacao.Visible = True
                botaoGravar.Enabled = False
            End If

        Else
            legendaDesignacaoObrigacao.Text = "O nome informado não é válido"
            textoDesignacao.ForeColor = Color.Red
            legendaDesignacaoObrigacao.Visible = True
            botaoGravar.Enabled = False
        End If
    End Sub
    Private Sub PREPARAR_AMBIENTE()
        ' Gives both adjustment panels the search panel's background colour.
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub
    ''' <summary>
    ''' Prepares the panel colours first, then fills the grid.
    ''' </summary>
    Private Sub FrmTipoUtilizadores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()
    End Sub
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub
    ''' <summary>
    ''' Button1 triggers deletion of the selected row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub
    Private Sub botaoEditarPrivilegio_Click(sender As Object, e As EventArgs) Handles botaoEditarPrivilegio.Click

    End Sub
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' Closes the editor without reloading, so the grid keeps its current rows with nothing
        ' selected.
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub
    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged
        VALIDAR_FORMULARIO()
    End Sub
    ''' <summary>
    ''' Searches on every keystroke. Each search costs one list query plus one count query per
    ''' matching row.
    ''' </summary>
    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub
    Private Sub botaoPesquisa_Click(sender As Object, e As EventArgs) Handles botaoPesquisa.Click
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub
    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub
    Private Sub EditarPrivilégioDoSuperAdminToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarPrivilégioDoSuperAdminToolStripMenuItem.Click

    End Sub
    Private Sub textoDesignacao_Leave(sender As Object, e As EventArgs) Handles textoDesignacao.Leave
        ' Shows the legend when the box is left empty. Its text is whatever validation last set.
        If textoDesignacao.Text = "" Then
            legendaDesignacaoObrigacao.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Hides the legend while the user is typing in the name box.
    ''' </summary>
    Private Sub textoDesignacao_Enter(sender As Object, e As EventArgs) Handles textoDesignacao.Enter
        legendaDesignacaoObrigacao.Visible = False
    End Sub
    ''' <summary>
    ''' Double-clicking a cell opens the same editor as the edit button, with the same one-row
    ''' selection check.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub
End Class
