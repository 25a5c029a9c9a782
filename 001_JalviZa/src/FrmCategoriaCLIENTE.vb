' Windows Forms screen for listing, searching, adding, renaming and deleting client categories.
' The grid Tabela is rebuilt from ClienteCategoria queries, and each row holds a row number, the
' category code, the name and how many clients use it. ADD or editar opens the edit panel Panel8.
' The label rodapeCodigo holds "Novo" or the selected code, and that label goes to both the
' duplicate-name check and the save call. Two state methods switch buttons and menu options
' between browsing and editing, and every grid reload ends in the browsing state.
Imports Eldatix
Public Class FrmCategoriaCLIENTE

    ''' <summary>
    ''' Colours the code, name and count cells of each row by the count in column 3. For example, a
    ''' count of 2 gives green and 0 gives black.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim estilo As New DataGridViewCellStyle
        Dim total As Integer = Tabela.Rows.Count
        Dim ii As Integer
        For ii = 0 To total - 1 Step +1
            Dim num As Integer
            Dim cor As Color = Color.Black
            num = CInt(Tabela.Rows(ii).Cells(3).Value)
            If num > 0 Then
                cor = Color.Green
            End If
            Tabela.Rows(ii).Cells(1).Style.ForeColor = cor
            Tabela.Rows(ii).Cells(2).Style.ForeColor = cor
            Tabela.Rows(ii).Cells(3).Style.ForeColor = cor
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from all categories, running one extra count query per category. The
    ''' column order (0 row number from 1, 1 code, 2 name, 3 count) is read by index in editar,
    ''' EXCLUIR and the painter.
    ''' </summary>
    Private Sub CARREGAR_TABELA()
        Tabela.Rows.Clear()
        Dim Lista As New List(Of ClienteCategoria)
        Lista = ClienteCategoria.LISTAR_CATEGORIAS_DE_CLIENTES(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim linha As Integer = 0
        For Each item As ClienteCategoria In Lista
            linha = linha + 1
            Dim Codigo3, Designacao4 As String
            Dim Quantos As Integer
            Codigo3 = item.Codigo_Categoria
            Designacao4 = item.Designacao
            Quantos = ClienteCategoria.QUANTOS_CLIENTES_TEM_ESTA_CATEGORIA(Navegacao.BUSCAR_STRING_DE_CONEXAO, Codigo3)
            Tabela.Rows.Add(linha, Codigo3, Designacao4, Quantos)
        Next
        ' Clearing the selection and then switching to browsing leaves edit and delete disabled
        ' until a row is clicked.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
        ATENCAO_TERMINEI_A_EDICAO()
    End Sub

    ''' <summary>
    ''' Same build as CARREGAR_TABELA but filtered by Nome50 in the query, so any column change must
    ''' be made in both methods.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME(ByVal Nome50 As String)
        Tabela.Rows.Clear()
        Dim Lista As New List(Of ClienteCategoria)
        Lista = ClienteCategoria.LISTAR_CATEGORIAS_DE_CLIENTES_POR_NOME(Navegacao.BUSCAR_STRING_DE_CONEXAO, Nome50)
        Dim linha As Integer = 0
        For Each item As ClienteCategoria In Lista
            linha = linha + 1
            Dim Codigo3, Designacao4 As String
            Dim Quantos As Integer
            Codigo3 = item.Codigo_Categoria
            Designacao4 = item.Designacao
            Quantos = ClienteCategoria.QUANTOS_CLIENTES_TEM_ESTA_CATEGORIA(Navegacao.BUSCAR_STRING_DE_CONEXAO, Codigo3)
            Tabela.Rows.Add(linha, Codigo3, Designacao4, Quantos)
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
        ATENCAO_TERMINEI_A_EDICAO()
    End Sub

    ''' <summary>
    ''' Enables edit and delete only when exactly one row is selected. Save is disabled in both
    ''' branches and adding is always re-enabled.
    ''' </summary>
    Private Sub mostrar_esconder()
        If Tabela.SelectedRows.Count = 1 Then
            botaoSalavar.Enabled = False
            botaoEditar.Enabled = True
            botaoExcluir.Enabled = True
            opcaoEditar.Enabled = True
            opcaoExcluir.Enabled = True
        Else
            botaoSalavar.Enabled = False
            botaoEditar.Enabled = False
            botaoExcluir.Enabled = False
            opcaoEditar.Enabled = False
            opcaoExcluir.Enabled = False
        End If
        opcaoAdd.Enabled = True
    End Sub

    ''' <summary>
    ''' The text "Novo" in rodapeCodigo marks a new record and is passed as the code to both GRVAR
    ''' and the duplicate check.
    ''' </summary>
    Private Sub ADD()
        TEXTOnOME.Text = ""
        rodapeCodigo.Text = "Novo"
        botaoEditar.Enabled = False
        botaoExcluir.Enabled = False
        botaoSalavar.Enabled = True
        Panel8.Visible = True
        botaoAdicionar.Enabled = False
        opcaoAdd.Enabled = False
        ' The final state of the save button is decided here by the duplicate-name check on the
        ' cleared name.
        VALIDAR_NOME()
    End Sub

    Private Sub editar()
        If Tabela.SelectedRows.Count = 1 Then
            ' Setting the name fires TextChanged, which validates against the previous
            ' rodapeCodigo because the code is only set on the next line.
            TEXTOnOME.Text = CStr(Tabela.SelectedRows(0).Cells(2).Value)
            rodapeCodigo.Text = CStr(Tabela.SelectedRows(0).Cells(1).Value)
            botaoEditar.Enabled = False
            botaoExcluir.Enabled = False
            botaoSalavar.Enabled = True
            ' ATENCAO_ESTOU_EDITANTO re-enables save right after, and VALIDAR_NOME then gives the
            ' final state.
            botaoSalavar.Enabled = False
            Panel8.Visible = True
            ATENCAO_ESTOU_EDITANTO()
        Else
            Dim informacao As String
            informacao = "Por favor, seleccione um registo!"
            MessageBox.Show(informacao, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Rerun after rodapeCodigo holds the edited record's code, so the check matches the row
        ' actually being edited.
        VALIDAR_NOME()
    End Sub

    Private Sub EXCLUIR()
        ' Deletion is refused while the category has clients. A count of 0 leads to the
        ' confirmation prompt, while a count of 3 shows the "cannot be deleted" message.
        If Tabela.SelectedRows.Count = 1 Then
            Dim numClientes As Integer = CInt(Tabela.SelectedRows(0).Cells(3).Value)
            If numClientes < 1 Then
                Dim informacao As String
                informacao = "Tem certeza de que deseja excluir este registo?"
                If MessageBox.Show(informacao, "Confirmação de Exclusão!", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim Chave As String = CStr(Tabela.SelectedRows(0).Cells(1).Value)
                    Dim MinhaCategoria As New ClienteCategoria
                    ' Deletes by the code in column 1. On success the reload returns the form to
                    ' browsing, and on failure the grid is left unchanged.
                    Dim resultado As Boolean = ClienteCategoria.EXCLUIR11(Navegacao.BUSCAR_STRING_DE_CONEXAO, Chave)
                    If resultado = True Then
                        Dim mensagem As String = "Registo excluído com sucesso!"
                        MessageBox.Show(mensagem, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CARREGAR_TABELA()
                    Else
                        Dim mensagem As String = "Não foi possível excluir o registo!"
                        MessageBox.Show(mensagem, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            Else
                Dim tm, tml, info As String
                tm = "ESTA CATEGORIA NÃO PODE SER EXCLUÍDA!"
                tml = "PORQUE EXISTEM CLIENTES NELA."
                info = tm & vbNewLine & tml
                MessageBox.Show(info, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim informacao As String
            informacao = "Por favor, seleccione um registo!"
            MessageBox.Show(informacao, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Editing state. The search box is disabled because its TextChanged reloads the grid, which
    ''' would end the edit.
    ''' </summary>
    Private Sub ATENCAO_ESTOU_EDITANTO()
        Panel8.Visible = True
        botaoSalavar.Enabled = True
        botaoAdicionar.Enabled = False
        opcaoAdd.Enabled = False
        botaoEditar.Enabled = False
        opcaoEditar.Enabled = False
        botaoExcluir.Enabled = False
        opcaoExcluir.Enabled = False
        TEXTOpESQUISA2.Enabled = False
    End Sub

    ''' <summary>
    ''' Browsing state, reached at the end of every grid reload.
    ''' </summary>
    Private Sub ATENCAO_TERMINEI_A_EDICAO()
        Panel8.Visible = False
        botaoSalavar.Enabled = False
        botaoAdicionar.Enabled = True
        opcaoAdd.Enabled = True
        botaoEditar.Enabled = False
        opcaoEditar.Enabled = False
        botaoExcluir.Enabled = False
        opcaoExcluir.Enabled = False
        TEXTOpESQUISA2.Enabled = True
    End Sub

    Private Sub GRAVAR_DADOS()
        Dim Categoria2 As New ClienteCategoria
        Dim Codigo, Designacao, Comentario As String
        Codigo = rodapeCodigo.Text
        Designacao = TEXTOnOME.Text
        ' Blank or whitespace-only names stop here before any database call.
        If String.IsNullOrWhiteSpace(Designacao) Then
            MessageBox.Show("Por favor, informe o nome da categoria!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Comentario = "Sem comentário"
        Dim Resultado2 As String = ClienteCategoria.GRVAR(Navegacao.BUSCAR_STRING_DE_CONEXAO, Codigo, Designacao, Comentario)
        ' GRVAR returns a string. Any result longer than one character counts as success and is
        ' stored as the current code in Navegacao, while a result of length 0 or 1 is a failure.
        ' On failure the panel stays open for another try.
        If Resultado2.Length > 1 Then
            Dim informacao As String
            informacao = "Categoria registada com sucesso!"
            MessageBox.Show(informacao, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Navegacao.String_do_momento = TEXTOnOME.Text
            Navegacao.Codigo_do_momento = Resultado2
            CARREGAR_TABELA()
        Else
            Dim resultado As String
            resultado = "A acção não foi bem sucedida!" & vbNewLine & "Revê os dados e tente novamente"
            MessageBox.Show(resultado, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the check reports no other category with this name, passing the code in
    ''' rodapeCodigo along with the name. It runs on every keystroke, with one query each time, and
    ''' enables save only when the name passes.
    ''' </summary>
    Private Function VALIDAR_NOME() As Boolean
        Dim string_conexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Dim Nome As String = TEXTOnOME.Text
        Dim resultado As Boolean = Not ClienteCategoria.EXISTE_JA_UMA_CATEGORIA_ALEM_DESTA(string_conexao, rodapeCodigo.Text, Nome)
        If resultado = True Then
            TEXTOnOME.ForeColor = Color.Black
            botaoSalavar.Enabled = True
            legendaValidaNome.Text = ""
            legendaValidaNome.Visible = False
            legendaValidaNome.ForeColor = Color.Green
        Else
            TEXTOnOME.ForeColor = Color.Red
            botaoSalavar.Enabled = False
            legendaValidaNome.Text = "Esta categoria já exite!"
            legendaValidaNome.Visible = True
            legendaValidaNome.ForeColor = Color.Red
        End If
        Return resultado
    End Function

    Private Sub FrmCategoriaCLIENTE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA()
    End Sub

    ''' <summary>
    ''' Each change to the search text reloads the filtered grid only if Validar accepts the text.
    ''' Otherwise the grid keeps its last contents and Panel2 shows the warning.
    ''' </summary>
    Private Sub TEXTOpESQUISA2_TextChanged(sender As Object, e As EventArgs) Handles TEXTOpESQUISA2.TextChanged
        Dim termo As String = TEXTOpESQUISA2.Text
        If Validar.Nao_existem_Caracteres_estranhos(termo) = True Then
            CARREGAR_TABELA_POR_NOME(termo)
            legendaValidacao.Text = "Pesquisa concluída!"
            Panel2.Visible = False
        Else
            legendaValidacao.Text = "Digitou caracteres que não são permitidos!"
            Panel2.Visible = True
        End If
    End Sub

    Private Sub botaoAdicionar_Click(sender As Object, e As EventArgs) Handles botaoAdicionar.Click
        ADD()
    End Sub

    Private Sub botaoSalavar_Click(sender As Object, e As EventArgs) Handles botaoSalavar.Click
        GRAVAR_DADOS()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        editar()
    End Sub

    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub

    ''' <summary>
    ''' Panel8 is made visible here, but CARREGAR_TABELA hides it again through
    ''' ATENCAO_TERMINEI_A_EDICAO. The net effect is browsing with the full, unfiltered list, even
    ''' if text remains in the search box.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Panel8.Visible = True
        botaoAdicionar.Enabled = True
        opcaoAdd.Enabled = True
        CARREGAR_TABELA()
    End Sub

    ''' <summary>
    ''' Keeps the save button and the warning label in step with the typed name.
    ''' </summary>
    Private Sub TEXTOnOME_TextChanged(sender As Object, e As EventArgs) Handles TEXTOnOME.TextChanged
        VALIDAR_NOME()
    End Sub

    ''' <summary>
    ''' Updates the edit and delete buttons from the current selection after any cell click.
    ''' </summary>
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        mostrar_esconder()
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens it for editing, just like the edit button.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        editar()
    End Sub
End Class
