''' <summary>
''' Lists records from ServicoParaMenu27 in the tabelaPRODUTOS grid, filtered by the category combo
''' and the textoNomeOuNif box, and runs create, edit, permanent delete and send-to-recycling
''' actions on the selected row. Every data call uses the connection string held in
''' rodapeConexaoPrincipal.Text, and that same text is copied into each child form opened from here.
''' On load the combo is filled before the grid. Each action that changes data ends by calling
''' LISTAR_TODOS_SERVICOS so the grid is rebuilt. The selected row's code is always read back from
''' grid column 1.
''' </summary>
Public Class FzMenuProdutoPSRG
    '===================================================================================================
    Private Sub LISTAR_MICRO_CATEGORIAS()
        Dim classeMicroCategoria As New ProdutoMicroCategoria27(rodapeConexaoPrincipal.Text)
        ' The combo is cleared before refilling, so calling this again does not duplicate the
        ' entries.
        Me.comboCategoria.Items.Clear()

        Dim LISTA As New List(Of String)

        ' "Todas" is added first, so it always sits at index 0 ahead of the category names.
        Me.comboCategoria.Items.Add("Todas")

        LISTA = classeMicroCategoria.LISTAR_NOME_DE_CATEGORIA()

        For Each item As String In LISTA
            Me.comboCategoria.Items.Add(item)
        Next

    End Sub
    '===================================================================================================
    Private Sub LISTAR_TODOS_SERVICOS()
        Dim LISTA As New List(Of ServicoParaMenu27)
        ' The text box and combo controls themselves are passed, so the filter uses whatever they
        ' hold at the moment of the call, together with the flag "S".
        LISTA = ServicoParaMenu27.LISTAR_TODOS_PRODUTOS(rodapeConexaoPrincipal.Text, "S", textoNomeOuNif, comboCategoria)
        ' Rows are cleared first, so every call rebuilds the grid instead of appending to it.
        Me.tabelaPRODUTOS.Rows.Clear()
        Dim contador As Integer = 0

        For Each produto In LISTA
            contador += 1

            ' The running counter becomes the row number at a fixed length of 3; the first product
            ' gets contador 1.
            Dim Numero = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)
            Dim Codigo = produto.CodigoProduto
            Dim Designacao = produto.Designacao
            Dim Categoria = produto.NomeDaCategoria

            Dim PrecoDeVenda = produto.TaxaDoImpostoTexto
            Dim Preco = produto.PrecoDeVendaTexto

            ' Spaces are stripped from the three rate texts only; Preco and PrecoLiquido are shown
            ' as returned.
            Dim TaxaDoImpostoTexto = produto.TaxaDoImpostoTexto.Replace(" ", "")
            Dim TaxaDoRetencaoTexto = produto.TaxaRetencaoTexto.Replace(" ", "")
            Dim TaxaDoDescontoTexto = produto.TaxaDescontoTexto.Replace(" ", "")
            Dim PrecoLiquido = produto.PrecoLiquidoTexto

            ' The column order is number, code, designation, category, price, discount, tax, net
            ' price and retention. Code must stay in column 1 because the edit and delete methods
            ' read it from there.
            Me.tabelaPRODUTOS.Rows.Add(New Object() {Numero, Codigo, Designacao, Categoria, Preco, TaxaDoDescontoTexto, TaxaDoImpostoTexto, PrecoLiquido, TaxaDoRetencaoTexto})

        Next

        ' Selection is cleared after a reload, so the user must pick a row again before editing or
        ' deleting.
        Me.tabelaPRODUTOS.ClearSelection()
    End Sub

    '===================================================================================================
    Private Sub IR_PARA_EDICAO()
        ' Exactly one selected row is required; zero rows or several rows fall through to the
        ' error message.
        If Me.tabelaPRODUTOS.SelectedRows.Count = 1 Then

            Dim codigo As String = Me.tabelaPRODUTOS.SelectedRows(0).Cells(1).Value

            Dim formExibirRegistoEmTela As New FrmProdutosPSRG
            formExibirRegistoEmTela.rodapeCodigoProduto.Text = codigo
            formExibirRegistoEmTela.rodapeStringDeConexaoPrincipal.Text = rodapeConexaoPrincipal.Text
            ' ShowDialog blocks until the child form closes, so the reload on the next line picks
            ' up whatever was saved there.
            formExibirRegistoEmTela.ShowDialog()
            LISTAR_TODOS_SERVICOS()
        Else
            Dim Mensagem As String = "Por favor seleccione um serviço para ser editado!"
            MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    '===================================================================================================
    Private Sub IR_PARA_NOVO_REGISTO()
        Dim formExibirRegistoEmTela As New FrmProdutosPSRG
        ' The literal "Novo" is passed in place of a product code.
        formExibirRegistoEmTela.rodapeCodigoProduto.Text = "Novo"
        formExibirRegistoEmTela.rodapeStringDeConexaoPrincipal.Text = rodapeConexaoPrincipal.Text
        formExibirRegistoEmTela.ShowDialog()
        LISTAR_TODOS_SERVICOS()
    End Sub
    '===================================================================================================
    Private Sub IR_PARA_EXCLUSAO_DEFINITIVA()

        If Me.tabelaPRODUTOS.SelectedRows.Count = 1 Then

            Dim codigo As String = Me.tabelaPRODUTOS.SelectedRows(0).Cells(1).Value

            Dim CONFIRMACAO As Boolean = False

            ' The grid is reloaded only when the call returns True; on False nothing is shown and
            ' the grid is left as it was.
            CONFIRMACAO = Produto27.EXCLUIR_DEFINITIVAMENTE_UM_PRODUTO(rodapeConexaoPrincipal.Text, codigo)

            If CONFIRMACAO = True Then
                Dim Mensagem As String = "o Serviço foi excluído!"
                MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LISTAR_TODOS_SERVICOS()
            End If
        Else
            Dim Mensagem As String = "Por favor seleccione um serviço para ser excluído!"
            MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    '===================================================================================================
    Private Sub IR_PARA_EXCLUSAO_PARA_RECICLAGEM()

        If Me.tabelaPRODUTOS.SelectedRows.Count = 1 Then

            Dim codigo As String = Me.tabelaPRODUTOS.SelectedRows(0).Cells(1).Value

            Dim CONFIRMACAO As Boolean = False

            ' This uses a different Produto27 call from permanent deletion, with the same rule
            ' that only a True result reloads the grid.
            CONFIRMACAO = Produto27.EXCLUIR_PARA_RECICLAGEM_UM_PRODUTO(rodapeConexaoPrincipal.Text, codigo)

            If CONFIRMACAO = True Then
                Dim Mensagem As String = "o Serviço foi enviado para reciclagem!"
                MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LISTAR_TODOS_SERVICOS()
            End If
        Else
            Dim Mensagem As String = "Por favor seleccione o serviço a ser enviado para reciclagem!"
            MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    '===================================================================================================
    Private Sub FzMenuProdutoPSRG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo is filled before listing because LISTAR_TODOS_SERVICOS reads comboCategoria.
        LISTAR_MICRO_CATEGORIAS()
        LISTAR_TODOS_SERVICOS()
    End Sub
    '===================================================================================================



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

    Private Sub RecarregarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarTabelaToolStripMenuItem.Click
        LISTAR_TODOS_SERVICOS()
    End Sub

    Private Sub botaoRelatorioProduto_Click(sender As Object, e As EventArgs) Handles botaoRelatorioProduto.Click
        ' The report form receives copies of the connection string, logo path and username. The
        ' grid is not reloaded after it closes.
        Dim formularioParaImprimir As New FrtProdutosListaAAM01

        formularioParaImprimir.rodapeStringDeConexaoPrincipal.Text = rodapeConexaoPrincipal.Text
        formularioParaImprimir.rodapeCaminhoDaLogo2.Text = rodapeCaminhoDaLogo.Text
        formularioParaImprimir.rodapeUsername.Text = rodapeUsername.Text
        formularioParaImprimir.ShowDialog()
    End Sub

    Private Sub tabelaPRODUTOS_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellDoubleClick
        ' This follows the same path as the edit button, so a double click still needs exactly one
        ' selected row.
        IR_PARA_EDICAO()
    End Sub

    Private Sub comboCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCategoria.SelectedIndexChanged
        LISTAR_TODOS_SERVICOS()
    End Sub

    Private Sub textoNomeOuNif_TextChanged(sender As Object, e As EventArgs) Handles textoNomeOuNif.TextChanged
        ' Every keystroke runs a full reload through ServicoParaMenu27.
        LISTAR_TODOS_SERVICOS()
    End Sub

    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click
        ' The search button runs the same listing that combo and text changes already trigger.
        LISTAR_TODOS_SERVICOS()
    End Sub
End Class
