' Lists products in a grid and acts on the selected row: edit, create, delete, deactivate, add
' stock, write off stock and reports. LISTAR_TODOS_SERVICOS is the one routine that refills the
' grid. The search box, the category combo, the buttons and each dialog that returns all call it
' again. The selected product's code is always read from column index 1 of the grid, so that
' column's position must stay the same. Most calls take the connection string from the
' rodapeConexaoPrincipal label, but the stock write-off and the stock correction use
' BUSCAR_STRING_DE_CONEXAO instead.
Imports Eldatix
Imports Torvalor.EmpresaGERAL
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Bunifu.Framework.DataGrid
Imports Bunifu.Framework.UI


Public Class FzMenuProdutoVDRG

    ''' <summary>
    ''' Fills the category filter combo, with "Todas" as the first entry followed by the category
    ''' names returned by ProdutoMicroCategoria27. The items are cleared first, so calling this
    ''' again does not duplicate entries.
    ''' </summary>
    Private Sub LISTAR_MICRO_CATEGORIAS()

        Dim Obj As New ProdutoMicroCategoria27(rodapeConexaoPrincipal.Text)

        comboCategoria.Items.Clear()

        Dim ListaDeCategorias As New List(Of String)

        comboCategoria.Items.Add("Todas")

        ListaDeCategorias = Obj.LISTAR_NOME_DE_CATEGORIA()
        For Each Item As String In ListaDeCategorias

            comboCategoria.Items.Add(Item)

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from ServicoParaMenu27.LISTAR_TODOS_PRODUTOS, which receives the search
    ''' text box and the category combo as filters. It is re-run after every change that may alter
    ''' the data or the filter.
    ''' </summary>
    Private Sub LISTAR_TODOS_SERVICOS()

        Dim ListaDeServicosParaMenu As New List(Of ServicoParaMenu27)

        ListaDeServicosParaMenu = ServicoParaMenu27.LISTAR_TODOS_PRODUTOS(rodapeConexaoPrincipal.Text, "P", textoNomeOuNif, comboCategoria)
        ' The old rows are removed before the new ones are added; without this, each refresh would
        ' append a second copy of the list.
        tabelaPRODUTOS.Rows.Clear()
        Dim Contador As Integer = 0
        For Each Item As ServicoParaMenu27 In ListaDeServicosParaMenu
            Contador += 1
            ' The first column is a running row number starting at 1, formatted by the helper with
            ' length argument 3. It is not the product code.
            Dim New1 As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 3)
            Dim New2 As String = Item.CodigoProduto
            Dim New3 As String = Item.Designacao
            Dim New4 As String = Item.NomeDaCategoria
            Dim New5 As String = Item.TaxaDoImpostoTexto
            Dim New6 As String = Item.PrecoDeVendaTexto

            ' Spaces are removed from the tax, retention and discount texts before they are shown.
            Dim New5Sem As String = Item.TaxaDoImpostoTexto.Replace(" ", "")
            Dim New3Sem As String = Item.TaxaRetencaoTexto.Replace(" ", "")
            Dim New11Sem As String = Item.TaxaDescontoTexto.Replace(" ", "")

            Dim New14 As String = Item.PrecoLiquidoTexto
            Dim New15 As String = Item.EstoqueActual

            ' The order of the grid columns is: row number, product code, designation, stock,
            ' category, sale price, discount, tax, net price, retention. This does not follow the
            ' order of the variable names. The code must stay at index 1, because every action
            ' reads it from Cells(1).
            tabelaPRODUTOS.Rows.Add(New1, New2, New3, New15, New4, New6, New11Sem, New5Sem, New14, New3Sem)
        Next
        ' Clears any automatic selection, so the actions that require exactly one selected row
        ' only run after the user picks a row.
        tabelaPRODUTOS.ClearSelection()

    End Sub

    Private Sub IR_PARA_EDICAO()

        ' The action runs only when exactly one row is selected; zero or several selected rows
        ' show the error instead.
        If tabelaPRODUTOS.SelectedRows.Count = 1 Then

            Dim InfoDoProduto As String = tabelaPRODUTOS.SelectedRows.Item(0).Cells(1).Value
            Dim Frm As New FrmProdutoVDRG

            Frm.rodapeCodigoProduto.Text = InfoDoProduto
            Frm.rodapeStringDeConexaoPrincipal.Text = rodapeConexaoPrincipal.Text
            ' ShowDialog blocks until the edit form closes, so the reload on the next line shows
            ' the saved changes.
            Frm.ShowDialog()
            LISTAR_TODOS_SERVICOS()

        Else
            Dim Msg As String = "Por favor seleccione um serviço para ser editado!"
            Dim Box As MessageBoxButtons = MessageBoxButtons.OK
            Dim Title As String = "JALNEVAN/Notificação"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, Title, Box, Icon)
        End If

    End Sub

    Private Sub IR_PARA_NOVO_REGISTO()


        Dim Frm As New FrmProdutoVDRG
        ' The form receives "Novo" in place of a product code to mark that a new record is being
        ' created.
        Frm.rodapeCodigoProduto.Text = "Novo"
        Frm.rodapeStringDeConexaoPrincipal.Text = rodapeConexaoPrincipal.Text
        Frm.ShowDialog()
        LISTAR_TODOS_SERVICOS()

    End Sub

    Private Sub IR_PARA_EXCLUSAO_DEFINITIVA()

        If tabelaPRODUTOS.SelectedRows.Count = 1 Then

            Dim InfoDoProduto As String = tabelaPRODUTOS.SelectedRows.Item(0).Cells(1).Value

            ' Deletes the product permanently through Produto27. Only a True result shows the
            ' confirmation and reloads the grid. On False nothing is shown and the grid keeps the
            ' old row.
            Dim Confirmacao As Boolean = Produto27.EXCLUIR_DEFINITIVAMENTE_UM_PRODUTO(rodapeConexaoPrincipal.Text, InfoDoProduto)

            If Confirmacao = True Then
                Dim Msg As String = "o Serviço foi excluído!"
                Dim Box As MessageBoxButtons = MessageBoxButtons.OK
                Dim Title As String = "JALNEVAN/Notificação"
                Dim Icon As MessageBoxIcon = MessageBoxIcon.Information
                MessageBox.Show(Msg, Title, Box, Icon)
                LISTAR_TODOS_SERVICOS()
            End If
        Else
            Dim Msg As String = "Por favor seleccione um serviço para ser excluído!"
            Dim Box As MessageBoxButtons = MessageBoxButtons.OK
            Dim Title As String = "JALNEVAN/Notificação"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, Title, Box, Icon)
        End If

    End Sub

    Private Sub IR_PARA_EXCLUSAO_PARA_RECICLAGEM()
        If tabelaPRODUTOS.SelectedRows.Count = 1 Then

            Dim InfoDoProduto As String = tabelaPRODUTOS.SelectedRows.Item(0).Cells(1).Value

            ' Same flow as the permanent delete, but it calls the recycle-bin variant. A False
            ' result likewise leaves the grid unchanged and shows no message.
            Dim Confirmacao As Boolean = Produto27.EXCLUIR_PARA_RECICLAGEM_UM_PRODUTO(rodapeConexaoPrincipal.Text, InfoDoProduto)

            If Confirmacao = True Then
                Dim Msg As String = "o Serviço foi enviado para reciclagem!"
                Dim Box As MessageBoxButtons = MessageBoxButtons.OK
                Dim Title As String = "JALNEVAN/Notificação"
                Dim Icon As MessageBoxIcon = MessageBoxIcon.Information
                MessageBox.Show(Msg, Title, Box, Icon)
                LISTAR_TODOS_SERVICOS()
            End If
        Else
            Dim Msg As String = "Por favor seleccione o serviço a ser enviado para reciclagem!"
            Dim Box As MessageBoxButtons = MessageBoxButtons.OK
            Dim Title As String = "JALNEVAN/Notificação"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, Title, Box, Icon)
        End If

    End Sub

    Private Sub IR_PARA_ADICIONAR_ESTOQUE()

        If tabelaPRODUTOS.SelectedRows.Count = 1 Then

            ' Adding stock requires the shared shift state to equal "ABERTO". UCase makes the
            ' comparison case-insensitive, so "aberto" also passes.
            If UCase(EstadoDaMinhaCaixaPT) = "ABERTO" Then

                Dim InfoDoProduto As String = tabelaPRODUTOS.SelectedRows.Item(0).Cells(1).Value

                Dim Frm As New FrmAddEstoque

                Frm.rodapeStringConexao.Text = rodapeConexaoPrincipal.Text
                Frm.rodapeusername.Text = rodapeUsername.Text
                Frm.rodapeCodigoProduto.Text = InfoDoProduto
                Frm.ShowDialog()
                LISTAR_TODOS_SERVICOS()
            Else

                Dim Msg As String = "Por favor, primeiro abra o turno!"
                Dim Box As MessageBoxButtons = MessageBoxButtons.OK
                Dim Title As String = "JALNEVAN/Notificação"
                Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
                MessageBox.Show(Msg, Title, Box, Icon)

            End If
        Else
            Dim Msg As String = "Por favor seleccione um produto a adicionar estoque!"
            Dim Box As MessageBoxButtons = MessageBoxButtons.OK
            Dim Title As String = "JALNEVAN/Notificação"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, Title, Box, Icon)
        End If

    End Sub

    Private Sub DAR_BAIXA_DE_ESTOQUE()

        If Me.tabelaPRODUTOS.SelectedRows.Count = 1 Then

            ' The stock is queried through LoteEstoque using BUSCAR_STRING_DE_CONEXAO, not the
            ' connection label used by the listing.
            Dim ItemDeEstoque As New LoteEstoque(BUSCAR_STRING_DE_CONEXAO)
            Dim IdDoProduto As String = Me.tabelaPRODUTOS.SelectedRows.Item(0).Cells(1).Value
            Dim NumeroDeItensEmStock As Integer = ItemDeEstoque.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(IdDoProduto)
            ' A write-off is only offered when current stock is positive. For example, a quantity
            ' of 0 or -2 shows the "no product in stock" error and opens no form.
            If NumeroDeItensEmStock > 0 Then

                Dim FrmAFazerBaixa As New FrmDarBaixa
                FrmAFazerBaixa.rodapeIdProduto.Text = IdDoProduto
                ' The current quantity is passed to the write-off form as text in its footer
                ' label, together with the product code and the connection string.
                FrmAFazerBaixa.rodapeExistencia.Text = NumeroDeItensEmStock
                FrmAFazerBaixa.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
                FrmAFazerBaixa.rodapeusername.Text = rodapeUsername.Text
                FrmAFazerBaixa.ShowDialog()

                Me.LISTAR_TODOS_SERVICOS()

            Else
                Dim Msg As String = "Não pode fazer baixa, porque não há produto no stock!"
                Dim Box As MessageBoxButtons = MessageBoxButtons.OK
                Dim Title As String = "JALNEVAN/Notificação"
                Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
                MessageBox.Show(Msg, Title, Box, Icon)
            End If

        Else
            Dim Msg As String = "Por favor, seleccione um produto!"
            Dim Box As MessageBoxButtons = MessageBoxButtons.OK
            Dim Title As String = "JALNEVAN/Notificação"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, Title, Box, Icon)
        End If

    End Sub

    Private Sub IR_PARA_RELATORIO_DE_BAIXA()

        If Me.tabelaPRODUTOS.SelectedRows.Count = 1 Then
            Dim IdDoProduto As String = Me.tabelaPRODUTOS.SelectedRows.Item(0).Cells(1).Value
            ABRIR_RELATORIO_DE_BAIXA(IdDoProduto)
        Else
            Dim Msg As String = "Por favor seleccione um produto!"
            Dim Box As MessageBoxButtons = MessageBoxButtons.OK
            Dim Title As String = "JALNEVAN/Notificação"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, Title, Box, Icon)
        End If

    End Sub

    Private Sub FzMenuProdutoVDRG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The categories are loaded before the first listing, because the listing reads the
        ' category combo as a filter.
        LISTAR_MICRO_CATEGORIAS()
        LISTAR_TODOS_SERVICOS()

    End Sub

    Private Sub botaoNovoProduto_Click(sender As Object, e As EventArgs) Handles botaoNovoProduto.Click

        IR_PARA_NOVO_REGISTO()

    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click

        IR_PARA_EDICAO()

    End Sub

    Private Sub notaoExcluir_Click(sender As Object, e As EventArgs) Handles notaoExcluir.Click
        IR_PARA_EXCLUSAO_DEFINITIVA()

    End Sub

    Private Sub botaoDesactivar_Click(sender As Object, e As EventArgs) Handles botaoDesactivar.Click
        IR_PARA_EXCLUSAO_PARA_RECICLAGEM()

    End Sub

    Private Sub botaoRelatorioProduto_Click(sender As Object, e As EventArgs) Handles botaoRelatorioProduto.Click

        Dim Frms As New FrtProdutosListaAAM01

        Frms.rodapeStringDeConexaoPrincipal.Text = Me.rodapeConexaoPrincipal.Text
        Frms.rodapeCaminhoDaLogo2.Text = Me.rodapeCaminhoDaLogo.Text
        Frms.rodapeUsername.Text = Me.rodapeUsername.Text

        Frms.ShowDialog()
    End Sub

    Private Sub RecarregarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarTabelaToolStripMenuItem.Click
        LISTAR_TODOS_SERVICOS()

    End Sub

    Private Sub tabelaPRODUTOS_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellDoubleClick
        IR_PARA_EDICAO()

    End Sub

    Private Sub botaoAdicionarEstoque_Click(sender As Object, e As EventArgs) Handles botaoAdicionarEstoque.Click
        IR_PARA_ADICIONAR_ESTOQUE()

    End Sub

    Private Sub textoNomeOuNif_TextChanged(sender As Object, e As EventArgs) Handles textoNomeOuNif.TextChanged
        ' Runs on every text change, so each keystroke in the search box triggers a new query and
        ' a full grid rebuild.
        LISTAR_TODOS_SERVICOS()

    End Sub

    Private Sub comboCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCategoria.SelectedIndexChanged
        LISTAR_TODOS_SERVICOS()

    End Sub

    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click
        LISTAR_TODOS_SERVICOS()

    End Sub

    ''' <summary>
    ''' Recalculates the stored stock quantity for every product currently in the grid. It takes the
    ''' current quantity from LoteEstoque and writes it through Produto27. Only the rows shown under
    ''' the active filter are processed.
    ''' </summary>
    Private Sub ExportandoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportandoToolStripMenuItem.Click

        Dim ItemDeEstoque As New LoteEstoque(BUSCAR_STRING_DE_CONEXAO)

        For Each linha As DataGridViewRow In tabelaPRODUTOS.Rows

            ' Skips the grid's placeholder row for new entries, which holds no product.
            If Not linha.IsNewRow Then

                Dim IdDoProduto As String = ""

                ' A row whose code cell is Nothing keeps the empty id.
                If linha.Cells(1).Value IsNot Nothing Then
                    IdDoProduto = linha.Cells(1).Value.ToString()
                End If

                Dim QuantidadeEmEstoque As Integer = ItemDeEstoque.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(IdDoProduto)

                Dim NumeroParaEnviar As Integer = QuantidadeEmEstoque

                ' Negative quantities are written as zero. For example, a computed -3 is stored as
                ' 0, while 5 is stored as 5.
                If QuantidadeEmEstoque < 0 Then
                    NumeroParaEnviar = 0
                End If

                Produto27.ACTUALIZAR_QUANTIDADE_EM_ESTOQUE_PARA_CORRECCAO_PROGRAMADOR(BUSCAR_STRING_DE_CONEXAO, IdDoProduto, NumeroParaEnviar)

            End If
        Next


        ' After all rows are written, a completion message is shown and the grid is reloaded, so
        ' the stock column shows the written values.
        MessageBox.Show("CONCLUÍDO!")
        LISTAR_TODOS_SERVICOS()

    End Sub

    Private Sub botaoGerircategorias_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoGerircategorias.LinkClicked
        ABRIR_CATEGORIA_DE_PRODUTOS()

    End Sub

    Private Sub botaoDarBaixa_Click(sender As Object, e As EventArgs) Handles botaoDarBaixa.Click

        DAR_BAIXA_DE_ESTOQUE()

    End Sub

    Private Sub RelatórioDesteProdutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDesteProdutoToolStripMenuItem.Click

        IR_PARA_RELATORIO_DE_BAIXA()

    End Sub

    Private Sub RelatórioDeTodosProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDeTodosProdutosToolStripMenuItem.Click

        ABRIR_RELATORIO_DE_BAIXA("Todos")

    End Sub
End Class
