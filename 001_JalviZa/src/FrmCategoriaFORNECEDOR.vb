''' <summary>
''' Shows supplier categories in a grid, with each category's supplier count, and lets the user add,
''' rename or delete them. CARREGAR_TABELA and CARREGAR_TABELA_POR_NOME rebuild the rows from
''' FornecedorCategoria, then colour them and reset the buttons through ATENCAO_TERMINEI_A_EDICAO.
''' The record being edited lives in the controls: rodapeCodigo holds "Novo" or the selected code,
''' and TEXTOnOME holds the name. Both are passed to the duplicate check and to the save. A category
''' can be deleted only when its grid count is below 1.
''' </summary>
Public Class FrmCategoriaFORNECEDOR
    ''' <summary>
    ''' Reads column 3 (the supplier count) of every row and paints columns 1 to 3 green when it is
    ''' above zero, black otherwise. For example, a count of 2 gives green and 0 gives black. It
    ''' reads cell values, so it must run after the rows are added.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim Estilo_de_Pintura As New DataGridViewCellStyle
        Dim COntar_Linhas As Integer = Tabela.Rows.Count()
        For i = 0 To (COntar_Linhas - 1) Step 1
            ' Resetting to black on each row keeps the colours in step with the current count
            ' after a reload.
            Dim PegarCorBase As Color = Color.Black
            Dim Conta_Itens As Integer = Tabela.Rows(i).Cells(3).Value
            If Conta_Itens > 0 Then
                PegarCorBase = Color.Green
            End If
            Tabela.Rows(i).Cells(1).Style.ForeColor = PegarCorBase
            Tabela.Rows(i).Cells(2).Style.ForeColor = PegarCorBase
            Tabela.Rows(i).Cells(3).Style.ForeColor = PegarCorBase
        Next
    End Sub
    ''' <summary>
    ''' Row layout is counter, code, name, count, which is why other methods read the code from cell
    ''' 1, the name from cell 2 and the count from cell 3.
    ''' </summary>
    Private Sub CARREGAR_TABELA()
        Dim BASE_DE_DADOS As String = BUSCAR_STRING_DE_CONEXAO()
        Tabela.Rows.Clear()
        Dim Lista As New List(Of FornecedorCategoria)
        Lista = FornecedorCategoria.LISTAR_CATEGORIAS_DE_CLIENTES(BASE_DE_DADOS)
        Dim BUSCAR_ID As String = ""
        Dim BUSCAR_Nome As String = ""

        ' The counter is only a 1-based row number for display; the category code goes in column
        ' 1.
        Dim contador As Integer = 0
        For Each categoria As FornecedorCategoria In Lista
            contador += 1
            BUSCAR_ID = categoria.Codigo_Categoria
            BUSCAR_Nome = categoria.Designacao
            ' This runs one count query per category, so loading costs one extra database call for
            ' each row.
            Dim BUSCAR_ID_NUMERO_DE_PRODUTOS As Integer = FornecedorCategoria.QUANTOS_FORNECEDORES_TEM_ESTA_CATEGORIA(BASE_DE_DADOS, BUSCAR_ID)
            Tabela.Rows.Add(contador, BUSCAR_ID, BUSCAR_Nome, BUSCAR_ID_NUMERO_DE_PRODUTOS)
        Next
        ' With no row selected, the disabled edit and delete state set by
        ' ATENCAO_TERMINEI_A_EDICAO matches what the grid shows.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
        ATENCAO_TERMINEI_A_EDICAO()
    End Sub
    ''' <summary>
    ''' Same rebuild as CARREGAR_TABELA, but the listing is filtered by Nome50.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME(Nome50 As String)
        Dim BASE_DE_DADOS As String = BUSCAR_STRING_DE_CONEXAO()
        Tabela.Rows.Clear()
        Dim Lista As New List(Of FornecedorCategoria)
        Lista = FornecedorCategoria.LISTAR_CATEGORIAS_DE_CLIENTES_POR_NOME(BASE_DE_DADOS, Nome50)
        Dim BUSCAR_ID As String = ""
        Dim BUSCAR_Nome As String = ""

        Dim contador As Integer = 0
        For Each categoria As FornecedorCategoria In Lista
            contador += 1
            BUSCAR_ID = categoria.Codigo_Categoria
            BUSCAR_Nome = categoria.Designacao
            Dim BUSCAR_ID_NUMERO_DE_PRODUTOS As Integer = FornecedorCategoria.QUANTOS_FORNECEDORES_TEM_ESTA_CATEGORIA(BASE_DE_DADOS, BUSCAR_ID)
            Tabela.Rows.Add(contador, BUSCAR_ID, BUSCAR_Nome, BUSCAR_ID_NUMERO_DE_PRODUTOS)
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
        ATENCAO_TERMINEI_A_EDICAO()
    End Sub
    ''' <summary>
    ''' Edit and delete are enabled only for exactly one selected row; Save stays off here and add
    ''' stays on.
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
    ''' Prepares a new record: the text "Novo" in rodapeCodigo is what GRAVAR_DADOS later sends as
    ''' the id.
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
        ' Validation runs last, so its verdict on the blank name decides whether Save stays
        ' enabled.
        VALIDAR_NOME()
    End Sub
    ''' <summary>
    ''' Copies the selected row's name (cell 2) and code (cell 1) into the editor, or reports that
    ''' nothing is selected.
    ''' </summary>
    Private Sub editar()


        If Tabela.SelectedRows.Count = 1 Then
            ' Setting the text also fires TEXTOnOME_TextChanged, which runs VALIDAR_NOME with the
            ' old code still in rodapeCodigo.
            TEXTOnOME.Text = Tabela.SelectedRows(0).Cells(2).Value
            rodapeCodigo.Text = Tabela.SelectedRows(0).Cells(1).Value

            botaoEditar.Enabled = False
            botaoExcluir.Enabled = False
            botaoSalavar.Enabled = True
            botaoSalavar.Enabled = False
            Panel8.Visible = True
            ATENCAO_ESTOU_EDITANTO()

        Else
            Dim texto As String = "Por favor, seleccione um registo!"
            MessageBox.Show(texto, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Runs in both branches; its result finally sets whether Save is enabled, after
        ' ATENCAO_ESTOU_EDITANTO has turned it on.
        VALIDAR_NOME()

    End Sub

    ''' <summary>
    ''' The guard uses the count loaded into cell 3, not a fresh query. The delete by code runs only
    ''' after the user confirms, and the grid is reloaded only on success.
    ''' </summary>
    Private Sub EXCLUIR()
        If Tabela.SelectedRows.Count = 1 Then


            Dim BASE_DE_DADOS As String = BUSCAR_STRING_DE_CONEXAO()

            Dim NUMERO_DE_FORNECEDORES_DENTRO_DESTA_CATEGORIA As Integer = Tabela.SelectedRows(0).Cells(3).Value
            ' A category with 0 suppliers can be removed; one with 1 or more is refused with the
            ' message below.
            If (NUMERO_DE_FORNECEDORES_DENTRO_DESTA_CATEGORIA < 1) Then

                Dim PERGUNTAR1 As String = "Tem certeza de que deseja excluir este registo?"
                If MessageBox.Show(PERGUNTAR1, "Confirmação de Exclusão!", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                    Dim BUSCAR_ID As String = Tabela.SelectedRows(0).Cells(1).Value


                    Dim EXCLUIR_ESTE As Boolean = FornecedorCategoria.EXCLUIR11(BASE_DE_DADOS, BUSCAR_ID)

                    If EXCLUIR_ESTE Then

                        Dim CATEGORIA_REMOVIDA_COM_SUCESSO As String = "Registo excluído com sucesso!"
                        MessageBox.Show(CATEGORIA_REMOVIDA_COM_SUCESSO, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CARREGAR_TABELA()
                    Else
                        Dim CATEGORIA_NÃO_FOI_EXCLUIDA As String = "Não foi possível excluir o registo!"
                        MessageBox.Show(CATEGORIA_NÃO_FOI_EXCLUIDA, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                End If

            Else
                Dim Linha1 As String = "ESTA CATEGORIA NÃO PODE SER EXCLUÍDA!"
                Dim Linha2 As String = "PORQUE EXISTEM FORNECEDORES NESTA CATEGORIA."
                Dim TEXTO As String = Linha1 + vbNewLine + Linha2
                MessageBox.Show(TEXTO, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim texto As String = "Por favor, seleccione um registo!"
            MessageBox.Show(texto, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Edit mode shows the editor panel and locks add, edit, delete and the search box until the
    ''' next reload.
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
    ''' The inverse of edit mode; every reload ends here, so the grid returns to browse mode.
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
    ''' <summary>
    ''' Blank or whitespace-only names are refused before any database call.
    ''' </summary>
    Private Sub GRAVAR_DADOS()


        Dim BASE_DE_DADOS As String = BUSCAR_STRING_DE_CONEXAO()
        Dim LER_ID_SELECIONADO = rodapeCodigo.Text
        Dim LER_NOME_CATEGORIA = TEXTOnOME.Text
        If String.IsNullOrWhiteSpace(LER_NOME_CATEGORIA) Then
            MessageBox.Show("Por favor, informe o nome da categoria!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The id is either "Novo" or an existing code, taken from rodapeCodigo; the comment is
        ' always the fixed text.
        Dim BUSCAR_ID_RETORNADO As String = FornecedorCategoria.GRVAR_DADOS(BASE_DE_DADOS, LER_ID_SELECIONADO, LER_NOME_CATEGORIA, "Sem comentário")

        ' The save counts as successful only when the returned id is longer than one character.
        If BUSCAR_ID_RETORNADO.Length > 1 Then
            Dim TUDO_OK As String = "OS DADOS FORAM GRAVADOS COM SUCESSO!"
            MessageBox.Show(TUDO_OK, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The name and returned code are stored before the reload resets the form.
            String_do_momento = LER_NOME_CATEGORIA
            Navegacao.Codigo_do_momento = BUSCAR_ID_RETORNADO
            CARREGAR_TABELA()
        Else
            Dim TEXTO As String = "Não foi possível Gravar os dados" + vbNewLine + "Tente novamente."
            MessageBox.Show(TEXTO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Asks whether a category other than the one in rodapeCodigo already has this name. It
    ''' switches the Save button and the warning label to match, and returns True when the name is
    ''' free.
    ''' </summary>
    Private Function VALIDAR_NOME() As Boolean
        Dim BASE_DE_DADOS As String = BUSCAR_STRING_DE_CONEXAO()
        Dim EXISTE As Boolean = FornecedorCategoria.EXISTE_JA_UMA_CATEGORIA_ALEM_DESTA(BASE_DE_DADOS, rodapeCodigo.Text, TEXTOnOME.Text)
        If EXISTE = False Then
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

        Return Not EXISTE
    End Function

    Private Sub FrmCategoriaFORNECEDOR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA()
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
    ''' The reload discards any edit, and because it ends in ATENCAO_TERMINEI_A_EDICAO, it settles
    ''' the final panel and button state.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Panel8.Visible = True
        botaoAdicionar.Enabled = True
        opcaoAdd.Enabled = True
        CARREGAR_TABELA()

    End Sub

    ''' <summary>
    ''' Each keystroke queries the database for a duplicate name.
    ''' </summary>
    Private Sub TEXTOnOME_TextChanged(sender As Object, e As EventArgs) Handles TEXTOnOME.TextChanged
        VALIDAR_NOME()
    End Sub

    ''' <summary>
    ''' Refreshes the button state from the current selection after each click.
    ''' </summary>
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        mostrar_esconder()
    End Sub

    ''' <summary>
    ''' Double-clicking a row does the same as the Edit button.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        editar()
    End Sub

End Class
