' Turns a pro-forma into a new invoice as soon as the form loads. It opens the new sale, records
' each product's current stock, copies the pro-forma's items into the invoice, lists them in the
' grid and shows the net total. The stock snapshot has to be taken before the items are copied,
' because the grid compares each quantity with that earlier figure. The count of items without
' enough stock is kept in rodapeTotalSemEstoque and decides whether the payment form may open.
' Cancelling deletes the new invoice's items and then the sale record.
Imports Torvalor.JalviZa
Public Class FrmTelaVendaCVT
    ' Each product's stock before the conversion took the pro-forma's quantities out of it.
    Private EstoqueAntesDaConversao As New Dictionary(Of String, Integer)
    Private Sub IR_PARA_CALCULO_DOS_TOTAIS(Idvenda80 As String)


        Dim Somatorio As Double = 0


        ' The totals are worked out by DetalheVendaResumo27 from the sale id, with Somatorio
        ' passed in as zero; only the net amount to pay is shown, formatted for the client in AOA.
        Dim UltimoDetalhe As New DetalheVendaResumo27(Idvenda80, Somatorio)

        Dim TotalFinal As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(UltimoDetalhe.Total_Liquido_a_Pagar, True, "AOA", 4)
        legendaValorTotal.Text = TotalFinal


    End Sub


    ''' <summary>
    ''' Every product in the listed sale must already be a key in EstoqueAntesDaConversao, or the
    ''' lookup of STOCK throws; BUSCAR_EESCREVER_VENDA fills it from the same pro-forma first.
    ''' </summary>
    Private Sub LISTAR_TODOS_PRODUTO_NO_CEXTO(IFactura50 As String)
        Dim proformaIdVenda As String = rodapeCodigoProforma.Text
        Dim EleElemntoIndex As Integer = 0
        Dim Lista10 As New List(Of DetalheVendaResumo)


        Lista10 = DetalheVendaResumo.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(IFactura50)


        tabelaCEXTO.Controls.Clear()
        Dim ContadorDeItens As Integer = 0
        Dim total_itens As Double = 0
        Dim itens_stock_insatisfactorio As Double = 0

        For Each Elemento In Lista10
            total_itens += 1
            ContadorDeItens += 1
            Dim codigoItem As String = Elemento.CodigoDetalheVenda
            Dim CodigoProduto As String = Elemento.CodigoProduto
            Dim NomeProduto As String = Elemento.NomeProduto
            Dim precoUnitario As String = Elemento.PrecoUnitarioComDescontoComIva
            Dim PrecoUnitarioCliente As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(precoUnitario), False, "AOA", 4)
            Dim Quantidade As Double = Elemento.Quantidade
            Dim QuantidadeCliente As String = Quantidade & " Un"
            Dim PrecoTotalComDescontoComIVA As Double = Elemento.PrecoTotalComDescontoComIVA
            Dim STOCK As Integer = EstoqueAntesDaConversao(CodigoProduto)
            Dim StockCliente As String = STOCK & " Un"
            Dim EhServico As Boolean = ProdutoResumo.BUSCAR_UM_PRODUTO(CodigoProduto).EhServico

            ' After the displayed text columns, the row also carries the raw price, quantity,
            ' stock, product code and service flag, in the order the grid's columns expect.
            tabelaCEXTO.Rows.Add(ContadorDeItens, codigoItem, NomeProduto, QuantidadeCliente, PrecoUnitarioCliente, StockCliente, precoUnitario, Quantidade, STOCK, CodigoProduto, EhServico)


            'VERIFICA SE O ITEM NAO TEM STOCK SAFITACORIO
            If Quantidade > STOCK And rodapeCodigoTipoItem.Text = "P" And EhServico = False Then
                ' For example, quantity 5 against a snapshot stock of 3 counts here only when the
                ' item type is "P" and the product is not a service; a service or another item
                ' type is never counted.
                itens_stock_insatisfactorio += 1

            End If
        Next

        tabelaCEXTO.ClearSelection()
        Label6.Text = total_itens
        Label5.Text = itens_stock_insatisfactorio
        ' IR_PARA_PAGAMENTO reads this label back with CInt to decide whether payment may go
        ' ahead.
        rodapeTotalSemEstoque.Text = itens_stock_insatisfactorio

        ' Red marks at least one item without enough stock; green means none, which is also the
        ' case for an empty sale.
        If itens_stock_insatisfactorio > 0 Then
            Label5.ForeColor = Color.Red

        Else
            Label5.ForeColor = Color.Green

        End If

    End Sub


    Private Sub BUSCAR_EESCREVER_VENDA()
        ' The label holds the text "True" or "False", the negation of voluntary contingency, and
        ' is later handed to the payment form as it is.
        legendaEnvioNaAGT.Text = Not Navegacao.EstamosEmContingenciaVoluntaria
        Dim IdProformaOriginalNoSis As String = UCase(rodapeCodigoProforma.Text)
        Dim IdProformaOriginalNoAGT As String = UCase(rodapeCodigoProformaAGT.Text)

        Dim BaseCEXTO As New VendaDetalheResumo00

        Dim ClienteId As String = rodapeCodigoCliente.Text
        Dim nomeCliente As String = "Consumidor Final"
        Dim codigo_tipo_item As String = rodapeCodigoNovoTipoDocumento.Text
        Dim nomeNovoTipo As String = "FACTURA"
        ' Any code other than "FT" or "FR" keeps the default name "FACTURA".
        If codigo_tipo_item = "FT" Then
            nomeNovoTipo = "FACTURA"

        ElseIf codigo_tipo_item = "FR" Then
            nomeNovoTipo = "FACTURA RECIBO"

        End If

        legendaNomeNovoTipo.Text = nomeNovoTipo

        Dim totalLiquido As Double = 0
        Dim UsernameLogado As String = Navegacao.UsernameLogado
        Dim codigoCaixa As String = Navegacao.CodigocaixaGaeral
        Dim codigoCaixaIndividual As String = Navegacao.CodigocaixaIndividual
        Dim tipoItemParaConverter As String = rodapeCodigoTipoItem.Text
        Dim codigoActividEconomica As String = Navegacao.CodigoActividadeEconomicaAGT

        ' The new sale is opened before any items are copied; its id in rodapeCodigoFactura is
        ' what the grid, the totals, payment and cancelling all use.
        Dim IdNovaFactura As String = Venda.INICIALIZAR_VENDA1(tipoItemParaConverter, codigoActividEconomica, ClienteId, UsernameLogado, codigoCaixa, codigoCaixaIndividual, codigo_tipo_item, IdProformaOriginalNoSis, IdProformaOriginalNoAGT)
        rodapeCodigoFactura.Text = IdNovaFactura
        'BUSCA TUDO PRODUTOS DA PP
        For Each Linha In DetalheVendaResumo.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(rodapeCodigoProforma.Text)
            ' A product that appears on several lines just rewrites its key with the stock read at
            ' that moment.
            EstoqueAntesDaConversao(Linha.CodigoProduto) = Torvalor.EmpresaGERAL.LoteEstoque27.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(Navegacao.BUSCAR_STRING_DE_CONEXAO, Linha.CodigoProduto)
        Next

        ' This copy has to come after the snapshot loop, so that the grid shows the stock as it
        ' was before these quantities were taken out.
        DetalheDevenda.ADICIONAR_TODOS_DETALHES_DA_PP_PARA_FT(rodapeCodigoProforma.Text, IdNovaFactura, tipoItemParaConverter, codigo_tipo_item)
        LISTAR_TODOS_PRODUTO_NO_CEXTO(IdNovaFactura)

        '*********************INDO PARA O CALCULO DOS TOTAIS********************'

        IR_PARA_CALCULO_DOS_TOTAIS(IdNovaFactura)


    End Sub

    Private Sub FrmTelaVendaCVT_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        legendaEnvioNaAGT.Text = Not Navegacao.EstamosEmContingenciaVoluntaria
        BUSCAR_EESCREVER_VENDA()

    End Sub

    Private Sub IR_PARA_PAGAMENTO()
        Dim ExitemProdutosSemEstoque As Integer = CInt(rodapeTotalSemEstoque.Text)
        If ExitemProdutosSemEstoque <= 0 Then
            ' The form hides while the modal payment form is open, then closes once it returns,
            ' whatever happened there.
            Me.Hide()
            Dim Tela As New FrmTelaVendaPagamento
            Tela.rodapeCodigoVenda.Text = rodapeCodigoFactura.Text
            Tela.rodapeCodigoTipoDocumento.Text = rodapeCodigoNovoTipoDocumento.Text
            Tela.rodapeEnviarNaAGT.Text = legendaEnvioNaAGT.Text
            Tela.rodapeCodigoCliente.Text = rodapeCodigoCliente.Text
            Tela.IdproformaOrigem.Text = rodapeCodigoProformaAGT.Text
            ' The string "True" is passed in rodapeVeioDaPp, and the pro-forma's AGT code goes in
            ' IdproformaOrigem.
            Tela.rodapeVeioDaPp.Text = "True"
            Tela.ShowDialog()
            Tela.Dispose()
            Me.Close()

        Else
            'Ha Itens sim
            Dim Titulo As String = "EXISTEM PRODUTOS SEM ESTOQUE!"
            MessageBox.Show(Titulo, "JALNEVAN/Notificação",
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub botaoConcluir_Click(sender As Object, e As EventArgs) Handles botaoConcluir.Click
        IR_PARA_PAGAMENTO()
    End Sub

    Private Sub CANCELAR_VENDA()
        Dim Messagem = "Tem certeza de que deseja cancelar esta venda?"

        Dim Resposta As DialogResult = MessageBox.Show(Messagem, "Cancelamento de venda!",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Resposta = DialogResult.Yes Then
            Dim IdVenda66 As String = rodapeCodigoFactura.Text
            Dim detalhes As New VendasDetalhes(Navegacao.BUSCAR_STRING_DE_CONEXAO())

            ' The items are deleted first, using the pro-forma's item type, and then the sale;
            ' only the sale deletion's result decides which message is shown.
            Dim resultadoFinal As Integer = detalhes.EXCLUIR_TODOS_ITENS(rodapeCodigoTipoItem.Text, IdVenda66, Navegacao.UsernameLogado)

            Dim VendaApagada As Boolean = Venda.EXCLUIR_VENDA(IdVenda66)


            If VendaApagada Then
                Dim titulo As String =
                    "A VENDA FOI CANCELADA!"

                MessageBox.Show(titulo, "Jalnevan/Notificação",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The form closes only after a successful deletion; on failure it stays open so
                ' the cancel can be tried again.
                Me.Close()

            Else
                Dim titulo As String =
                "Não foi possível Concluir a Operação!"

                MessageBox.Show(titulo, "Jalnevan/Notificação",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        CANCELAR_VENDA()
    End Sub

End Class
