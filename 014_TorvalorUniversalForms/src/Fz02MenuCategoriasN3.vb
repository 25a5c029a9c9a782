' Manages product categories in a grid: it lists them, filters them by name or by parent category,
' and colours each row by state and product usage. The three loaders all fetch through
' CategoriaProdutos22.Listar_Todas_Categorias, passing an extra SQL fragment or an empty string.
' They fill six columns (order number, code, designation, expires, super-category, state), hide
' the default category, and then call PINTAR_TABELA_INSERCAO. Every database object is built from
' the connection string held in rodapeStringDeConexao, so that label must be filled before Load
' runs. New and edit open F02CategoriaProdutoN3 modally, and the full list is reloaded once it
' closes.
Imports System.Data.OleDb
Imports Torvalor.Produtos

Public Class Fz02MenuCategoriasN3

    ''' <summary>
    ''' Colours every grid row. Red means column 5 reads "Excluído". Green means at least one
    ''' product uses the code in column 1, so a row whose category has 3 products turns green. Black
    ''' means no product uses it. The product count is a separate lookup for each non-excluded row,
    ''' so a long list means many queries on every reload.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO() ' NÃO ESTÁ PINTAR QUANDO TRÊS O VENDAR NO FINAL(NAO ENTENDI...TANTO FAZ)
        Dim Estilos As New DataGridViewCellStyle

        For Linha = 0 To Tabela.Rows.Count - 1
            Dim ESTADO_DA_CATEGORIA As Integer = 5
            Dim CORRECCAO_DA_COR As Color = Color.Black ' (cor negra)
            ' Column 5 is the state column filled by the loaders.
            Dim estado As String = Me.Tabela.Rows(Linha).Cells(ESTADO_DA_CATEGORIA).Value

            If estado <> "Excluído" Then ' quer dizer, se não for  excluído
                'Vamos verificar se tem produtos dentro delas...
                Dim obj5 As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                Dim CODIGO_CATEGORIA_BUSCADA As String = CStr(Tabela.Rows(Linha).Cells(1).Value)
                Dim QUANTOS_PRODUTOS_TEM_ESTA_CATEGORIA As Integer = obj5.QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(CODIGO_CATEGORIA_BUSCADA)
                If QUANTOS_PRODUTOS_TEM_ESTA_CATEGORIA > 0 Then
                    CORRECCAO_DA_COR = Color.Green
                Else
                    CORRECCAO_DA_COR = Color.Black
                End If
            Else
                CORRECCAO_DA_COR = Color.Red
            End If
            ' The same colour goes on all six cells so the whole row reads as one state.
            Tabela.Rows(Linha).Cells(0).Style.ForeColor = CORRECCAO_DA_COR
            Tabela.Rows(Linha).Cells(1).Style.ForeColor = CORRECCAO_DA_COR
            Tabela.Rows(Linha).Cells(2).Style.ForeColor = CORRECCAO_DA_COR
            Tabela.Rows(Linha).Cells(3).Style.ForeColor = CORRECCAO_DA_COR
            Tabela.Rows(Linha).Cells(4).Style.ForeColor = CORRECCAO_DA_COR
            Tabela.Rows(Linha).Cells(5).Style.ForeColor = CORRECCAO_DA_COR
        Next
    End Sub

    ''' <summary>
    ''' An empty condition lists every category without a filter. Edit, new, delete and reload all
    ''' return here, so the grid falls back to the unfiltered list even while the combo or filter
    ''' box still shows a choice.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()
        Dim obj As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim CATEGORIAS_POR_SUPERIOR As New List(Of CategoriaProdutos22)
        CATEGORIAS_POR_SUPERIOR = obj.Listar_Todas_Categorias("")
        Tabela.Rows.Clear()
        Dim Contador As Integer = 0
        Dim QUANTIDADE As Double = 0
        For Each ELEMENTO As CategoriaProdutos22 In CATEGORIAS_POR_SUPERIOR
            ' Contador moves on only when a row is added, so the Nº column has no gaps when the
            ' default category comes back from the list.
            Dim ORDEM As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador + 1, 2) ' isto na versão 2.0 deste estilo de exibição não ta a funcionar assim, mas na 1.0 ta a funcionar perfeitamente, por isso vou usar a versão 1.0
            Dim CODIGO_NAT As String = ELEMENTO.Codigo_Categoria
            Dim DESIGNACAO As String = ELEMENTO.Designacao
            Dim EXPIRA As String = "Não"
            Dim ESTADO As String = "Normal"
            Dim SUPER_CATEGORIA As String = ELEMENTO.Nome_Super_Categoria
            If ELEMENTO.Expira = True Then
                EXPIRA = "Sim"
            End If
            ' A row is hidden if its code is "0" or its designation is "GERAL" in any letter case,
            ' such as "Geral". The same test guards EDITAR and EXCLUIR.
            If UCase(CODIGO_NAT) <> "0" And UCase(DESIGNACAO) <> "GERAL" Then
                Contador = Contador + 1
                Tabela.Rows.Add(ORDEM, CODIGO_NAT, DESIGNACAO, EXPIRA, SUPER_CATEGORIA, ESTADO)
            End If
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub
    ''' <summary>
    ''' Filters by a substring of the designation and is re-run on every change to textoFiltro.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME()
        Dim obj As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim CATEGORIAS_POR_SUPERIOR As New List(Of CategoriaProdutos22)

        'Vamos filtrar pelo nome
        Dim CONDICAO As String = " AND C.Designacao LIKE '%" & Replace(textoFiltro.Text, "'", "''") & "%'"
        ' Single quotes in the typed text are doubled so they stay inside the SQL literal. Typing
        ' O'ab gives " AND C.Designacao LIKE '%O''ab%'", and an empty box gives '%%'. The fragment
        ' starts with AND and refers to alias C, so it is appended to a query that already has a
        ' WHERE clause.
        CATEGORIAS_POR_SUPERIOR = obj.Listar_Todas_Categorias(CONDICAO)

        Tabela.Rows.Clear()
        Dim Contador As Integer = 0
        Dim QUANTIDADE As Double = 0
        For Each ELEMENTO As CategoriaProdutos22 In CATEGORIAS_POR_SUPERIOR
            Dim ORDEM As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador + 1, 2) ' isto na versão 2.0 deste estilo de exibição não ta a funcionar assim, mas na 1.0 ta a funcionar perfeitamente, por isso vou usar a versão 1.0
            Dim CODIGO_NAT As String = ELEMENTO.Codigo_Categoria
            Dim DESIGNACAO As String = ELEMENTO.Designacao
            Dim EXPIRA As String = "Não"
            Dim ESTADO As String = "Normal"
            Dim SUPER_CATEGORIA As String = ELEMENTO.Nome_Super_Categoria
            If ELEMENTO.Expira = True Then
                EXPIRA = "Sim"
            End If
            If UCase(CODIGO_NAT) <> "0" And UCase(DESIGNACAO) <> "GERAL" Then
                Contador = Contador + 1
                Tabela.Rows.Add(ORDEM, CODIGO_NAT, DESIGNACAO, EXPIRA, SUPER_CATEGORIA, ESTADO)
            End If
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub
    ''' <summary>
    ''' Any combo text other than "Todas", compared case-insensitively, filters by that parent
    ''' category. "Todas" is the first item put in by LISTAR_todas_CATEGORIAS.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_CATEGORIA()
        Dim obj As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim CATEGORIAS_POR_SUPERIOR As New List(Of CategoriaProdutos22)

        'Vamos aqui verificar como o User seleccionou
        If UCase(ComboCategorias.Text) <> "TODAS" Then
            'Vamos buscar filtrar pelo cod da categoria superior em questão
            Dim obj2 As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
            ' The combo holds parent-category names, so the name is turned back into its code
            ' before filtering.
            Dim CODIGO_SUPER_CATEGORIA As String = obj2.BUSCAR_CODIGO_DE_CATEGORIA(ComboCategorias.Text)
            ' The quote doubling keeps the looked-up code inside the SQL string literal.
            Dim CONDICAO As String = " AND C.CodigoSuperCategoriaProduto = '" & Replace(CODIGO_SUPER_CATEGORIA, "'", "''") & "'"
            CATEGORIAS_POR_SUPERIOR = obj.Listar_Todas_Categorias(CONDICAO)
        Else
            ' Se ele escolheu o 1 índice quer dizer todas
            'Vamos aqui buscar todas categorias existentes SEM FILTROS(TODAS, LOGO NÃO EXISTE CONDIÇÕES)
            CATEGORIAS_POR_SUPERIOR = obj.Listar_Todas_Categorias("")
        End If

        Tabela.Rows.Clear()
        Dim Contador As Integer = 0
        Dim QUANTIDADE As Double = 0
        For Each ELEMENTO As CategoriaProdutos22 In CATEGORIAS_POR_SUPERIOR
            Dim ORDEM As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador + 1, 2) ' isto na versão 2.0 deste estilo de exibição não ta a funcionar assim, mas na 1.0 ta a funcionar perfeitamente, por isso vou usar a versão 1.0
            Dim CODIGO_NAT As String = ELEMENTO.Codigo_Categoria
            Dim DESIGNACAO As String = ELEMENTO.Designacao
            Dim EXPIRA As String = "Não"
            Dim ESTADO As String = "Normal"
            Dim SUPER_CATEGORIA As String = ELEMENTO.Nome_Super_Categoria
            If ELEMENTO.Expira = True Then
                EXPIRA = "Sim"
            End If
            If UCase(CODIGO_NAT) <> "0" And UCase(DESIGNACAO) <> "GERAL" Then
                Contador = Contador + 1
                Tabela.Rows.Add(ORDEM, CODIGO_NAT, DESIGNACAO, EXPIRA, SUPER_CATEGORIA, ESTADO)
            End If
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Edits only when exactly one row is selected, reading the code from column 1 and the
    ''' designation from column 2. The dialog receives the code, the connection string and the test
    ''' flag through its footer labels.
    ''' </summary>
    Private Sub EDITAR()
        If Tabela.SelectedRows.Count = 1 Then
            Dim CODIGO_DA_CATEGORIA As String = CStr(Tabela.SelectedRows(0).Cells(1).Value)

            ' Se não for o Geral...
            If CODIGO_DA_CATEGORIA <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                Dim Janela As New F02CategoriaProdutoN3
                Janela.rodapeCodigoCategoria.Text = CODIGO_DA_CATEGORIA
                Janela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                Janela.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
                ' ShowDialog blocks until the editor closes, so the reload below sees whatever the
                ' editor saved.
                Janela.ShowDialog()
                Me.CARREGAR_TABELA_GERAL()
            Else
                Dim MENSAGEM As String = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(MENSAGEM, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim MENSAGEM As String = "Por favor seleccione um Registo!" & vbNewLine &
                                     "Tente novamente."
            MessageBox.Show(MENSAGEM, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the single selected category after a Yes/No confirmation. The grid is reloaded only
    ''' when obj.EXCLUIR returns True; on False the rows stay as they were.
    ''' </summary>
    Private Sub EXCLUIR()
        If Tabela.SelectedRows.Count = 1 Then
            Dim CODIGO_DA_CATEGORIA As String = CStr(Tabela.SelectedRows(0).Cells(1).Value)

            ' Se não for o Geral...
            If CODIGO_DA_CATEGORIA <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                If MessageBox.Show("Tem certeza de que deseja excluir esta categoria?", "Confirmação de eliminação", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim obj As New CategoriaProdutos22(rodapeStringDeConexao.Text)
                    Dim OPERACAO_FOI_BEM_SUCEDIDA As Boolean = obj.EXCLUIR(CODIGO_DA_CATEGORIA)
                    If OPERACAO_FOI_BEM_SUCEDIDA = True Then
                        Dim MENSAGEM As String = "A categoria foi excluída com sucesso!"
                        MessageBox.Show(MENSAGEM, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.CARREGAR_TABELA_GERAL()
                    Else
                        Dim MENSAGEM As String = "A operação não foi bem sucedida!" & vbNewLine &
                                                 "Tente novamente."
                        MessageBox.Show(MENSAGEM, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                Dim MENSAGEM As String = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(MENSAGEM, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim MENSAGEM As String = "Por favor seleccione um regi!" & vbNewLine &
                                     "Tente novamente."
            MessageBox.Show(MENSAGEM, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the parent-category combo. "Todas" goes first so the no-filter choice is always at
    ''' index 0, followed by every name returned by LISTAR_NOME_DE_SUPER_CATEGORIA.
    ''' </summary>
    Private Sub LISTAR_todas_CATEGORIAS()
        Dim obj As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        Dim categorias As New List(Of String)

        categorias = obj.LISTAR_NOME_DE_SUPER_CATEGORIA

        ComboCategorias.Items.Clear()
        ComboCategorias.Items.Add("Todas")
        For Each elemento As String In categorias
            ComboCategorias.Items.Add(elemento)
        Next
    End Sub

    ''' <summary>
    ''' Edit and delete, on both the buttons and the context menu, are enabled only while exactly
    ''' one row is selected. This mirrors the check EDITAR and EXCLUIR make themselves.
    ''' </summary>
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        If Tabela.SelectedRows.Count = 1 Then
            botaoEditar.Enabled = True
            botaoExcluir.Enabled = True
            itemEditar.Enabled = True
            itemExcluir.Enabled = True
        Else
            botaoEditar.Enabled = False
            botaoExcluir.Enabled = False
            itemEditar.Enabled = False
            itemExcluir.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The grid is loaded before the combo is filled, so the first view is the unfiltered list.
    ''' </summary>
    Private Sub Fz02MenumICROCategoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA_GERAL()
        LISTAR_todas_CATEGORIAS()
    End Sub
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        Dim Janela As New F02CategoriaProdutoN3
        ' "Novo" in place of a code tells the editor to create a category instead of loading one.
        Janela.rodapeCodigoCategoria.Text = "Novo"
        Janela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        Janela.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        Janela.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR()
    End Sub
    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub
    ''' <summary>
    ''' Reloads the full list, dropping any name or parent filter from the grid.
    ''' </summary>
    Private Sub RecarregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub
    ''' <summary>
    ''' Does the same as botaoNovo_Click, for a second control.
    ''' </summary>
    Private Sub botaoAddNovo_Click(sender As Object, e As EventArgs) Handles botaoAddNovo.Click
        Dim Janela As New F02CategoriaProdutoN3
        Janela.rodapeCodigoCategoria.Text = "Novo"
        Janela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        Janela.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        Janela.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub
    Private Sub itemEditar_Click(sender As Object, e As EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub
    Private Sub itemExcluir_Click(sender As Object, e As EventArgs) Handles itemExcluir.Click
        EXCLUIR()
    End Sub
    ''' <summary>
    ''' Each selection change reloads from the database and recolours all rows.
    ''' </summary>
    Private Sub ComboCategorias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCategorias.SelectedIndexChanged
        CARREGAR_TABELA_POR_CATEGORIA()
    End Sub
    ''' <summary>
    ''' A double-click runs the same checks as the Edit button, so default rows still show the
    ''' refusal message.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR()
    End Sub
    ''' <summary>
    ''' Runs on every keystroke, so each character typed triggers a category query plus one product
    ''' count per visible row.
    ''' </summary>
    Private Sub textoFiltro_TextChanged(sender As Object, e As EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub
End Class
