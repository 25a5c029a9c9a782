' Shows product categories in a grid, filters them by name, opens an editor dialog to add or
' change a category, and deletes the selected one. Both loaders fill the grid from
' CategoriaProdutos22.Listar_Todas_Categorias, leave out the default category (code "0" or name
' "GERAL"), and then call PINTAR_TABELA_INSERCAO to colour the rows. The connection string and
' test flag are held in the footer labels rodapeStringDeConexao and rodapeEstamosEmTeste, and are
' copied into each editor form before it opens. After a dialog closes or a deletion succeeds, the
' grid is rebuilt so it matches the stored data.
Imports System.Drawing.Color

Public Class FrmMenuCategoriaSoN2

    ''' <summary>
    ''' Colours each grid row after a load. A row whose status column reads "Excluído" turns red.
    ''' Otherwise the row turns green when the product count for its code is above zero, and black
    ''' when it is zero.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim Estilo As New DataGridViewCellStyle
        Dim total_de_linhas As Integer = Tabela.Rows.Count
        Dim C As Integer
        Dim COR As System.Drawing.Color

        For C = 0 To total_de_linhas - 1
            ' Column 5 is the status column filled by both loaders, and column 1 holds the
            ' category code that is passed to the count query.
            Dim celula_principal_3 As Integer = 5 'ESTADO

            COR = Drawing.Color.Black

            Dim Valor As String = Tabela.Rows(C).Cells(celula_principal_3).Value

            If Valor = "Excluído" Then
                COR = Red
            Else
                ' A new ProdutoMicroCategoria22 is built and queried for every row that is not
                ' marked "Excluído", so the number of calls grows with the number of rows.
                Dim OBJECTO As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)

                Dim chave_resgate As String = Tabela.Rows(C).Cells(1).Value
                Dim numero As Integer = OBJECTO.QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(chave_resgate)

                If numero > 0 Then
                    COR = Green

                Else
                    COR = Black

                End If

            End If


            ' The same colour is set on all six columns so the whole row reads as one state.
            Tabela.Rows(C).Cells(0).Style.ForeColor = COR
            Tabela.Rows(C).Cells(1).Style.ForeColor = COR
            Tabela.Rows(C).Cells(2).Style.ForeColor = COR
            Tabela.Rows(C).Cells(3).Style.ForeColor = COR
            Tabela.Rows(C).Cells(4).Style.ForeColor = COR
            Tabela.Rows(C).Cells(5).Style.ForeColor = COR


        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every category without a name filter. Columns are: sequence number,
    ''' code, name, "Sim"/"Não" expiry flag, parent category name, and status.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()
        Dim OBJECTO As CategoriaProdutos22

        OBJECTO = New CategoriaProdutos22(rodapeStringDeConexao.Text)

        Dim consulta As New List(Of CategoriaProdutos22)
        ' An empty restriction string asks the list method for all categories.
        consulta = OBJECTO.Listar_Todas_Categorias("")
        Dim numero As Integer

        Tabela.Rows.Clear()
        numero = 0
        Dim Total_de_registos As Double = 0


        For Each Produto As CategoriaProdutos22 In consulta

            ' The counter advances only for rows that pass the default filter, so a skipped default
            ' uses up no number.
            Dim sn As String

            Dim CODIGO_PRODUTO As String = Produto.Codigo_Categoria
            Dim NOME_PRODUTO As String = Produto.Designacao

            Dim PODE_TER_DATA_DE_EXPIRACAO As String = "Não"
            Dim ESTADO_REGISTO As String = "Normal"

            Dim NOME_SUPER_CATEGORIA As String = Produto.Nome_Super_Categoria

            If Produto.Expira Then PODE_TER_DATA_DE_EXPIRACAO = "Sim"

            ' Both tests are evaluated because And does not short-circuit. For example, with
            ' categories ("0", "Geral"), ("A1", "Bebidas") and ("B2", "Frutas"), only the last two
            ' are added, numbered from 1 and 2.
            If (UCase(CODIGO_PRODUTO) <> "0") And (UCase(NOME_PRODUTO) <> "GERAL") Then
                numero = numero + 1
                sn = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numero, 2)
                Tabela.Rows.Add(sn, CODIGO_PRODUTO, NOME_PRODUTO, PODE_TER_DATA_DE_EXPIRACAO, NOME_SUPER_CATEGORIA, ESTADO_REGISTO)
            End If

        Next
        Tabela.ClearSelection()

        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Works like CARREGAR_TABELA_GERAL, but keeps only the categories whose designation contains
    ''' the text typed in textoFiltro.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME()
        Dim OBJECTO As CategoriaProdutos22

        OBJECTO = New CategoriaProdutos22(rodapeStringDeConexao.Text)

        Dim consulta As New List(Of CategoriaProdutos22)

        ' Each single quote in the typed text is doubled before the text is placed inside the
        ' quoted LIKE pattern. Empty text gives '%%', which matches every non-null designation.
        Dim Restricao As String = " AND C.Designacao LIKE '%" & Replace(textoFiltro.Text, "'", "''") & "%'"

        consulta = OBJECTO.Listar_Todas_Categorias(Restricao)
        Dim numero As Integer

        Tabela.Rows.Clear()
        numero = 0
        Dim Total_de_registos As Double = 0


        For Each Produto As CategoriaProdutos22 In consulta

            ' The number is taken from numero + 1 before the filter runs. Because numero rises
            ' only when a row is added, the shown numbers still run without gaps.
            Dim sn As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numero + 1, 2)

            Dim CODIGO_PRODUTO As String = Produto.Codigo_Categoria
            Dim NOME_PRODUTO As String = Produto.Designacao

            Dim PODE_TER_DATA_DE_EXPIRACAO As String = "Não"
            Dim ESTADO_REGISTO As String = "Normal"

            Dim NOME_SUPER_CATEGORIA As String = Produto.Nome_Super_Categoria

            If Produto.Expira Then PODE_TER_DATA_DE_EXPIRACAO = "Sim"

            If (UCase(CODIGO_PRODUTO) <> "0") And (UCase(NOME_PRODUTO) <> "GERAL") Then
                numero = numero + 1
                Tabela.Rows.Add(sn, CODIGO_PRODUTO, NOME_PRODUTO, PODE_TER_DATA_DE_EXPIRACAO, NOME_SUPER_CATEGORIA, ESTADO_REGISTO)
            End If

        Next
        Tabela.ClearSelection()

        PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub CARREGAR_TABELA_POR_CATEGORIA()

    End Sub

    ''' <summary>
    ''' Opens the editor for the one selected row, passing its code so the dialog loads that
    ''' category, and then refreshes the grid.
    ''' </summary>
    Private Sub EDITAR()
        If Tabela.SelectedRows.Count() = 1 Then
            Dim codigo_Cat As String = CType(Tabela.SelectedRows(0).Cells(1).Value, String)

            ' The default category is refused here, matching the filter the loaders apply, so it
            ' cannot be edited even if it appears in the grid.
            If (codigo_Cat <> "0") And (UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL") Then
                Dim frm As F02CategoriaProdutoSoN2 = New F02CategoriaProdutoSoN2
                frm.rodapeCodigoCategoria.Text = codigo_Cat
                frm.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text

                frm.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
                ' ShowDialog blocks until the editor closes, so the reload below sees any saved
                ' change.
                frm.ShowDialog()
                ' This reloads with the name filter when textoFiltro holds text, so the rows shown
                ' still match it.
                If textoFiltro.Text = "" Then CARREGAR_TABELA_GERAL() Else CARREGAR_TABELA_POR_NOME()
            Else
                Dim Mensagem As String
                Mensagem = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
        Else
            Dim Mensagem As String
            Mensagem = "Por favor seleccione um Registo!" & vbNewLine &
                "Tente novamente."
            MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the one selected non-default category after a Yes/No confirmation. The Boolean
    ''' returned by CategoriaProdutos22.EXCLUIR decides which message is shown.
    ''' </summary>
    Private Sub EXCLUIR()
        If Tabela.SelectedRows.Count() = 1 Then
            Dim codigo_Cat As String = CType(Tabela.SelectedRows(0).Cells(1).Value, String)

            If (codigo_Cat <> "0") And (UCase(Tabela.SelectedRows(0).Cells(2).Value) <> "GERAL") Then
                If MessageBox.Show("Tem certeza de que deseja excluir esta categoria?", "Confirmação de eliminação", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim aviso As Boolean
                    Dim Objecto As CategoriaProdutos22 = New CategoriaProdutos22(rodapeStringDeConexao.Text)
                    aviso = Objecto.EXCLUIR(codigo_Cat)

                    If aviso = True Then
                        Dim Mensagem As String
                        Mensagem = "A categoria foi excluída com sucesso!"
                        MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' On success, the unfiltered list is reloaded. On failure, the grid is
                        ' left unchanged.
                        CARREGAR_TABELA_GERAL()
                    Else
                        Dim Mensagem As String
                        Mensagem = "A operação não foi bem sucedida!" & vbNewLine &
                    "Tente novamente."
                        MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    End If


                End If
            Else
                Dim Mensagem As String
                Mensagem = "Esta é uma categoria padrã, não pode ser excluída"
                MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
        Else
            Dim Mensagem As String
            Mensagem = "Por favor seleccione um regi!" & vbNewLine &
                "Tente novamente."
            MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If

    End Sub

    Private Sub LISTAR_todas_CATEGORIAS()

    End Sub

    ''' <summary>
    ''' Shows the status strip only when rodapeEstamosEmTeste parses as True.
    ''' </summary>
    Private Sub CONTROLO_DE_VISIBILIDADE()
        '----------------------------------------
        'ESTAMOS SIMULANDO EM AMBIENTE DE TESTE SE FALSO INABILITAMOS CAMPOS DESNECESSÁRIOS PARA O AMBIENTE DE PRODUCAO
        Dim teste As Boolean = False

        ' Text that CBool cannot convert raises an exception, which is swallowed. teste then stays
        ' False and the strip stays hidden.
        Try
            teste = CBool(rodapeEstamosEmTeste.Text)

        Catch ex As Exception

        End Try

        StatusStrip1.Visible = teste
        '--------------------------------------
    End Sub

    ''' <summary>
    ''' Loads the grid first and then applies visibility. rodapeEstamosEmTeste must already hold its
    ''' text when the form loads.
    ''' </summary>
    Private Sub FrmMenuCategoriaSoN1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA_GERAL()
        LISTAR_todas_CATEGORIAS()
        CONTROLO_DE_VISIBILIDADE()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        Dim frm As F02CategoriaProdutoSoN2 = New F02CategoriaProdutoSoN2
        ' "Novo" in the code label tells the editor to create a category instead of loading one.
        ' The same steps appear in botaoAddNovo_Click.
        frm.rodapeCodigoCategoria.Text = "Novo"

        frm.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        frm.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        frm.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR()
    End Sub

    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub botaoAddNovo_Click(sender As Object, e As EventArgs) Handles botaoAddNovo.Click
        Dim frm As F02CategoriaProdutoSoN2 = New F02CategoriaProdutoSoN2
        frm.rodapeCodigoCategoria.Text = "Novo"
        frm.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        frm.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        frm.ShowDialog()
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub itemEditar_Click(sender As Object, e As EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub

    Private Sub itemExcluir_Click(sender As Object, e As EventArgs) Handles itemExcluir.Click
        EXCLUIR()
    End Sub

    Private Sub RecarregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Edit and delete are enabled only when exactly one row is selected, the same condition that
    ''' EDITAR and EXCLUIR check before acting.
    ''' </summary>
    Private Sub Tabela_CellClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        If Tabela.SelectedRows.Count() = 1 Then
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

    Private Sub textoFiltro_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Reruns the name query on every change to the filter text, so each keystroke rebuilds and
    ''' recolours the grid.
    ''' </summary>
    Private Sub textoFiltro_TextChanged_1(sender As Object, e As EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub

    Private Sub Tabela_CellDoubleClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR()
    End Sub
End Class
