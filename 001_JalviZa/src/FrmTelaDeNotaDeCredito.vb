' Builds a credit note against an existing sale. On load the form sets the document type to NC,
' opens a new counter-sale whose code is kept in rodapeCodigoContraVenda, and lists the original
' sale's lines, with unmarked lines in tabelaFACTURA and marked lines in tabelaNC. Clicking the
' image column in either grid marks or unmarks that line in storage, then reloads both grids and
' the totals. Button2 copies the marked lines onto the counter-sale, confirms it, flags the
' original sale as rectified and prints it. Button1 unmarks every line and deletes the
' counter-sale. rodapeCodigoVenda, rodapeCodigoCliente and rodapeTipoItem are read at load, so
' they must be filled before the form is shown.
Imports Torvalor.JalviZa
Imports Torvalor.Converter
Imports JalviZa.Venda

Public Class FrmTelaDeNotaDeCredito
    ''' <summary>
    ''' Fills the totals labels from DetalheVendaResumoNC27, which is built from the original sale,
    ''' the counter-sale and the financial discount. Every amount is formatted as AOA with 4 as the
    ''' last formatting argument.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_CALCULANDO(IdVenda50 As String, IdContraVenda50 As String,
                                             DescontoFinanceiro50 As Double)
        Dim CALCULO As New DetalheVendaResumoNC27(IdVenda50, IdContraVenda50, DescontoFinanceiro50)

        legendaTotalBruto.Text = COLOCAR_NO_FORMATO_CLIENTE(CALCULO.Total_Bruto77, True, "AOA", 4)
        legendaDescontoComercial.Text = COLOCAR_NO_FORMATO_CLIENTE(CALCULO.Total_Desconto_Comercial77, True, "AOA", 4)
        legendaImposto.Text = COLOCAR_NO_FORMATO_CLIENTE(CALCULO.Total_Imposto77, True, "AOA", 4)
        legendaDescontoFinanceiro.Text = COLOCAR_NO_FORMATO_CLIENTE(CALCULO.Total_Desconto_Financeiro, True, "AOA", 4)

        legendaRetencaoNafonte.Text = COLOCAR_NO_FORMATO_CLIENTE(CALCULO.RetencaoTotal, True, "AOA", 4)

        legendaTotalLiquido.Text = COLOCAR_NO_FORMATO_CLIENTE(CALCULO.Total_Liquido_a_Pagar, True, "AOA", 4)

        ' The net total is stored here as an unformatted number because IR_PARA_CONCLUIR_A_VENDA
        ' converts this text back to a Double. If a formatted string were written here, that
        ' conversion could fail.
        rodapeValorFinalmente.Text = CALCULO.Total_Liquido_a_Pagar
    End Sub
    ''' <summary>
    ''' Rebuilds both grids from the original sale's lines and then refreshes the totals. It runs on
    ''' load and again after every mark or unmark, so the grids always mirror what is stored.
    ''' </summary>
    Private Sub LISTAR_TODOS_PRODUTOS()
        Dim IdVenda50 As String = rodapeCodigoVenda.Text
        Dim IdContraVenda50 As String = rodapeCodigoContraVenda.Text
        ' The financial discount is fixed at zero here, so the financial discount label always
        ' shows the value computed with 0.
        Dim DescontoFinanceiro50 As Double = 0

        Dim ListaDetalhes As New List(Of DetalheVendaParaNC)
        ListaDetalhes = DetalheVendaParaNC.LISTAR(IdVenda50)

        Dim posicao As Integer = 0
        ' Both grids are cleared first. Otherwise each reload would append duplicate rows.
        tabelaFACTURA.Rows.Clear()
        tabelaNC.Rows.Clear()

        For Each DetalheVenda In ListaDetalhes
            posicao = posicao + 1

            Dim CodigoItemVenda As String = DetalheVenda.CodigoItemVenda
            Dim CodigoProduto As String = DetalheVenda.CodigoProduto
            Dim DesignacaoDoProduto As String = DetalheVenda.DesignacaoDoProduto
            Dim NomeUnidadeProduto As String = DetalheVenda.NomeUnidadeProduto
            Dim PrecoUnitario As String = DetalheVenda.PrecoUnitario
            Dim PrecoTotaldoItem As String = DetalheVenda.PrecoTOtal
            Dim quantidadeCadastrada As String = DetalheVenda.Quantidade
            ' The same quantity is kept twice: as text for the visible quantity column, and as a
            ' Double in column 11, which the click handlers pass to the marking call.
            Dim quantidadeCadastradaInt As Double = DetalheVenda.Quantidade
            Dim linhaMarcadoParaNc As Boolean = DetalheVenda.MarcadoParaNc
            Dim linhausadonaNC As Boolean = DetalheVenda.UsadoNaNc

            Dim RetencaoNaFonteUnitario As String = DetalheVenda.RetencaoNaFonteUnitario
            Dim RetencaoNaFonteTotal As String = DetalheVenda.RetencaoNaFonteTotal
            Dim linhaIdContraVenda As String = DetalheVenda.CodigoContraVenda

            Dim linhaParaImagem As Integer = 0
            ' The MarcadoParaNc flag decides the grid. An unmarked line goes to tabelaFACTURA with
            ' image 1, and a marked line goes to tabelaNC with image 0. The column order is
            ' shared: 1 item code, 6 image, 7 product code, 8 counter-sale code, 9 marked, 10
            ' used, 11 numeric quantity. The click handlers depend on this order.
            If linhaMarcadoParaNc = False Then
                linhaParaImagem = 1
                tabelaFACTURA.Rows.Add(posicao, CodigoItemVenda,
                                        DesignacaoDoProduto, quantidadeCadastrada,
                                        PrecoUnitario, PrecoTotaldoItem,
                                   ImageList1.Images(linhaParaImagem),
                                        CodigoProduto, linhaIdContraVenda, linhaMarcadoParaNc, linhausadonaNC, quantidadeCadastradaInt)
            Else
                linhaParaImagem = 0
                tabelaNC.Rows.Add(posicao, CodigoItemVenda,
                                        DesignacaoDoProduto, quantidadeCadastrada,
                                        PrecoUnitario, PrecoTotaldoItem,
                                   ImageList1.Images(linhaParaImagem),
                                        CodigoProduto, linhaIdContraVenda, linhaMarcadoParaNc, linhausadonaNC, quantidadeCadastradaInt)
            End If
        Next
        ' Clearing the selection stops the grid from showing its first row as selected after the
        ' rebuild.
        tabelaFACTURA.ClearSelection()

        BUSCAR_E_ESCREVER_CALCULANDO(IdVenda50, IdContraVenda50, DescontoFinanceiro50)
    End Sub
    ''' <summary>
    ''' Creates the counter-sale that will become the credit note. The returned code is stored in
    ''' rodapeCodigoContraVenda, and every later step reads it from there. For this reason it must
    ''' run before LISTAR_TODOS_PRODUTOS.
    ''' </summary>
    Private Sub INICIALIZAR_UMA_VENDA()

        Dim ComIvaOsemIVA As String = "Vazio"

        ' The label shows the negated flag as text, for example "True" when
        ' EstamosEmContingenciaVoluntaria is False.
        legendaEnvioNaAGT.Text = Not EstamosEmContingenciaVoluntaria

        Dim codigoVenda As String = UCase(rodapeCodigoVenda.Text)  'RECEBIDO DA TELA ANTERIOR
        Dim codigoCliente As String = rodapeCodigoCliente.Text
        Dim nomeCliente As String = "Consumidor Final"
        Dim rodapeCodigoTipoDocumentoNovoRe As String = rodapeCodigoTipoDocumentoNovo.Text  'recebido da tela anterior
        Dim rodapeNomeEstadoTipoDocumento As String = "Factura"

        legendaNomeCliente2.Text = nomeCliente
        Dim valorPago As Double = 0
        Dim ValorDoSaldoBD90 As String = COLOCAR_NO_FORMATO_CLIENTE(valorPago, True, "AOA", 4)

        Dim username As String = UsernameLogado
        Dim codigoCaixaGeral50 As String = CodigocaixaGaeral
        Dim codigoCaixaIndividual50 As String = CodigocaixaIndividual

        Dim rodapeTipoItem50 As String = rodapeTipoItem.Text 'recebida pela tela anterior
        Dim rodapeCodigoActividadeEconomica As String = CodigoActividadeEconomicaAGT

        'NAO_RECEBEREMOS_PELA_TELA_ANTERIOR !!!!!

        Dim TabelaDePrecoPublico As String = "Vazio"

        ' The price table and the rate are passed as the literal "Vazio" instead of real values.
        Dim TaxaMoeda As String = "Vazio"


        'Pediremos dados do cliente**************************************************************
        Dim CodigoVendaGerado As String = INICIALIZAR_VENDA1(rodapeTipoItem50,
                                                                rodapeCodigoActividadeEconomica,
                                                                codigoCliente,
                                                                username,
                                                                codigoCaixaGeral50,
                                                                codigoCaixaIndividual50,
                                                                rodapeCodigoTipoDocumentoNovoRe,
                                                                TabelaDePrecoPublico,
                                                                TaxaMoeda)

        ' From this point the form works with two codes: rodapeCodigoVenda for the original sale
        ' and rodapeCodigoContraVenda for the new credit-note sale.
        rodapeCodigoContraVenda.Text = CodigoVendaGerado
    End Sub
    ''' <summary>
    ''' Runs only after a Yes answer. It first clears every mark on the original sale's lines, then
    ''' deletes the counter-sale. Success is judged only by the deletion result, so a failed
    ''' unmarking still reports success when the deletion works.
    ''' </summary>
    Private Sub CANCELAR_VENDA()
        Dim resposta As DialogResult = MessageBox.Show("Tem certeza de que deseja cancelar este docmento?",
                                                       "Cancelamento de NC!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If resposta = DialogResult.Yes Then

            Dim CodigoVendaNc50 As String = rodapeCodigoVenda.Text
            Dim CodigoContraVendaNc50 As String = rodapeCodigoContraVenda.Text

            Dim DetalhesVendasCyvatix As New VendasDetalhes(BUSCAR_STRING_DE_CONEXAO())
            Dim resp1 As Integer = DetalhesVendasCyvatix.DESMARCAR_TODOS_ITENS(CodigoVendaNc50)

            Dim respo2 As Boolean = EXCLUIR_VENDA(CodigoContraVendaNc50)

            If respo2 = True Then

                Dim msg As String = "O DOCUMENTO FOI CANCELADO COM SUCESSO!"
                MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Close()
            Else

                Dim msg As String = "Não foi possível Concluir a Operação!"
                MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns a new empty list whatever amount is passed in, so the payments JSON built from it
    ''' contains no payments.
    ''' </summary>
    Private Function CRIAR_LISTA_DE_PAGAMENTOS(VALORpAGO50 As Double) As List(Of Pagamentos)
        Dim Lista As New List(Of Pagamentos)

        Return Lista
    End Function
    ''' <summary>
    ''' Ends the credit note. It needs at least one marked line. The rectification kind is "T" when
    ''' no line remains in tabelaFACTURA and "P" otherwise. For example, if both lines of a two-line
    ''' invoice are marked, tabelaFACTURA is empty and "T" is sent.
    ''' </summary>
    Private Sub IR_PARA_CONCLUIR_A_VENDA()
        Dim observacao50 As String = "Rectificação"
        Dim rectificacao58 As String = "P"

        If tabelaNC.Rows.Count = 0 Then
            MessageBox.Show("Não foi possível Concluir a Venda!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If tabelaFACTURA.Rows.Count = 0 Then
            rectificacao58 = "T"
        End If


        Dim tipo As String = rodapeCodigoTipoDocumentoNovo.Text
        Dim codigo1 As String = rodapeCodigoVenda.Text
        Dim codigo2 As String = rodapeCodigoContraVenda.Text
        Dim codigo3 As String = rodapeCodigoCliente.Text

        Dim Dialogforma As String = "Numerário"
        ' The payment method is always looked up under the name "Numerário".
        Dim codigoForma As String = FormasDepagamentoLocal.BUSCAR_CODIGO_POR_NOME(Dialogforma)


        ' The send date and document date carry only today's date, while the system date keeps the
        ' current time.
        Dim DatadEenvio52 As Date = Now.Date
        Dim DatadEDoc52 As Date = Now.Date
        Dim DatadEsistema52 As Date = Now

        Dim Lista As New List(Of DetalheVendaResumo)
        ' The marked lines are copied onto codigo2 before the document is built and confirmed
        ' from it, because the confirmation reads them.
        Lista = DetalheDevenda.ADICIONAR_TODOS_DETALHES_DA_VENDA_PARA_NC(codigo1, codigo2)

        Dim AcabarDeconcluir As New ConcluirVenda

        AcabarDeconcluir.CodigoVendaSIGE = codigo2
        AcabarDeconcluir.CodigoTipoDocumento = tipo
        AcabarDeconcluir.FormaDepagamentoXML = "Vazio"
        AcabarDeconcluir.MoedaXML = "Vazio"
        AcabarDeconcluir.OrderReferencesXML50 = "Vazio"
        AcabarDeconcluir.AcordosXMLXML = "Vazio"
        AcabarDeconcluir.ReferencesXML50 = "Vazio"
        AcabarDeconcluir.LocalEntrega_Aqui_Ali = "Vazio"

        AcabarDeconcluir.Data_Envio = DatadEenvio52

        Dim TOTALDAVENDA_LIQUIDO As Double = rodapeValorFinalmente.Text

        ' All payment values are zero, so the settled amount and the amount used to work out
        ' change both come to 0 + 0 = 0.
        AcabarDeconcluir.ValorCaixa = 0
        AcabarDeconcluir.ValorBanco = 0
        AcabarDeconcluir.ValorPrazo = 0
        AcabarDeconcluir.ValorPagoAgoraDuranteAvenda = 0

        AcabarDeconcluir.GlobalValorLiquidadoNaFactura = AcabarDeconcluir.ValorCaixa + AcabarDeconcluir.ValorBanco
        AcabarDeconcluir.ValorEntreGueParaAferirtroco = AcabarDeconcluir.ValorCaixa + AcabarDeconcluir.ValorBanco

        AcabarDeconcluir.CodigoMoeda = "AOA"
        AcabarDeconcluir.TaxaMoeda = "1"

        ' The electronic document is built from codigo2 after the marked lines have been copied
        ' onto it, so it contains those lines.
        AcabarDeconcluir.DOcumentoJSON = FacturacaoElectronica.Documento.CriarDocumentoFE(codigo2)

        AcabarDeconcluir.FormasDePagamentoJSON = Pagamentos.GERAR_JSON_PAGAMENTOS(CRIAR_LISTA_DE_PAGAMENTOS(AcabarDeconcluir.GlobalValorLiquidadoNaFactura))

        Dim DescontoMestre90 As Double = 0

        Dim CodigoDaVendaQuandoConfirmadoComSucesso As New VendaConformacao

        ' Confirms the counter-sale with a master discount of 0 and False as the last argument.
        ' The result carries a success flag and the code that was assigned.
        CodigoDaVendaQuandoConfirmadoComSucesso = CONFIRMAR_VENDA_ACTUALIZANDO_A(AcabarDeconcluir, DescontoMestre90, False)
        Dim codigoGerado As String = CodigoDaVendaQuandoConfirmadoComSucesso.CodigoVendaAGT

        ' Sucesso False or a code of "VAZIO", in any case, means confirmation failed. The sale is
        ' marked rectified, and printing and closing happen, only on success.
        If CodigoDaVendaQuandoConfirmadoComSucesso.Sucesso And UCase(codigoGerado) <> "VAZIO" Then
            ' Only now is the original sale flagged as rectified, with the observation text and
            ' the "T"/"P" kind. A failed confirmation leaves it untouched.
            Dim respo As Boolean = ACTUALIZAR_QUE_FOI_RECTIFICADA(codigo1, codigo2, observacao50, rectificacao58)

            Dim PastaDeMemoria As String = PastaDeDados80
            Dim BaixarParapdf As Boolean = False

            Dim StringDeConexao As String = BUSCAR_STRING_DE_CONEXAO()
            ' Printing uses the counter-sale code together with the confirmed code, the client and
            ' the document type. Because BaixarParapdf is False, no PDF download is requested.
            Call ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(StringDeConexao, codigo2, codigoGerado, codigo3, PastaDeMemoria, tipo,
                                             BaixarParapdf, UsernameLogado)

            Me.Close()
        Else
            Dim msg As String = "Não foi possível Concluir a Venda!"
            MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' The type must be "NC" before INICIALIZAR_UMA_VENDA runs, because that method reads it from
    ''' rodapeCodigoTipoDocumentoNovo to create the counter-sale.
    ''' </summary>
    Private Sub FrmTelaDeNotaDeCredito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rodapeCodigoTipoDocumentoNovo.Text = "NC"

        INICIALIZAR_UMA_VENDA()
        LISTAR_TODOS_PRODUTOS()

    End Sub

    ''' <summary>
    ''' Clicking column 6 of an invoice line marks it for the credit note under the current
    ''' counter-sale with the line's full quantity, then reloads the grids so the line moves to
    ''' tabelaNC. Clicks on the header row (negative index) or on other columns do nothing.
    ''' </summary>
    Private Sub tabelaFACTURA_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaFACTURA.CellContentClick

        Dim IdContraVenda50 As String = rodapeCodigoContraVenda.Text

        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Dim Colunalaranja As Integer = 6
        If (e.ColumnIndex = Colunalaranja) Then

            Dim linha As Integer = e.RowIndex
            Dim linhaIdVenda As String = tabelaFACTURA.Rows(linha).Cells(1).Value.ToString()
            Dim linhaCodigoProduto As String = tabelaFACTURA.Rows(linha).Cells(7).Value.ToString()
            Dim linhaIdContraVenda As String = tabelaFACTURA.Rows(linha).Cells(8).Value.ToString()
            ' Cells 9 and 10 hold Booleans written during the listing. Their text, "True" or
            ' "False", is converted back to Boolean here.
            Dim linhaMarcadoParaNc As Boolean = tabelaFACTURA.Rows(linha).Cells(9).Value.ToString()
            Dim linhausadonaNC As Boolean = tabelaFACTURA.Rows(linha).Cells(10).Value.ToString()
            Dim linhaQuantidadeInt As Double = tabelaFACTURA.Rows(linha).Cells(11).Value

            Dim ToiInserido As Boolean = DetalheVendaParaNC.ACTUALIZAR_COMO_MARCADO(linhaIdVenda, IdContraVenda50, linhaQuantidadeInt)

            If ToiInserido = True Then
                LISTAR_TODOS_PRODUTOS()
            Else

                Dim msg As String = "Esta acção não foi bem sucedida!"
                MessageBox.Show(msg, "JALNEVAN/Notificação",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Does the reverse of the invoice grid handler. Clicking column 6 of a marked line clears its
    ''' mark using the item code only, and the reload moves the line back to tabelaFACTURA.
    ''' </summary>
    Private Sub tabelaNC_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaNC.CellContentClick

        Dim IdContraVenda50 As String = rodapeCodigoContraVenda.Text

        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Dim Colunalaranja As Integer = 6

        If (e.ColumnIndex = Colunalaranja) Then

            Dim linha As Integer = e.RowIndex
            Dim linhaIdVenda As String = tabelaNC.Rows(linha).Cells(1).Value.ToString()
            Dim linhaCodigoProduto As String = tabelaNC.Rows(linha).Cells(7).Value.ToString()
            Dim linhaIdContraVenda As String = tabelaNC.Rows(linha).Cells(8).Value.ToString()
            Dim linhaMarcadoParaNc As Boolean = tabelaNC.Rows(linha).Cells(9).Value.ToString()
            Dim linhausadonaNC As Boolean = tabelaNC.Rows(linha).Cells(10).Value.ToString()
            Dim linhaQuantidadeInt As Double = tabelaNC.Rows(linha).Cells(11).Value

            Dim ToiInserido As Boolean = DetalheVendaParaNC.ACTUALIZAR_COMO_DESMARCADO(linhaIdVenda)
            If ToiInserido = True Then
                LISTAR_TODOS_PRODUTOS()
            Else

                Dim msg As String = "Esta acção não foi bem sucedida!"
                MessageBox.Show(msg, "JALNEVAN/Notificação",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Cancels the credit note after confirmation. On success it closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CANCELAR_VENDA()
    End Sub

    ''' <summary>
    ''' Starts confirmation of the credit note. The form closes only when confirmation succeeds.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        IR_PARA_CONCLUIR_A_VENDA()
    End Sub
End Class
