''' <summary>
''' Form that lists product super categories in the grid Tabela and lets the user filter them by
''' name, add, edit and delete them. Both loaders fill five columns (running number, code,
''' designation, expiry as "Sim"/"Não", state) and then call PINTAR_TABELA_INSERCAO to colour each
''' row. Adding and editing open F02SuperCategoriaProdutoN3 modally, passing the connection string
''' and test flag through its footer labels, and reload the full list when it closes. Rows with code
''' "0" or designation "GERAL" are refused for editing and deletion.
''' </summary>
Public Class Fz02MenuSuperCategoriasN3

    '============================================================================================================
    '=========================   FUNCOES PARA VISUALIZACAO VISUAL   =============================================
    '============================================================================================================

    'Esta funcao serve pintar DataGridView
    Private Sub PINTAR_TABELA_INSERCAO()

        Dim estiloTabela As New DataGridViewCellStyle()

        Dim quantasLinhas As Integer = Tabela.Rows().Count()
        ' With an empty grid this is -1, so the loop body never runs.
        Dim ultima As Integer = quantasLinhas - 1

        For linha As Integer = 0 To ultima Step 1
            Dim coluna As Integer = 4
            Dim cor As System.Drawing.Color
            cor = System.Drawing.Color.Black
            Dim estadoTemporario As String
            ' Column 4 holds the state text; both loaders here write "Normal", so a row turns red
            ' only when that cell holds exactly "Excluído".
            estadoTemporario = Me.Tabela.Rows(linha).Cells(coluna).Value

            If (estadoTemporario <> "Excluído") Then
                ' Each row not marked "Excluído" runs its own product count using the category
                ' code in cell 1. Rows in use turn green and unused rows stay black.
                Dim objectoProdutoCategoria As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                Dim codigoCategoria As String = Me.Tabela.Rows(linha).Cells(1).Value
                Dim quantidadeProdutos As Integer = objectoProdutoCategoria.QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(codigoCategoria)
                If (quantidadeProdutos > 0) Then
                    cor = System.Drawing.Color.Green
                Else
                    cor = System.Drawing.Color.Black
                End If
            Else
                cor = System.Drawing.Color.Red
            End If

            ' All five cells get the same colour so the whole row reads as one state.
            Me.Tabela.Rows(linha).Cells(0).Style.ForeColor = cor
            Me.Tabela.Rows(linha).Cells(1).Style.ForeColor = cor
            Me.Tabela.Rows(linha).Cells(2).Style.ForeColor = cor
            Me.Tabela.Rows(linha).Cells(3).Style.ForeColor = cor
            Me.Tabela.Rows(linha).Cells(4).Style.ForeColor = cor

        Next

    End Sub
    '============================================================================================================

    Private Sub CARREGAR_TABELA_GERAL()


        ' Reloads every category from the database, replacing whatever the grid held, including
        ' any name filter result.
        Dim categoria As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        Dim Lista As New List(Of ProdutoSuperCategoria22)
        Lista = categoria.Listar_Todas_Categorias()
        ' The grid is cleared first so that reloading after an add, edit or delete does not append
        ' duplicates.
        Me.Tabela.Rows.Clear()


        'Inicializando a variavel
        Dim actual As Integer = 0

        'Carrregar o datagridview
        Dim progresso As Double = 0.0

        For Each elemento As ProdutoSuperCategoria22 In Lista
            actual = actual + 1


            ' Rows are numbered from 1 in the order the list returns them, formatted with a length
            ' argument of 2.
            Dim actualString As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(actual, 2)
            Dim Codigo_da_super_Categoria As String = elemento.Codigo_da_super_Categoria
            Dim designacaoString As String = elemento.Designacao

            ' Defaults used unless Expira is True; the state is always written as "Normal" here.
            Dim expiraString As String = "Não"
            Dim estado As String = "Normal"

            If (elemento.Expira = True) Then
                expiraString = "Sim"
            End If

            ' The column order matters: PINTAR_TABELA_INSERCAO, EDITAR and EXCLUIR read the code
            ' from cell 1, the designation from cell 2 and the state from cell 4.
            Me.Tabela.Rows.Add(actualString, Codigo_da_super_Categoria, designacaoString, expiraString, estado)
        Next

        ' No row stays selected after a reload, but the edit and delete controls keep whatever
        ' enabled state the last cell click gave them.
        Me.Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub


    ''' <summary>
    ''' Same as CARREGAR_TABELA_GERAL, except that the list comes from an approximate name match on
    ''' the text in textoFiltro.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME()


        Dim categoria As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        Dim Lista As New List(Of ProdutoSuperCategoria22)
        Lista = categoria.Listar_Todas_Categorias_Por_Nome_Aproximado(textoFiltro.Text)
        Me.Tabela.Rows.Clear()


        'Inicializando a variavel
        Dim actual As Integer = 0

        'Carrregar o datagridview
        Dim progresso As Double = 0.0

        For Each elemento As ProdutoSuperCategoria22 In Lista
            actual = actual + 1


            Dim actualString As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(actual, 2)
            Dim Codigo_da_super_Categoria As String = elemento.Codigo_da_super_Categoria
            Dim designacaoString As String = elemento.Designacao

            Dim expiraString As String = "Não"
            Dim estado As String = "Normal"

            If (elemento.Expira = True) Then
                expiraString = "Sim"
            End If

            Me.Tabela.Rows.Add(actualString, Codigo_da_super_Categoria, designacaoString, expiraString, estado)
        Next

        Me.Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub EDITAR()
        ' Acts only when exactly one row is selected; with none or several it shows the selection
        ' message instead.
        If (Me.Tabela.SelectedRows.Count() = 1) Then

            Dim codigoCategoria As String = Me.Tabela.SelectedRows(0).Cells(1).Value
            ' UCase makes the check case-insensitive, so "Geral" is protected too. Because And
            ' does not short-circuit, both cells are read even when the code is "0".
            If (codigoCategoria <> "0") And (UCase(Me.Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL") Then
                Dim janela As New F02SuperCategoriaProdutoN3()
                ' The dialog receives the existing code; ADICIONAR_NOVO passes "Novo" in this
                ' label instead.
                janela.rodapeCodigoSuperCategoria.Text = codigoCategoria
                janela.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
                janela.rodapeEstamosEmTeste.Text = Me.rodapeEstamosEmTeste.Text
                janela.ShowDialog()
                ' The grid is reloaded however the dialog was closed, so the painted colours are
                ' recomputed as well.
                CARREGAR_TABELA_GERAL()
            Else
                Dim messagem As String = "Esta é uma categoria padrã, não pode ser editada"
                MessageBox.Show(messagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim messagem As String = "Por favor seleccione um registo para Editar!"
            MessageBox.Show(messagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub EXCLUIR()

        If (Me.Tabela.SelectedRows.Count() = 1) Then

            Dim codigoCategoria As String = Me.Tabela.SelectedRows(0).Cells(1).Value
            If (codigoCategoria <> "0") And (UCase(Me.Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL") Then
                ' Nothing is deleted unless the user answers Yes; a No leaves the grid untouched.
                If (MessageBox.Show("Tem certeza de que deseja excluir esta categoria?", "Confirmação de eliminação", MessageBoxButtons.YesNo) = DialogResult.Yes) Then
                    Dim categoria As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
                    ' Deletion goes through ProdutoSuperCategoria22 with the ID from cell 1.
                    Dim i As Boolean = categoria.EXCLUIR(codigoCategoria)
                    ' Only a successful delete reloads the grid; on failure the row stays shown as
                    ' before.
                    If (i = True) Then
                        Dim messagem As String = "A categoria foi excluída com sucesso!"
                        MessageBox.Show(messagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CARREGAR_TABELA_GERAL()
                    Else
                        Dim messagem As String = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(messagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                Dim messagem As String = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(messagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim messagem As String = "Por favor seleccione um registo!" & vbCrLf & "Tente novamente."
            MessageBox.Show(messagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub ADICIONAR_NOVO()

        Dim NOVO_JANELA As New F02SuperCategoriaProdutoN3()
        ' "Novo" in place of a code puts the dialog into creation of a new super category.
        NOVO_JANELA.rodapeCodigoSuperCategoria.Text = "Novo"
        NOVO_JANELA.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
        NOVO_JANELA.rodapeEstamosEmTeste.Text = Me.rodapeEstamosEmTeste.Text
        NOVO_JANELA.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub

    ''' <summary>
    ''' Keeps the edit and delete buttons and menu items enabled only while exactly one row is
    ''' selected.
    ''' </summary>
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick

        If (Me.Tabela.SelectedRows.Count() = 1) Then
            'Habilitar
            botaoEditar.Enabled = True
            botaoExcluir.Enabled = True

            itemEditar.Enabled = True
            itemExcluir.Enabled = True

        Else
            'Desabilitar
            botaoEditar.Enabled = False
            botaoExcluir.Enabled = False

            itemEditar.Enabled = False
            itemExcluir.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The grid is filled once when the form loads, before any filter is typed.
    ''' </summary>
    Private Sub Fz02MenumICROCategoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click

        Call ADICIONAR_NOVO()

    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR()

    End Sub


    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub RecarregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarToolStripMenuItem.Click
        Call CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub itemEditar_Click(sender As Object, e As EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub

    Private Sub itemExcluir_Click(sender As Object, e As EventArgs) Handles itemExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub botaoAddNovo_Click(sender As Object, e As EventArgs) Handles botaoAddNovo.Click
        Call ADICIONAR_NOVO()
    End Sub

    ''' <summary>
    ''' A double click behaves like the edit button, including the single-row and protected-category
    ''' checks.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick

        EDITAR()
    End Sub

    ''' <summary>
    ''' Every keystroke runs a new query and repaint, so an empty filter reloads through the name
    ''' search rather than CARREGAR_TABELA_GERAL.
    ''' </summary>
    Private Sub textoFiltro_TextChanged(sender As Object, e As EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub

End Class
