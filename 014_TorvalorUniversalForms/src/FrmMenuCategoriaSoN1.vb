' Lists product micro-categories in the grid Tabela, lets the user add, edit or delete them, and
' filters the list by name as the user types. Both loaders rebuild the rows from a
' ProdutoMicroCategoria22 list and then recolour them with PINTAR_TABELA_INSERCAO. Every data
' object is built from the connection string held in the footer label rodapeStringDeConexao. That
' string is also passed to the F02MicroCategoriaProdutoSoN1 dialog, together with the test flag.
' Edit and delete act on the single selected row, reading its code from column 1, its name from
' column 2 and its linked-product count from column 4.
Imports System.Data.SqlClient
Imports Bunifu
Imports Bunifu.Framework.OOP
Imports Bunifu.Framework.Lib
Imports Bunifu.Framework.UI
Public Class FrmMenuCategoriaSoN1
    ''' <summary>
    ''' Colours columns 0 to 3 of every row green when its link count in column 4 is above zero, and
    ''' black otherwise, so categories in use stand out. For example, a row with 3 links gets green
    ''' text and a row with 0 stays black. Column 4 keeps its default colour.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim defaultStyle As New DataGridViewCellStyle
        Dim totalRegisto As Integer = Tabela.Rows.Count
        For i As Integer = 0 To totalRegisto - 1
            Dim COR_FONTE As Color = Color.Black
            Dim objecto = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
            ' Column 4 holds the Ligacoes value written by the loaders, and it is converted to
            ' Integer here.
            Dim LIGACOES As Integer = Tabela.Rows(i).Cells(4).Value
            If LIGACOES > 0 Then
                COR_FONTE = Color.Green
            Else
                COR_FONTE = Color.Black
            End If
            Tabela.Rows(i).Cells(0).Style.ForeColor = COR_FONTE
            Tabela.Rows(i).Cells(1).Style.ForeColor = COR_FONTE
            Tabela.Rows(i).Cells(2).Style.ForeColor = COR_FONTE
            Tabela.Rows(i).Cells(3).Style.ForeColor = COR_FONTE
        Next
    End Sub
    ''' <summary>
    ''' Fetches every category, clears the grid and adds one row per category. The default category
    ''' is left out: code "0", or the name GERAL in any letter case. After that it recolours the
    ''' rows and resets the button state.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()
        Dim objecto As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim lista As New List(Of ProdutoMicroCategoria22)()
        lista = objecto.Listar_Todas_Categorias()

        Tabela.Rows.Clear()
        Dim ordem As Integer = 0
        For Each objCategoria As ProdutoMicroCategoria22 In lista

            Dim totalAux As Double = 0
            ' The counter grows for every category, including the default one skipped below, so a
            ' skipped category leaves a gap in the numbering of the first column.
            ordem = ordem + 1
            Dim ordem_string As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ordem, 2)
            Dim codigo As String = objCategoria.Codigo_micro_Categoria
            Dim designacao As String = objCategoria.Designacao
            Dim expira As String = "Não"
            Dim tipo As String = "Normal"
            Dim nome_Categoria As String = objCategoria.Nome_Categoria
            Dim muletiplicador As String = objCategoria.Nome_super_Categoria
            Dim LIGACOES As Integer = objCategoria.Ligacoes
            ' Expira is shown as the text "Sim" or "Não" rather than as a boolean.
            If objCategoria.Expira = True Then
                expira = "Sim"
            End If

            ' Because the default category is never added, it cannot be selected from this grid.
            ' EDITAR and EXCLUIR still repeat the same test.
            If codigo <> "0" And UCase(designacao) <> "GERAL" Then
                Tabela.Rows.Add(ordem_string, codigo, designacao, expira, LIGACOES)
            End If
        Next
        ' Clearing the selection before DEFINIR_VISIBILIDADE runs means edit and delete stay
        ' disabled until the user picks a row. Colouring must come after the rows are added,
        ' because it walks the current rows.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
        DEFINIR_VISIBILIDADE()
    End Sub
    ''' <summary>
    ''' Same row building as the general load, but it asks for categories whose Designacao contains
    ''' the filter text. Unlike the general load it does not call DEFINIR_VISIBILIDADE, so the
    ''' buttons keep whatever state they had before the rows were replaced.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME()
        Dim objecto As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim lista As New List(Of ProdutoMicroCategoria22)()
        ' Single quotes are doubled so a name containing an apostrophe stays inside the SQL
        ' literal. For example, typing O'Neil gives " AND Designacao LIKE '%O''Neil%'". An empty
        ' box gives LIKE '%%', which matches every non-null Designacao.
        Dim coniante_pesquisa = " AND Designacao LIKE '%" & textoFiltro.Text.Replace("'", "''") & "%'"
        lista = objecto.Listar_Todas_Categorias_Por_Nome_Aproximado(coniante_pesquisa)

        Tabela.Rows.Clear()
        Dim ordem As Integer = 0
        For Each objCategoria As ProdutoMicroCategoria22 In lista

            Dim totalAux As Double = 0
            ordem = ordem + 1
            Dim ordem_string As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ordem, 2)
            Dim codigo As String = objCategoria.Codigo_micro_Categoria
            Dim designacao As String = objCategoria.Designacao
            Dim expira As String = "Não"
            Dim tipo As String = "Normal"
            Dim nome_Categoria As String = objCategoria.Nome_Categoria
            Dim muletiplicador As String = objCategoria.Nome_super_Categoria
            Dim LIGACOES As Integer = objCategoria.Ligacoes
            If objCategoria.Expira = True Then
                expira = "Sim"
            End If

            If codigo <> "0" And UCase(designacao) <> "GERAL" Then
                Tabela.Rows.Add(ordem_string, codigo, designacao, expira, LIGACOES)
            End If
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub
    ''' <summary>
    ''' The toolbar buttons and the context-menu items for edit and delete are enabled only when
    ''' exactly one row is selected. This runs after the general load and on every grid click.
    ''' </summary>
    Private Sub DEFINIR_VISIBILIDADE()
        If Tabela.SelectedRows.Count = 1 Then
            'Podemos editar, eliminar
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
    ''' Opens the category dialog for the selected code and waits for it to close. It then reloads
    ''' the full list whether or not anything changed, so any text filter in effect stops applying
    ''' to the grid.
    ''' </summary>
    Private Sub EDITAR()
        If Tabela.SelectedRows.Count = 1 Then
            ' Sou obrigado a validar para não permitir editar registos padrões
            Dim codigo As String = Tabela.SelectedRows(0).Cells(1).Value
            ' This guard repeats the loader's default-category test, comparing the name
            ' upper-cased.
            If codigo <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                Dim objecto As New F02MicroCategoriaProdutoSoN1()
                objecto.rodapeCodigoMicroCategoria.Text = codigo
                objecto.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                objecto.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
                objecto.ShowDialog()
                CARREGAR_TABELA_GERAL()
            Else
                Dim MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO As String
                MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO As String
            MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO = "Por favor seleccione um Registo!" & vbCrLf &
                "Tente novamente."
            MessageBox.Show(MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Deletion needs all of the following: exactly one selected row, a link count of zero or less,
    ''' a row that is not the default category, and a Yes in the confirmation box. Answering No does
    ''' nothing.
    ''' </summary>
    Private Sub EXCLUIR()
        If Tabela.SelectedRows.Count = 1 Then
            ' Sou obrigado a validar para não permitir editar registos padrões
            Dim codigo As String = Tabela.SelectedRows(0).Cells(1).Value
            Dim ligacoes As Integer = Tabela.SelectedRows(0).Cells(4).Value
            If ligacoes <= 0 Then ' Isto significa que não existe nenhum produto associado a esta categoria
                If codigo <> "0" And UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL" Then
                    If MessageBox.Show("Tem certeza de que deseja excluir esta categoria?", "Confirmação de eliminação", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Dim objecto = New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                        ' If the call succeeds, the list is reloaded. If it fails, an error is
                        ' shown and the grid is left as it was.
                        Dim resultado = objecto.EXCLUIR(codigo)
                        If resultado = True Then
                            Dim MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO As String
                            MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO = "A categoria foi excluída com sucesso!"
                            MessageBox.Show(MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            CARREGAR_TABELA_GERAL()
                        Else
                            Dim MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO As String
                            MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO = "A operação não foi bem sucedida!" & vbCrLf &
                                "Tente novamente."
                            MessageBox.Show(MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    Dim MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO As String
                    MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO = "Esta é uma categoria padrã, não pode ser excluída"
                    MessageBox.Show(MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' E certo que existem produtos com ligacao a esta categoria, portanto não pode eliminar
                Dim MESSAGEM_AVISO_1 As String = ""
                ' The wording depends on the count. A count of 1 gives the singular sentence; a
                ' count of 4 gives "Notamos que existem 4 produtos desta categoria!".
                If ligacoes = 1 Then
                    MESSAGEM_AVISO_1 = "Notamos que existe um produto desta categoria!"
                Else
                    MESSAGEM_AVISO_1 = "Notamos que existem " & ligacoes & " produtos desta categoria!"
                End If
                Dim MESSAGEM_AVISO_2 As String = "Portanto, não pode eliminar esta categoria."
                Dim mensagem_final = MESSAGEM_AVISO_1 & vbCrLf & vbCrLf & MESSAGEM_AVISO_2
                MessageBox.Show(mensagem_final, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO As String
            MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO = "Por favor seleccione um regi!" & vbCrLf &
                "Tente novamente."
            MessageBox.Show(MESSAGEM_O_CAMPO_EMAIL_DEVE_SER_PREENCHIDO, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' The grid is filled as soon as the form loads.
    ''' </summary>
    Private Sub FrmMenuCategoriaSoN1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA_GERAL()
    End Sub
    ''' <summary>
    ''' Opens the same dialog used for editing, but puts the text "Novo" in its code label instead
    ''' of a category code. It passes the same connection string and test flag, then reloads the
    ''' full list after the dialog closes.
    ''' </summary>
    Private Sub ADICIONAR_NOVA_CATEGORIA()
        Dim objecto As New F02MicroCategoriaProdutoSoN1()
        objecto.rodapeCodigoMicroCategoria.Text = "Novo"
        objecto.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        objecto.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        objecto.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR()
    End Sub
    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub
    Private Sub RecarregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub
    Private Sub itemExcluir_Click(sender As Object, e As EventArgs) Handles itemExcluir.Click
        EXCLUIR()
    End Sub
    Private Sub itemEditar_Click(sender As Object, e As EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub
    Private Sub botaoAddNovo_Click(sender As Object, e As EventArgs) Handles botaoAddNovo.Click
        ADICIONAR_NOVA_CATEGORIA()
    End Sub
    ''' <summary>
    ''' Each change of text queries the database again through the name search.
    ''' </summary>
    Private Sub textoFiltro_TextChanged(sender As Object, e As EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        ADICIONAR_NOVA_CATEGORIA()
    End Sub
    ''' <summary>
    ''' EDITAR reads the current selection, not the clicked cell passed in e.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR()
    End Sub
    ''' <summary>
    ''' Both the grid click and the cell click refresh the button state, since either can change the
    ''' selection.
    ''' </summary>
    Private Sub Tabela_Click(sender As Object, e As EventArgs) Handles Tabela.Click
        DEFINIR_VISIBILIDADE()
    End Sub
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        DEFINIR_VISIBILIDADE()
    End Sub
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
