''' <summary>
''' Shows one sale item as a row, taking its data from the rodape controls that the host must fill
''' before Load fires. On load it formats price, quantity and total from those values. The quantity
''' link opens an edit dialog and then reloads the item from its stored detail record. The delete
''' link removes the item after a confirmation. Both actions raise ItemModificado so the host can
''' refresh its totals.
''' </summary>
Public Class FzLinhaDoCexto
    Public Event ItemModificado As EventHandler

    ''' <summary>
    ''' The total is computed locally from the two text fields, with no lookup. For example, a unit
    ''' price of 2.5 and a quantity of 4 give a total of 10, and the quantity label shows "4 Un".
    ''' </summary>
    Private Sub CARREGAR_E_ESCREVER_ESTATICO()

        ' Text converts implicitly to Double, so non-numeric text throws here. Parsing follows the
        ' current culture.
        Dim PU As Double = rodapePrecoUnitario.Text
        Dim QUANTIDADE As Double = rodapeQuantidade.Text
        Dim TOTAL As Double = PU * QUANTIDADE
        Dim preco_unitario As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(PU, False, "", 4)
        Dim quantidade_string As String = $"{QUANTIDADE} Un"
        Dim preco_total As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(TOTAL, False, "", 4)
        textoPrecoUnitario.Text = preco_unitario
        textoQuantidade.Text = quantidade_string
        textoPrecoTotal.Text = preco_total

    End Sub
    ''' <summary>
    ''' Re-reads the detail by its code so the labels show the stored quantity and the total with
    ''' discount and VAT. The unit price label is left as it was.
    ''' </summary>
    Private Sub CARREGAR_E_ESCREVER_DINAMICO()
        Dim CODIGO_DETALHE As String = rodapeCodigoDetalhe.Text
        Dim DETALHE As New DetalheVendaResumo

        DETALHE = DetalheVendaResumo.BUSCAR_UM_DETALHE_DE_VENDA_POR_CODIGO11(CODIGO_DETALHE)

        Dim QUANTIDADE_STRING As String = DETALHE.Quantidade
        Dim TOTAL_STRING As String = DETALHE.PrecoTotalComDescontoComIVA

        textoQuantidade.Text = QUANTIDADE_STRING
        textoPrecoTotal.Text = TOTAL_STRING

    End Sub
    ''' <summary>
    ''' Copies the row's sale, detail, product, item type, document type and retention values into
    ''' the dialog's fields, which that form needs.
    ''' </summary>
    Private Sub BUSCAR_QUANTIDADE()
        Dim CODIGO_DETALHE As String = rodapeCodigoDetalhe.Text
        Dim CODIGO_PRODUTO As String = rodapeCodigoProduto.Text
        Dim QUANTIDADE As Double = rodapeQuantidade.Text
        Dim FORMULARIO_EDITAR_QUANTIDADE As New FrmEditaQuantidade

        FORMULARIO_EDITAR_QUANTIDADE.rodapeCodigoProduto.Text = CODIGO_PRODUTO
        FORMULARIO_EDITAR_QUANTIDADE.rodapeDetalheVenda.Text = CODIGO_DETALHE
        FORMULARIO_EDITAR_QUANTIDADE.rodapeVenda.Text = rodapeCodigoVenda.Text
        FORMULARIO_EDITAR_QUANTIDADE.rodapeQuantidadeAntiga.Text = QUANTIDADE
        FORMULARIO_EDITAR_QUANTIDADE.rodapeTipoItem.Text = rodapeTipoDeItem.Text
        FORMULARIO_EDITAR_QUANTIDADE.rodapeCodigoTipoDocumento.Text = rodapeCodigoTipoDocumento.Text
        FORMULARIO_EDITAR_QUANTIDADE.rodapeTemRetencao.Text = rodapeTemRetencao.Text

        ' This blocks until the dialog closes. The reload and the event then run whatever the
        ' dialog returned.
        FORMULARIO_EDITAR_QUANTIDADE.ShowDialog()
        CARREGAR_E_ESCREVER_DINAMICO()

        RaiseEvent ItemModificado(Me, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' The type name is copied before the figures are formatted.
    ''' </summary>
    Private Sub FzLinhaDoCexto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        textoNomeTipoDeItem.Text = rodapeTipoDeItem.Text
        CARREGAR_E_ESCREVER_ESTATICO()
    End Sub
    Private Sub textoQuantidade_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles textoQuantidade.LinkClicked
        BUSCAR_QUANTIDADE()
    End Sub

    Private Sub IR_PARA_EXCLUIR_PRODUTOS_DO_CEXTO()
        Dim RESULTADO As DialogResult = MessageBox.Show($"Tem certeza de que deseja cancelar esta venda?", $"Cancelamento de venda!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If RESULTADO = DialogResult.Yes Then
            Dim CODIGO_VENDA As String = rodapeCodigoVenda.Text
            Dim CODIGO_PRODUTO As String = rodapeCodigoProduto.Text
            Dim CODIGO_DETALHE As String = rodapeCodigoDetalhe.Text
            Dim USERNAME_LOGADO As String = Navegacao.UsernameLogado
            Dim CONFIRMADA As Boolean = True
            ' The reason recorded for the removal names the current sale code.
            Dim MOTIVO_CANCELAMENTO As String = "Devolução durante a venda nº: " & rodapeCodigoVenda.Text
            Dim DETALHE_VENDA_DE_INTRESSE = New VendasDetalhes(Navegacao.BUSCAR_STRING_DE_CONEXAO())
            Dim VALIDACAO_DO_RECURSO As String = DETALHE_VENDA_DE_INTRESSE.EXCLUIR_ITEM1(rodapeTipoDeItem.Text, CODIGO_VENDA, CODIGO_PRODUTO, CODIGO_DETALHE, USERNAME_LOGADO, CONFIRMADA, MOTIVO_CANCELAMENTO)

            ' The String result converts implicitly to Boolean, so only text such as "True" or
            ' "False" is accepted here.
            If VALIDACAO_DO_RECURSO Then
                Dim MENSAGEM = $"O ITEM FOI EXCLUÍDO!"
                MessageBox.Show(MENSAGEM, $"Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The event is raised only when the removal succeeded, so the host refreshes only
                ' then.
                RaiseEvent ItemModificado(Me, EventArgs.Empty)
            Else
                Dim MENSAGEM = $"Não foi possível Concluir a Operação!"
                MessageBox.Show(MENSAGEM, $"Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If
    End Sub
    Private Sub botaoExcluir_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoExcluir.LinkClicked
        IR_PARA_EXCLUIR_PRODUTOS_DO_CEXTO()
    End Sub
End Class
