Imports Bunifu
Imports Torvalor
Imports Torvalor.JalviZa.PrintFacturaDetalhada.ModuloImprimirFactura
Imports Torvalor.WeltaFen.ModuloConhecimentoDia
Imports Torvalor.ClienteServidor
Imports Newtonsoft.Json
''' <summary>
''' Payment step of a sale. The caller fills the public footer labels (sale code, document type,
''' pro-forma origin, PP flag) before showing the form. Load reads them to drive every calculation
''' below.
''' </summary>
Public Class FrmTelaVendaPagamento

    'FUNÇÃO SECUNDÁRIA
    Private Sub LISTAR_FORMA_DE_PAGAMENTO()
        '1...AQUI BUSCAMOS AS FORMAS DE PAGAMENTOS
        Dim listaDeFormas As New List(Of String)
        listaDeFormas = FormasDepagamentoLocal.LISTAR_NOMES()

        comboFormaPagamento.Items.Clear()
        For Each item As String In listaDeFormas
            comboFormaPagamento.Items.Add(item)
        Next
        ' Throws if no payment method is listed. Setting the index also raises
        ' SelectedIndexChanged, which runs CALCULAR_VALORES_PAGO before the totals exist, so it
        ' sees the designer value "00000" as 0.
        comboFormaPagamento.SelectedIndex = 0

        '2...AQUI BUSCAMOS CONTA DA FORMA DE PAGAMENTO
        Dim objForma As New FormasDepagamentoLocal
        objForma = FormasDepagamentoLocal.BUSCAR_FORMA_PADRAO()
        ' Runs after the event above and keeps the account of the method shown in the combo.
        rodapeContaReceptora.Text = FormasDepagamentoLocal.BUSCAR_CONTA_DE_DESTINO_POR_NOME(comboFormaPagamento.Text)
    End Sub
    ''' <summary>
    ''' Field initializer, so the connection string is read when the form is constructed, before
    ''' Load.
    ''' </summary>
    Private xx1 As New Moeda(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Private Sub LISTAR_MOEDAS()
        '1... Buscar as moedas
        Dim listaDeMoedas As New List(Of String)
        listaDeMoedas = xx1.LISTAR_TODOS_CODIGOS

        comboMoeda.Items.Clear()
        For Each item As String In listaDeMoedas
            comboMoeda.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Always one entry, numbered 1, carrying the whole amount under the selected method.
    ''' </summary>
    Private Function CRIAR_LISTA_DE_PAGAMENTOS(vALORpAGO As Double) As List(Of Pagamentos)
        Dim nomeFormaDePagamento As String = comboFormaPagamento.Text

        Dim compFormaP As New FormasDepagamentoLocal
        compFormaP = FormasDepagamentoLocal.BUSCAR_UMA_FORMA_POR_NOME(nomeFormaDePagamento)

        Dim listaPagamentos As New List(Of Pagamentos)
        Dim objPagamento As New Pagamentos

        objPagamento.CodigoFormaPagamento = compFormaP.CodigoForma
        objPagamento.NomeForma = nomeFormaDePagamento
        objPagamento.Valor = vALORpAGO
        objPagamento.Numeracao = 1

        listaPagamentos.Add(objPagamento)
        Return listaPagamentos

    End Function
    Private Sub IR_PARA_CALCULO_DOS_TOTAIS()
        '1...aqui tratamos de obter o Desconto Financeiro
        Dim codigoVenda As String = rodapeCodigoVenda.Text
        ' Despite its name, this holds the financial discount. Empty or non-numeric text counts as
        ' 0.
        Dim textDescontoComercial As Double = 0.0
        If IsNumeric(textoDescontoFinanceiro.Text) Then
            textDescontoComercial = CDbl(textoDescontoFinanceiro.Text)
        End If

        '2...aqui tratamos de obter o total liquido
        Dim objDetalheV As New DetalheVendaResumo27(codigoVenda, textDescontoComercial)

        '3...1...variaveis resultantes
        Dim totalBruto As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(objDetalheV.Total_Bruto77), True, "AOA", 4)
        Dim totalLiquidoVenda As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(objDetalheV.Total_Liquido_da_Venda, True, "AOA", 4)
        Dim totalLiquidoPAgar As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(objDetalheV.Total_Liquido_a_Pagar, True, "AOA", 4)
        Dim totalRetencao As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(objDetalheV.Total_retencao, True, "AOA", 4)
        Dim totalDescontoComercial As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(objDetalheV.Total_Desconto_Comercial77), True, "AOA", 4)
        Dim totalDescontoFinanceiro As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(objDetalheV.Total_Desconto_Financeiro, True, "AOA", 4)
        Dim totalTotalImposto As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(objDetalheV.Total_Imposto77, True, "AOA", 4)

        '4...PREPARANDO OS LEGENDAS
        legendaTotalBruto.Text = totalBruto
        legendaDescontoComercial.Text = totalDescontoComercial
        legendaIVA.Text = totalTotalImposto
        legendaTotalAteIVA.Text = totalLiquidoVenda
        legendaretencaoNaFonte.Text = totalRetencao
        legendaTotalPorPagar.Text = totalLiquidoPAgar
        rodapeTotalIVA.Text = objDetalheV.Total_Imposto77
        ' Must be set before the FR line below. Changing textoValorEntregue fires TextChanged, and
        ' CALCULAR_VALORES_PAGO reads this label. If the text is unchanged, no event fires.
        rodapeValorFinalmente.Text = objDetalheV.Total_Liquido_a_Pagar '<-----R
        ' Resets the deferred amount to the full total until CALCULAR_VALORES_PAGO runs again.
        rodapeValorDivida.Text = objDetalheV.Total_Liquido_a_Pagar
        '5...2...Preparando o Total entregue
        If rodapeCodigoTipoDocumento.Text = "FR" Then
            textoValorEntregue.Text = objDetalheV.Total_Liquido_a_Pagar
            CALCULAR_VALORES_PAGO()
        End If

        '6...3... Tratando do conhecimento do dólar
        Dim taxaDaMoeda As Double = CDbl(rodapeTaxaMoeda.Text)
        Dim totalConvertido As Double = objDetalheV.Total_Liquido_a_Pagar / taxaDaMoeda
        Dim totalConvertidoN4 As Double = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(totalConvertido, 4)
        Dim totalConvertido7 As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(totalConvertido, True, comboMoeda.Text, 4)
        legendaValorDolar.Text = totalConvertido7

    End Sub
    Private Sub IR_PARA_CONCLUIR_A_VENDA()
        '1...aqui precisamos criar uma lista de Pagamentos
        Dim nomeDaFormaDePagamento As String = comboFormaPagamento.Text '<-----R
        Dim codigoFormaDePagamento As String = FormasDepagamentoLocal.BUSCAR_CODIGO_POR_NOME(nomeDaFormaDePagamento) '<-----R
        Dim codigoVendaSIGE As String = rodapeCodigoVenda.Text
        Dim dataEnvio As Date = textoDataEnvio.Value
        Dim dataEntrega As Date = Now.Date
        Dim dataAfericaoPagamento As Date = Now


        '2...create the document to be printed
        Dim vendaAConcluir As New ConcluirVenda '<-----R
        vendaAConcluir.CodigoVendaSIGE = rodapeCodigoVenda.Text '<-----R
        vendaAConcluir.CodigoTipoDocumento = rodapeCodigoTipoDocumento.Text '<-----R
        vendaAConcluir.FormaDepagamentoXML = "Vazio" '<-----R
        vendaAConcluir.MoedaXML = "Vazio" '<-----R
        vendaAConcluir.OrderReferencesXML50 = "Vazio" '<-----R
        vendaAConcluir.AcordosXMLXML = "Vazio" '<-----R
        vendaAConcluir.ReferencesXML50 = "Vazio" '<-----R
        vendaAConcluir.LocalEntrega_Aqui_Ali = "Vazio" '<-----R

        vendaAConcluir.Data_Envio = dataEnvio '<-----R
        vendaAConcluir.EntregaAoDomicilio = selectorEntregaAoDomicilio.Checked '<-----R
        '3...AQUI APENAS REGISTAMOS O VALROT QUE FOI EFECTIVAMENTE PAGO
        Dim valorGlobalAPagar As Double = rodapeValorFinalmente.Text
        vendaAConcluir.ValorCaixa = rodapeValorCaixa.Text
        vendaAConcluir.ValorBanco = rodapeValorBanco.Text
        vendaAConcluir.ValorPrazo = rodapeValorDivida.Text
        vendaAConcluir.ValorPagoAgoraDuranteAvenda = rodapeValorPagoAgora.Text
        ' Settled amount is cash plus bank from the footer. For any type other than FR both are 0,
        ' so the whole total goes to ValorPrazo.
        vendaAConcluir.GlobalValorLiquidadoNaFactura = vendaAConcluir.ValorCaixa + vendaAConcluir.ValorBanco '<-----R
        vendaAConcluir.ValorEntreGueParaAferirtroco = vendaAConcluir.ValorCaixa + vendaAConcluir.ValorBanco '<-----R

        vendaAConcluir.CodigoMoeda = rodapeCodigoMoeda.Text
        vendaAConcluir.TaxaMoeda = rodapeTaxaMoeda.Text


        '4...create the document to be printed
        vendaAConcluir.DOcumentoJSON = FacturacaoElectronica.Documento.CriarDocumentoFE(codigoVendaSIGE) '<-----R
        vendaAConcluir.FormasDePagamentoJSON = Pagamentos.GERAR_JSON_PAGAMENTOS(CRIAR_LISTA_DE_PAGAMENTOS(vendaAConcluir.GlobalValorLiquidadoNaFactura)) '<-----R
        vendaAConcluir.IdProformaOrigem = IdproformaOrigem.Text
        vendaAConcluir.VeioDePP = rodapeVeioDaPp.Text



        '5...Tratar do desconto financeiro
        Dim descontoFinanceiro As Double = 0.0
        If IsNumeric(textoDescontoFinanceiro.Text) Then
            descontoFinanceiro = CDbl(textoDescontoFinanceiro.Text)
        End If

        '6...---------3----- confirmar a venda
        Dim estadoVendaActualizada As New VendaConformacao
        ' The discount is read again from the textbox, with the same rule: non-numeric counts as
        ' 0.
        estadoVendaActualizada = Venda.CONFIRMAR_VENDA_ACTUALIZANDO_A(vendaAConcluir, descontoFinanceiro, False)
        If estadoVendaActualizada.Sucesso = True Then
            ' The FT test already excludes FR and NC, so only FT enters this branch.
            If estadoVendaActualizada.ForNaAGT = True And vendaAConcluir.CodigoTipoDocumento = "FT" And vendaAConcluir.CodigoTipoDocumento <> "FR" And vendaAConcluir.CodigoTipoDocumento <> "NC" Then
                Dim jaexiste As Boolean = LocalEnvio.LISTAR_TODAS_VENDAS(estadoVendaActualizada.Requisicao)
                If jaexiste = False Then
                Else
                End If
            Else
            End If

            '8...Imprimir
            Dim localImpressao As String = Navegacao.PastaDeDados80
            Dim objImprimirFR80 As Boolean = False
            Dim aux8 As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
            ' Printing happens only after a successful confirmation and uses the code returned in
            ' CodigoVendaAGT. The form then closes.
            ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(aux8, rodapeCodigoVenda.Text, estadoVendaActualizada.CodigoVendaAGT, rodapeCodigoCliente.Text, localImpressao, rodapeCodigoTipoDocumento.Text, objImprimirFR80, Navegacao.UsernameLogado)
            '1... AQUI FECHAMOS O FORMULARIO DE PAGAMENTO
            Me.Close()
        Else
            Dim mensagem As String = "Não foi possível Concluir a Venda!"

            MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If


    End Sub
    ''' <summary>
    ''' The typed amount handed over is not used for the split. The full amount due goes to cash or
    ''' bank. Example: FR, total 50000, account CAIXA gives cash 50000, bank 0, deferred 0, paid
    ''' 50000.
    ''' </summary>
    Private Sub CALCULAR_VALORES_PAGO()
        'Tratado e revisado
        '1...recuperar os valores do pagamento
        Dim tipoDocumento As String = rodapeCodigoTipoDocumento.Text
        Dim valorAentregar As String = textoValorEntregue.Text
        ' Converts label text implicitly. Non-numeric text throws InvalidCastException.
        Dim valorLiquidoAPagar As Double = rodapeValorFinalmente.Text
        Dim contaCaixaOuBanco As String = UCase(rodapeContaReceptora.Text) 'BANCO

        Dim valorEntradoNoCaixa As Double = 0.0
        Dim valorEntradoNoBanco As Double = 0.0

        ' UCase makes the match case-insensitive. Only CAIXA and BANCO are accepted.
        If contaCaixaOuBanco = "CAIXA" Then
            valorEntradoNoCaixa = valorLiquidoAPagar
            valorEntradoNoBanco = 0.0
        ElseIf contaCaixaOuBanco = "BANCO" Then
            valorEntradoNoCaixa = 0.0
            valorEntradoNoBanco = valorLiquidoAPagar
        Else
            ' Shown even for non-FR documents, whose amounts are zeroed next anyway.
            MessageBox.Show("A CONTA DA FORMA DE PAGAMENTO DEFINIDA, NÃO É VÁLIDA: " & contaCaixaOuBanco)
            valorEntradoNoCaixa = 0.0
            valorEntradoNoBanco = 0.0
        End If

        '2...Aferir o que foi recebido Bancos+Caixa
        Dim totalRecebido As Double = valorEntradoNoCaixa + valorEntradoNoBanco

        '3...Apurando a diferença entre o pagamento agora e o total a pagar
        Dim valorAdiantadoPeloCliente As Double = valorLiquidoAPagar - totalRecebido
        ' Only FR is paid now. Every other type moves the whole total to deferred with nothing
        ' received, e.g. total 50000 gives deferred 50000, paid 0.
        If tipoDocumento = "FR" Then
            valorAdiantadoPeloCliente = 0.0
        Else
            valorAdiantadoPeloCliente = valorLiquidoAPagar
            valorEntradoNoCaixa = 0.0
            valorEntradoNoBanco = 0.0
            totalRecebido = 0.0
        End If


        '4...aqui actualizamos os rodapes
        rodapeValorCaixa.Text = valorEntradoNoCaixa
        rodapeValorBanco.Text = valorEntradoNoBanco
        rodapeValorDivida.Text = valorAdiantadoPeloCliente
        rodapeValorPagoAgora.Text = totalRecebido

    End Sub


    ''' <summary>
    ''' Closes only on Yes. Nothing is saved or confirmed here.
    ''' </summary>
    Private Sub PAUSAR_A_EMISSAO()
        Dim aux1 As String = "Esta opção permite manter o documento aberto."
        Dim aux2 As String = "E posteriormente poderá ser retomada!" & vbNewLine & vbNewLine & "Deseja pausar a emissão do documento?"
        Dim auxx As String = aux1 & aux2
        Dim alerta As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim alertaICON As MessageBoxIcon = MessageBoxIcon.Question
        Dim escolha As DialogResult
        escolha = MessageBox.Show(auxx, "Confirmação de reinício!", alerta, alertaICON)

        'se forma afirmativa
        If escolha = DialogResult.Yes Then
            Me.Close()
        Else
            'fazer nada
        End If
    End Sub
    ''' <summary>
    ''' Resets currency to AOA at rate 1 so the first totals never divide by the designer value.
    ''' </summary>
    Private Sub INICIALIZAR_UMA_VENDA()
        'Inicializacao do rodapé
        Dim tipoDocQualquer As String = rodapeCodigoTipoDocumento.Text
        Dim tipoDocPorExtenso As String = "Factura"
        rodapeCodigoMoeda.Text = "AOA"
        rodapeTaxaMoeda.Text = "1"

        ' PP and OR lock both date and payment method. FT unlocks only the date. Other types keep
        ' the designer state, with both enabled.
        If tipoDocQualquer = "PP" Or tipoDocQualquer = "OR" Then
            textoDataEnvio.Enabled = False
            comboFormaPagamento.Enabled = False
        ElseIf tipoDocQualquer = "FT" Then
            textoDataEnvio.Enabled = True
            comboFormaPagamento.Enabled = False

        End If


    End Sub
    Private Sub PREPARANDO_AMBIENTE()
        'Preparação do ambiente
        Dim exesteConexao As Boolean = Navegacao.EstamosEmContingenciaVoluntaria
        ' When the flag is True, the header shows Contingência in red.
        If exesteConexao = True Then
            legendaEntadoEnvioAGT.Text = "Contingência"
            legendaEntadoEnvioAGT.ForeColor = Color.Red
        Else
            legendaEntadoEnvioAGT.Text = "Conectado"
            legendaEntadoEnvioAGT.ForeColor = Color.Green
        End If

    End Sub

    ''' <summary>
    ''' Order matters. The rate must be set before the totals are computed, and payment methods are
    ''' listed before the totals, so FR amounts are only correct after the totals step refreshes
    ''' textoValorEntregue.
    ''' </summary>
    Private Sub FrmTelaVendaPagamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '0...Aqui tratamos do ambiente com a AGT
        PREPARANDO_AMBIENTE()
        '1...aqui inicializamos o tipo de Documento
        Me.legendaNomeTipoDocumento.Text = rodapeCodigoTipoDocumento.Text
        INICIALIZAR_UMA_VENDA()

        '1... moedas
        LISTAR_MOEDAS()


        '2... forma de pagamento
        LISTAR_FORMA_DE_PAGAMENTO()


        'Aparecer para a factura recebida
        textoValorEntregue.Visible = rodapeCodigoTipoDocumento.Text = "FR"
        Label3.Visible = rodapeCodigoTipoDocumento.Text = "FR"

        '4... vamos para o trabalho pesado dos totais
        IR_PARA_CALCULO_DOS_TOTAIS()

    End Sub

    ''' <summary>
    ''' Recalculates on every keystroke. Partial input such as "-" counts as 0.
    ''' </summary>
    Private Sub textoDescontoFinanceiro_TextChanged(sender As Object, e As EventArgs) Handles textoDescontoFinanceiro.TextChanged
        IR_PARA_CALCULO_DOS_TOTAIS()
    End Sub

    ''' <summary>
    ''' Only the foreign-currency figure changes. Amounts in AOA are unaffected. The cash and bank
    ''' split is not recalculated here, except for FR through the totals step.
    ''' </summary>
    Private Sub comboMoeda_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMoeda.SelectedIndexChanged
        '1... AQUI SELECCIONAMOS UMA MOEDA
        Dim moedaSeleccionada As New Moeda(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim objMoedas As New Moeda(Navegacao.BUSCAR_STRING_DE_CONEXAO)

        'Na tabela Moedas, temos dois campos para representar o tipo de Moeda O CodigoMoeda, e a Descricao

        'CODIGO DA MOEDA_____________________________________________________________________________________
        objMoedas = moedaSeleccionada.BUSCAR_UM_IMPOSTO_POR_CODIGO(comboMoeda.Text)
        rodapeCodigoMoeda.Text = objMoedas.CodigoMoeda


        '2... AQUI VAMOS DEFINIR A TAXA DE CORACAO
        rodapeTaxaMoeda.Text = objMoedas.TaxaDeCambio
        '3... vamos para o trabalho pesado dos totais
        IR_PARA_CALCULO_DOS_TOTAIS()


    End Sub

    Private Sub comboFormaPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboFormaPagamento.SelectedIndexChanged
        ' An empty name leaves the account and amounts as they were.
        If comboFormaPagamento.Text = "" Then
            '1... AQUI INDICA QUE NAO HA FORMA DE PAGAMENTO SELECCIONADA
        Else
            '2... Se tivermos uma forma de pagamento aqui preparamos os respectivos saldos
            Dim contaCxOUbCO As String = FormasDepagamentoLocal.BUSCAR_CONTA_DE_DESTINO_POR_NOME(comboFormaPagamento.Text)
            rodapeContaReceptora.Text = contaCxOUbCO '<-----3
            CALCULAR_VALORES_PAGO()
        End If
    End Sub

    Private Sub textoValorEntregue_TextChanged(sender As Object, e As EventArgs) Handles textoValorEntregue.TextChanged
        ' Clearing the field keeps the last calculated amounts.
        If textoValorEntregue.Text = "" Then
            '1...se nda igual a zero nao fazemos nada
        Else
            '2... recalculamos os valores pagos
            CALCULAR_VALORES_PAGO()
        End If
    End Sub

    Private Sub botaoConcluir_Click(sender As Object, e As EventArgs) Handles botaoConcluir.Click
        IR_PARA_CONCLUIR_A_VENDA()
    End Sub


    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        PAUSAR_A_EMISSAO()
    End Sub
End Class
