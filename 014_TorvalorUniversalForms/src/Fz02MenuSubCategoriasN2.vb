' Shows the second-level product subcategories in the grid Tabela and lets the user filter them by
' name or by parent category, create or edit one in the F02SubCategoriaN2 dialog, and delete one.
' Three loaders fill the grid the same way, hiding the default category and numbering rows, and
' each ends by calling PINTAR_TABELA_INSERCAO to colour the rows. The connection string is held in
' the rodapeStringDeConexao label; it is handed to every data object and copied into each child
' dialog. After an edit, a creation or a successful delete the grid is rebuilt with
' CARREGAR_TABELA_GERAL, so it shows the full list again while the filter controls keep their
' values.
Imports Torvalor.Fabrica.Produtos22
Imports Torvalor.Geral_Produtos22
Imports Torvalor.numerico
Public Class Fz02MenuSubCategoriasN2
    ''' <summary>
    ''' Colours all seven cells of every row. A row is red when column 6 reads "Excluído", green
    ''' when at least one product uses its code, and black otherwise.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim estilo As New DataGridViewCellStyle
        Dim i As Integer
        Dim cor As Color
        Dim excluido As String
        Dim coluna As Integer
        For i = 0 To Tabela.Rows.Count - 1
            ' Column 6 is the last of the seven values the loaders add, the one holding
            ' tipoDeCategoria.
            coluna = 6
            cor = Color.Black
            ' With VB string comparison a Nothing cell compares equal to "", so an empty type cell
            ' takes the product-count branch rather than red.
            excluido = Tabela.Rows(i).Cells(coluna).Value
            If excluido <> "Excluído" Then
                ' A new data object and one QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA call are made for
                ' each row, so the cost of painting grows with the number of rows.
                Dim ProdutosF22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                Dim CodigoMicroCategoria2 As String = Tabela.Rows(i).Cells(1).Value
                Dim Quantidade2 As Integer = ProdutosF22.QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(CodigoMicroCategoria2)
                If Quantidade2 > 0 Then
                    cor = Color.Green
                Else
                    cor = Color.Black
                End If
            Else
                cor = Color.Red
            End If
            Tabela.Rows(i).Cells(0).Style.ForeColor = cor
            Tabela.Rows(i).Cells(1).Style.ForeColor = cor
            Tabela.Rows(i).Cells(2).Style.ForeColor = cor
            Tabela.Rows(i).Cells(3).Style.ForeColor = cor
            Tabela.Rows(i).Cells(4).Style.ForeColor = cor
            Tabela.Rows(i).Cells(5).Style.ForeColor = cor
            Tabela.Rows(i).Cells(6).Style.ForeColor = cor
        Next
    End Sub

    ''' <summary>
    ''' Fills the grid with every subcategory from Listar_Todas_Categorias, without looking at the
    ''' name box or the category combo.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()
        Dim CategoriasF22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim ListaDeCategorias22 As List(Of ProdutoMicroCategoria22) = New List(Of ProdutoMicroCategoria22)
        ListaDeCategorias22 = CategoriasF22.Listar_Todas_Categorias()
        ' Clearing first keeps repeated loads from appending duplicate rows.
        Tabela.Rows.Clear()
        Dim Contagem As Integer = 0
        Dim Subtotal As Double = 0
        For Each Categoria22 As ProdutoMicroCategoria22 In ListaDeCategorias22
            Contagem = Contagem + 1
            ' Contagem increases before the skip test below, so a hidden record still uses up a
            ' number. If the first record has code "0", the first visible row is built from
            ' Contagem 2.
            Dim Nr2 As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contagem, 2)
            Dim CodigoMicroCategoria2, Designacao2, Expira2, tipoDeCategoria, NomeCategoria2, NomeSuperCategoria2 As String
            CodigoMicroCategoria2 = Categoria22.Codigo_micro_Categoria
            Designacao2 = Categoria22.Designacao
            Expira2 = "Não"
            tipoDeCategoria = "Normal"
            NomeCategoria2 = Categoria22.Nome_Categoria
            NomeSuperCategoria2 = Categoria22.Nome_super_Categoria
            ' Expira is shown as "Sim" or "Não" instead of the Boolean.
            If Categoria22.Expira = True Then
                Expira2 = "Sim"
            End If
            ' The default category is code "0" or a designation equal to GERAL in any letter case,
            ' and it never reaches the grid. EDITAR and EXCLUIR refuse the same rows. Because VB's
            ' And evaluates both sides, UCase also runs on the designation when the code is "0".
            If CodigoMicroCategoria2 <> "0" And UCase(Designacao2) <> "GERAL" Then
                Tabela.Rows.Add(Nr2, CodigoMicroCategoria2, Designacao2, Expira2, NomeCategoria2, NomeSuperCategoria2, tipoDeCategoria)
            End If
        Next
        ' After this no row is selected, but the edit and delete controls keep whatever state the
        ' last CellClick gave them. EDITAR and EXCLUIR check the selection count again.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Same row building as CARREGAR_TABELA_GERAL, but the list comes back restricted by the text
    ''' in textoFiltro.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME()
        Dim CategoriasF22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim ListaDeCategorias22 As List(Of ProdutoMicroCategoria22) = New List(Of ProdutoMicroCategoria22)
        ' Builds a criterion fragment starting with " AND" for the listing method. Single quotes
        ' are doubled so a name such as O'Neil stays inside the literal as 'O''Neil'. Typing "cab"
        ' gives " AND Designacao LIKE '%cab%'", which matches "cab" anywhere in the designation.
        ' Any % or _ the user types still acts as a wildcard.
        Dim Criterio As String = " AND Designacao LIKE '%" & Replace(textoFiltro.Text, "'", "''") & "%'"
        ListaDeCategorias22 = CategoriasF22.Listar_Todas_Categorias_Por_Nome_Aproximado(Criterio)
        Tabela.Rows.Clear()
        Dim Contagem As Integer = 0
        Dim Subtotal As Double = 0
        For Each Categoria22 As ProdutoMicroCategoria22 In ListaDeCategorias22
            Contagem = Contagem + 1
            Dim Nr2 As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contagem, 2)
            Dim CodigoMicroCategoria2, Designacao2, Expira2, tipoDeCategoria, NomeCategoria2, NomeSuperCategoria2 As String
            CodigoMicroCategoria2 = Categoria22.Codigo_micro_Categoria
            Designacao2 = Categoria22.Designacao
            Expira2 = "Não"
            tipoDeCategoria = "Normal"
            NomeCategoria2 = Categoria22.Nome_Categoria
            NomeSuperCategoria2 = Categoria22.Nome_super_Categoria
            If Categoria22.Expira = True Then
                Expira2 = "Sim"
            End If
            If CodigoMicroCategoria2 <> "0" And UCase(Designacao2) <> "GERAL" Then
                Tabela.Rows.Add(Nr2, CodigoMicroCategoria2, Designacao2, Expira2, NomeCategoria2, NomeSuperCategoria2, tipoDeCategoria)
            End If
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Filters by the parent category chosen in ComboCategorias and ignores the name box.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_CATEGORIA()
        Dim CategoriasF22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim Categoria = New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim ListaDeCategorias22 As List(Of ProdutoMicroCategoria22) = New List(Of ProdutoMicroCategoria22)
        ' "Todas" is the first combo item, added by LISTAR_todas_CATEGORIAS. Choosing it passes an
        ' empty criterion, so the listing is not narrowed.
        If UCase(ComboCategorias.Text) <> "TODAS" Then
            ' The combo holds names, so the name is first turned into its category code. The code
            ' is then quoted with doubled apostrophes for the CodigoCategoriaProduto comparison.
            Dim codigoCategoria As String = Categoria.BUSCAR_CODIGO_DE_CATEGORIA(ComboCategorias.Text)
            Dim CriterioDeCategoria As String = " AND CodigoCategoriaProduto = '" & Replace(codigoCategoria, "'", "''") & "'"
            ListaDeCategorias22 = CategoriasF22.Listar_Todas_Categorias_Por_Nome_Aproximado(CriterioDeCategoria)

        Else
            ListaDeCategorias22 = CategoriasF22.Listar_Todas_Categorias_Por_Nome_Aproximado("")
        End If

        Tabela.Rows.Clear()
        Dim Contagem As Integer = 0
        Dim Subtotal As Double = 0
        For Each Categoria22 As ProdutoMicroCategoria22 In ListaDeCategorias22
            Contagem = Contagem + 1
            Dim Nr2 As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contagem, 2)
            Dim CodigoMicroCategoria2, Designacao2, Expira2, tipoDeCategoria, NomeCategoria2, NomeSuperCategoria2 As String
            CodigoMicroCategoria2 = Categoria22.Codigo_micro_Categoria
            Designacao2 = Categoria22.Designacao
            Expira2 = "Não"
            tipoDeCategoria = "Normal"
            NomeCategoria2 = Categoria22.Nome_Categoria
            NomeSuperCategoria2 = Categoria22.Nome_super_Categoria()
            If Categoria22.Expira = True Then
                Expira2 = "Sim"
            End If
            If CodigoMicroCategoria2 <> "0" And UCase(Designacao2) <> "GERAL" Then
                Tabela.Rows.Add(Nr2, CodigoMicroCategoria2, Designacao2, Expira2, NomeCategoria2, NomeSuperCategoria2, tipoDeCategoria)
            End If
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()

    End Sub

    ''' <summary>
    ''' Needs exactly one selected row. It reads the code from column 1 and the designation from
    ''' column 2 of that row.
    ''' </summary>
    Private Sub EDITAR()
        Dim CodigoMicroCategoria As String
        If Tabela.SelectedRows.Count = 1 Then
            CodigoMicroCategoria = Tabela.SelectedRows(0).Cells(1).Value
            If CodigoMicroCategoria <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                ' The code goes to the dialog through its rodapeCodigoMicroCategoria label, along
                ' with the connection and test labels. ShowDialog blocks, so the reload below runs
                ' only after the editor closes.
                Dim F02SubCategoriaN2 As New F02SubCategoriaN2
                F02SubCategoriaN2.rodapeCodigoMicroCategoria.Text = CodigoMicroCategoria
                F02SubCategoriaN2.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                F02SubCategoriaN2.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
                F02SubCategoriaN2.ShowDialog()
                CARREGAR_TABELA_GERAL()
            Else
                Dim statusMsg10 As String = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(statusMsg10, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim statusMsg9 As String = "Por favor seleccione um Registo!" & vbCrLf & "Tente novamente."
            MessageBox.Show(statusMsg9, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub


    ''' <summary>
    ''' Uses the same selection and default-category guards as EDITAR, then asks for Yes/No
    ''' confirmation before deleting.
    ''' </summary>
    Private Sub EXCLUIR()
        Dim CodigoMicroCategoria As String
        If Tabela.SelectedRows.Count = 1 Then
            CodigoMicroCategoria = Tabela.SelectedRows(0).Cells(1).Value
            If CodigoMicroCategoria <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                If MessageBox.Show("Tem certeza de que deseja excluir esta categoria?", "Confirmação de eliminação", _
                              MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim Categorias As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                    ' EXCLUIR reports success as a Boolean. The grid is reloaded only when it
                    ' returns True; on False the current rows stay as they are.
                    Dim deuCerto As Boolean = Categorias.EXCLUIR(CodigoMicroCategoria)
                    If deuCerto = True Then
                        Dim statusMsg As String = "A categoria foi excluída com sucesso!"
                        MessageBox.Show(statusMsg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CARREGAR_TABELA_GERAL()
                    Else
                        Dim statusMsg As String = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(statusMsg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                Dim statusMsg10 As String = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(statusMsg10, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim statusMsg9 As String = "Por favor seleccione um regi!" & vbCrLf & "Tente novamente."
            MessageBox.Show(statusMsg9, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the combo items with "Todas" first, followed by the names from
    ''' LISTAR_NOME_DE_CATEGORIA. Clearing first prevents duplicates if this is called again.
    ''' </summary>
    Private Sub LISTAR_todas_CATEGORIAS()

        Dim CategoriaF22 As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim Categorias As New List(Of String)
        Categorias = CategoriaF22.LISTAR_NOME_DE_CATEGORIA()
        ComboCategorias.Items.Clear()
        ComboCategorias.Items.Add("Todas")
        For Each item As String In Categorias
            ComboCategorias.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' The buttons and their matching menu items are enabled together, and only while exactly one
    ''' row is selected.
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
    ''' Fills the grid before the combo. Adding combo items selects nothing, so the per-category
    ''' load does not run until the user picks an entry.
    ''' </summary>
    Private Sub Fz02MenumICROCategoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA_GERAL()
        LISTAR_todas_CATEGORIAS()
    End Sub

    ''' <summary>
    ''' Opens the same editor used by EDITAR, but puts the literal "Novo" in the code label instead
    ''' of an existing code. The grid is reloaded after the dialog closes.
    ''' </summary>
    Private Sub NOVA_SUB_CATEGORIA()
        Dim F02SubCategoriaN2 As New F02SubCategoriaN2
        F02SubCategoriaN2.rodapeCodigoMicroCategoria.Text = "Novo"
        F02SubCategoriaN2.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        F02SubCategoriaN2.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        F02SubCategoriaN2.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub


    ''' <summary>
    ''' The edit button, the edit menu item and a double-click on the grid all route to EDITAR.
    ''' </summary>
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR()
    End Sub

    ''' <summary>
    ''' The delete button and the delete menu item both route to EXCLUIR.
    ''' </summary>
    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub RecarregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoAddNovo_Click(sender As Object, e As EventArgs) Handles botaoAddNovo.Click
        NOVA_SUB_CATEGORIA()
    End Sub

    Private Sub itemEditar_Click(sender As Object, e As EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub

    Private Sub itemExcluir_Click(sender As Object, e As EventArgs) Handles itemExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR()
    End Sub

    ''' <summary>
    ''' Opens the parent-category manager modally. Nothing is reloaded afterwards, so
    ''' ComboCategorias keeps the names it loaded when the form opened.
    ''' </summary>
    Private Sub GERIR_CATEGORIAS()
        Dim FrmMenuCategoriaSoN2 As New FrmMenuCategoriaSoN2
        FrmMenuCategoriaSoN2.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        FrmMenuCategoriaSoN2.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        FrmMenuCategoriaSoN2.ShowDialog()
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        GERIR_CATEGORIAS()
    End Sub

    Private Sub GERIRCATEGORIASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GERIRCATEGORIASToolStripMenuItem.Click
        GERIR_CATEGORIAS()
    End Sub

    ''' <summary>
    ''' Every change of selection re-queries the list. The name box is not applied on top of this
    ''' result.
    ''' </summary>
    Private Sub ComboCategorias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCategorias.SelectedIndexChanged
        CARREGAR_TABELA_POR_CATEGORIA()
    End Sub

    ''' <summary>
    ''' Every keystroke re-queries the list and repaints with one count call per row. The category
    ''' combo is not applied on top of this result.
    ''' </summary>
    Private Sub textoFiltro_TextChanged(sender As Object, e As EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub

    ''' <summary>
    ''' botaoNovo and botaoAddNovo both create a subcategory through NOVA_SUB_CATEGORIA.
    ''' </summary>
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        NOVA_SUB_CATEGORIA()
    End Sub

End Class
