''' <summary>
''' Lists product micro-categories in a grid and lets the user filter, add, edit and delete them.
''' Three loaders fill Tabela from ProdutoMicroCategoria22: one unfiltered, one by designation text
''' and one by the parent category picked in ComboCategorias. Each loader hides the code "0" and
''' "GERAL" rows, then calls PINTAR_TABELA_INSERCAO to colour the rows. Every data object is built
''' from the connection string in rodapeStringDeConexao, which the form also passes, with
''' rodapeEstamosEmTeste, to the F02MicroCategoriaN3 editor. After an edit, an add or a successful
''' delete, the grid is reloaded unfiltered.
''' </summary>
Public Class Fz02MenuMicroCategoriasN3

    ''' <summary>
    ''' Colours each grid row by reading cells the loaders have already filled, so it must run after
    ''' the rows are added.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim estilo As New DataGridViewCellStyle
        For linha As Integer = 0 To Tabela.Rows.Count - 1
            ' Column 6 is the class column the loaders fill; a value of "Excluído" makes the row
            ' red and skips the product count.
            Dim ColunaDoFeedBackOperaco As Integer = 6 'Informação que nos ajudará a ver o estado
            Dim corLinhaPorESTADO As Color = Color.Black
            Dim verEstadoActual As String = Tabela.Rows(linha).Cells(ColunaDoFeedBackOperaco).Value
            If verEstadoActual <> "Excluído" Then
                ' A new ProdutoMicroCategoria22 is created for each row, so colouring costs one
                ' count call per row that is not marked "Excluído".
                Dim PROD As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                ' Cell 1 holds the micro-category code in the loaders' column order, despite the
                ' variable name; that code is what the count receives.
                Dim designacaoDaCategoria As String = Tabela.Rows(linha).Cells(1).Value
                Dim totalDeProdutos = PROD.QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(designacaoDaCategoria)
                ' Green means at least one product uses the entry; a count of zero leaves it
                ' black.
                If totalDeProdutos > 0 Then
                    corLinhaPorESTADO = Color.Green
                Else
                    corLinhaPorESTADO = Color.Black
                End If
            Else
                corLinhaPorESTADO = Color.Red
            End If

            'configruação da cor
            Tabela.Rows.Item(linha).Cells(0).Style.ForeColor = corLinhaPorESTADO
            Tabela.Rows.Item(linha).Cells(1).Style.ForeColor = corLinhaPorESTADO
            Tabela.Rows.Item(linha).Cells(2).Style.ForeColor = corLinhaPorESTADO
            Tabela.Rows.Item(linha).Cells(3).Style.ForeColor = corLinhaPorESTADO
            Tabela.Rows.Item(linha).Cells(4).Style.ForeColor = corLinhaPorESTADO
            Tabela.Rows.Item(linha).Cells(5).Style.ForeColor = corLinhaPorESTADO
            Tabela.Rows.Item(linha).Cells(6).Style.ForeColor = corLinhaPorESTADO
        Next
    End Sub

    ''' <summary>
    ''' Reloads the grid with every micro-category and no filter; the other loaders repeat this
    ''' row-building loop.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()
        Dim PROD As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim LISTA As New List(Of ProdutoMicroCategoria22)

        LISTA = PROD.Listar_Todas_Categorias
        ' Clearing first keeps a reload from duplicating rows.
        Tabela.Rows.Clear()

        Dim cont As Integer = 0
        Dim efetivoEmDinheiro As Double = 0

        For Each reg In LISTA
            ' The counter increases before the visibility check, so hidden records still use
            ' numbers: if the first record has code "0", the first visible row is built from cont
            ' = 2.
            cont += 1
            Dim numero_id = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(cont, 2)
            Dim codigoCategoria = reg.Codigo_micro_Categoria
            Dim designacaoMmicroDARegra = reg.Designacao
            Dim regraExpira As String = "Não"
            Dim classeDesignacao As String = "Normal"
            Dim Nome_Categoria = reg.Nome_Categoria
            Dim Nome_super_Categoria = reg.Nome_super_Categoria

            If reg.Expira = True Then
                regraExpira = "Sim"
            End If

            ' VB's And evaluates both sides. Rows with code "0", or with designation "GERAL" in
            ' any letter case, are never shown, and EDITAR and EXCLUIR refuse them by the same
            ' rule.
            If codigoCategoria <> "0" And UCase(designacaoMmicroDARegra) <> "GERAL" Then
                ' This argument order sets the column indexes used elsewhere: 1 is the code, 2 the
                ' designation, 6 the class.
                Tabela.Rows.Add(numero_id, codigoCategoria, designacaoMmicroDARegra, regraExpira, Nome_Categoria, Nome_super_Categoria, classeDesignacao)
            End If

        Next
        ' After a reload no row is selected, but the edit and delete controls are only
        ' re-evaluated by CellClick.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()

    End Sub

    Private Sub CARREGAR_TABELA_POR_NOME()
        Dim PROD As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim LISTA As New List(Of ProdutoMicroCategoria22)
        ' Single quotes are doubled, so typing d'agua gives " AND Designacao LIKE '%d''agua%'"; an
        ' empty box gives LIKE '%%'.
        Dim Filtro As String = " AND Designacao LIKE '%" & Replace(textoFiltro.Text, "'", "''") & "%'"

        LISTA = PROD.Listar_Todas_Categorias_Por_Nome_Aproximado(Filtro)
        Tabela.Rows.Clear()

        Dim cont As Integer = 0
        Dim efetivoEmDinheiro As Double = 0

        For Each reg In LISTA
            cont += 1
            Dim numero_id = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(cont, 2)
            Dim codigoCategoria = reg.Codigo_micro_Categoria
            Dim designacaoMmicroDARegra = reg.Designacao
            Dim regraExpira As String = "Não"
            Dim classeDesignacao As String = "Normal"
            Dim Nome_Categoria = reg.Nome_Categoria
            Dim Nome_super_Categoria = reg.Nome_super_Categoria

            If reg.Expira = True Then
                regraExpira = "Sim"
            End If

            If codigoCategoria <> "0" And UCase(designacaoMmicroDARegra) <> "GERAL" Then
                Tabela.Rows.Add(numero_id, codigoCategoria, designacaoMmicroDARegra, regraExpira, Nome_Categoria, Nome_super_Categoria, classeDesignacao)
            End If

        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()

    End Sub
    ''' <summary>
    ''' Lists only micro-categories under the parent category chosen in the combo, or all of them
    ''' for "Todas".
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_CATEGORIA()
        Dim PROD As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim CATEG As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim LISTA As New List(Of ProdutoMicroCategoria22)

        ' The case-insensitive comparison matches the "Todas" item that LISTAR_todas_CATEGORIAS
        ' puts first.
        If UCase(ComboCategorias.Text) <> "TODAS" Then
            ' The chosen name is turned into its code, and that code is quoted into the filter
            ' with any single quotes doubled.
            Dim CODIGO As String = CATEG.BUSCAR_CODIGO_DE_CATEGORIA(ComboCategorias.Text)
            Dim Filtro As String = " AND CodigoCategoriaProduto = '" & Replace(CODIGO, "'", "''") & "'"
            LISTA = PROD.Listar_Todas_Categorias_Por_Nome_Aproximado(Filtro)
        Else
            ' An empty filter string asks the same list method for every entry.
            LISTA = PROD.Listar_Todas_Categorias_Por_Nome_Aproximado("")
        End If

        Tabela.Rows.Clear()

        Dim cont As Integer = 0
        Dim efetivoEmDinheiro As Double = 0

        For Each reg In LISTA
            cont += 1
            Dim numero_id = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(cont, 2)
            Dim codigoCategoria = reg.Codigo_micro_Categoria
            Dim designacaoMmicroDARegra = reg.Designacao
            Dim regraExpira As String = "Não"
            Dim classeDesignacao As String = "Normal"
            Dim Nome_Categoria = reg.Nome_Categoria
            Dim Nome_super_Categoria = reg.Nome_super_Categoria

            If reg.Expira = True Then
                regraExpira = "Sim"
            End If

            If codigoCategoria <> "0" And UCase(designacaoMmicroDARegra) <> "GERAL" Then
                Tabela.Rows.Add(numero_id, codigoCategoria, designacaoMmicroDARegra, regraExpira, Nome_Categoria, Nome_super_Categoria, classeDesignacao)
            End If

        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()

    End Sub
    ''' <summary>
    ''' Opens the editor for the single selected row; with none or several rows selected, only a
    ''' message is shown.
    ''' </summary>
    Private Sub EDITAR()
        If Tabela.SelectedRows.Count = 1 Then
            Dim codigoMinhaMicroCategoria As String = Tabela.SelectedRows(0).Cells(1).Value
            ' The same code "0" / "GERAL" rule as the loaders protects these rows from editing.
            If codigoMinhaMicroCategoria <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                'Este é o botao que irá abrir a tela do Form: F02MicroCategoria
                Dim TELA As New F02MicroCategoriaN3
                TELA.rodapeCodigoMicroCategoria.Text = codigoMinhaMicroCategoria
                TELA.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
                TELA.rodapeEstamosEmTeste.Text = Me.rodapeEstamosEmTeste.Text
                ' ShowDialog blocks until the editor closes, so the reload sees its changes. The
                ' reload is unfiltered even if textoFiltro or the combo still show a filter.
                TELA.ShowDialog()
                CARREGAR_TABELA_GERAL()
            Else
                Dim mensagem = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim pergunta = "Por favor seleccione um Registo!" & vbNewLine & "Tente novamente."
            MessageBox.Show(pergunta, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected micro-category after a Yes/No confirmation; answering No changes
    ''' nothing.
    ''' </summary>
    Private Sub EXCLUIR()
        If Tabela.SelectedRows.Count = 1 Then
            Dim codigoMinhaMicroCategoria As String = Tabela.SelectedRows(0).Cells(1).Value
            If codigoMinhaMicroCategoria <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                Dim pergunta = MessageBox.Show("Tem certeza de que deseja excluir esta categoria?", "Confirmação de eliminação", MessageBoxButtons.YesNo)
                If pergunta = Windows.Forms.DialogResult.Yes Then
                    Dim obj As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                    ' The grid is reloaded only when EXCLUIR returns True; on False it keeps its
                    ' current rows.
                    Dim resposta As Boolean = obj.EXCLUIR(codigoMinhaMicroCategoria)
                    If resposta = True Then
                        Dim mensageBoxMGS = "A categoria foi excluída com sucesso!"
                        MessageBox.Show(mensageBoxMGS, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CARREGAR_TABELA_GERAL()
                    Else
                        Dim pergunta2 = "A operação não foi bem sucedida!" & vbNewLine & "Tente novamente."
                        MessageBox.Show(pergunta2, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                Dim mensagem = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim pergunta = "Por favor seleccione um regi!" & vbNewLine & "Tente novamente."
            MessageBox.Show(pergunta, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Fills the combo with "Todas" first and then every category name, so index 0 always means no
    ''' category filter.
    ''' </summary>
    Private Sub LISTAR_todas_CATEGORIAS()
        Dim categoria As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim LISTA As New List(Of String)

        LISTA = categoria.LISTAR_NOME_DE_CATEGORIA
        ComboCategorias.Items.Clear()
        ComboCategorias.Items.Add("Todas")

        For Each reg As String In LISTA
            ComboCategorias.Items.Add(reg)
        Next
    End Sub

    ''' <summary>
    ''' The edit and delete buttons and the matching menu items are enabled only when exactly one
    ''' row is selected, the same condition EDITAR and EXCLUIR check.
    ''' </summary>
    Private Sub Tabela_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabela.CellClick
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
    ''' The grid is loaded before the combo is filled.
    ''' </summary>
    Private Sub Fz02MenumICROCategoria_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CARREGAR_TABELA_GERAL()
        LISTAR_todas_CATEGORIAS()
    End Sub

    ''' <summary>
    ''' Opens the editor with "Novo" in place of a code, then reloads the unfiltered grid once the
    ''' dialog closes.
    ''' </summary>
    Private Sub botaoNovo_Click(sender As System.Object, e As System.EventArgs) Handles botaoNovo.Click
        'Este é o botao que irá abrir a tela do Form: F02MicroCategoria
        Dim TELA As New F02MicroCategoriaN3
        TELA.rodapeCodigoMicroCategoria.Text = "Novo"
        TELA.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
        TELA.rodapeEstamosEmTeste.Text = Me.rodapeEstamosEmTeste.Text
        TELA.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoEditar_Click(sender As System.Object, e As System.EventArgs) Handles botaoEditar.Click
        EDITAR()
    End Sub

    Private Sub botaoExcluir_Click(sender As System.Object, e As System.EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub RecarregarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RecarregarToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoAddNovo_Click(sender As System.Object, e As System.EventArgs) Handles botaoAddNovo.Click

    End Sub

    Private Sub itemEditar_Click(sender As System.Object, e As System.EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub

    Private Sub itemExcluir_Click(sender As System.Object, e As System.EventArgs) Handles itemExcluir.Click
        EXCLUIR()
    End Sub

    ''' <summary>
    ''' Every selection change queries the list again and recolours the grid.
    ''' </summary>
    Private Sub ComboCategorias_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboCategorias.SelectedIndexChanged
        CARREGAR_TABELA_POR_CATEGORIA()
    End Sub

    ''' <summary>
    ''' A double click goes through EDITAR, with the same selection and protected-row checks as the
    ''' button.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR()
    End Sub

    ''' <summary>
    ''' Each keystroke reloads the list and recolours the grid, including one count call per visible
    ''' row.
    ''' </summary>
    Private Sub textoFiltro_TextChanged(sender As System.Object, e As System.EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub
End Class
