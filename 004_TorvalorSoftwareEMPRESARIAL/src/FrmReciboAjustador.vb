' Lets a user change the amount paid on one receipt line. On load it uses codes held in footer
' text boxes to fetch the receipt detail and its linked debt record. It shows the original and
' current amounts and fills the editable field with the amount already paid. Each edit recomputes
' the remaining balance and copies the number into a footer box. Saving reads that box and sends
' it to the adjustment call.
Imports Torvalor.AGT
Imports Eldatix

Public Class FrmReciboAjustador
    Private Sub BUSCAR_E_ECREVER()
        Dim REGITO_DETALHE As New GlobalReciboPagamentoDetalhe

        ' The connection and both receipt codes come from footer text boxes, so they must be
        ' filled before the form loads.
        REGITO_DETALHE = GlobalReciboPagamentoDetalhe.BUSCAR_UM_ITEM_DO_RECIBO(Me.rodapeConexao.Text, Me.rodapeCodigorecibo.Text, Me.rodapeReciboDetalhe.Text)

        Dim KILAPIDADO As New GlobalKilapiDado

        KILAPIDADO = GlobalKilapiDado.BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(Me.rodapeConexao.Text, REGITO_DETALHE.CodigoDoKilapiDado)
        '//Variaveis globais

        Dim CodigoDaVenda As String = REGITO_DETALHE.CodigoDaVendaOuPS
        Dim CodigoDoCliente As String = "1"

        '//Variveis do KILAPI
        Dim ValorDaInvoice As Double = KILAPIDADO.ValorKilapi
        ' Formatted copies go only to labels, while raw numbers go to footer boxes that later
        ' arithmetic converts back to Double.
        Dim ValorDaInvoiceComMascara As String = COLOCAR_NO_FORMATO_CLIENTE(ValorDaInvoice, True, "AOA", 4)
        Dim ValorResidual As Double = KILAPIDADO.ValorResidual
        Dim ValorResidualComMascara As String = COLOCAR_NO_FORMATO_CLIENTE(ValorResidual, True, "AOA", 4)
        '//Variaveis do detalhe 
        Dim ValorPagoDestaVez As Double = REGITO_DETALHE.ValorPagoDestaVez
        '//Variaveis dos calculos
        Dim CalculoValorResidual As Double = KILAPIDADO.ValorResidual

        '--------
        Me.legendaNumeroFactura.Text = REGITO_DETALHE.IdInvoiceDeOrigemAGT
        Me.legendaValorActual.Text = ValorResidualComMascara
        Me.legendaValorInicial.Text = ValorDaInvoiceComMascara
        ' Stores the raw number, not the masked text, because the TextChanged handler converts
        ' this box to Double.
        Me.rodapeValorActual.Text = ValorResidual
        Me.legendaValorResidual.Text = CalculoValorResidual
        ' Must come after rodapeValorActual is set: this assignment raises TextChanged, which reads it
        ' and fills rodapeValorEmPagamento for saving.
        Me.textoValorPorPagar.Text = ValorPagoDestaVez
    End Sub

    Private Sub FrmReciboAjustador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ECREVER()
    End Sub

    Private Sub botaoCalcelar_Click(sender As Object, e As EventArgs) Handles botaoCalcelar.Click
        Me.Close()
    End Sub

    Private Sub textoValorPorPagar_TextChanged(sender As Object, e As EventArgs) Handles textoValorPorPagar.TextChanged
        ' For empty or partial input, the residual label and rodapeValorEmPagamento keep their
        ' last values, so saving uses the last numeric entry.
        If Not IsNumeric(Me.textoValorPorPagar.Text) Then
            Exit Sub
        End If
        Dim ValorActual As Double = Me.rodapeValorActual.Text
        Dim NovoValor As Double = Me.textoValorPorPagar.Text
        ' With a current value of 10000 and 2500 typed, the residual is 7500; typing more than the
        ' current value gives a negative residual.
        Dim CalculoDeValorResidual As Double = ValorActual - NovoValor
        '---------------------------

        Me.rodapeValorEmPagamento.Text = NovoValor
        Me.legendaValorResidual.Text = COLOCAR_NO_FORMATO_CLIENTE(CalculoDeValorResidual, True, "AOA", 4)
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        '//Variaveis
        Dim ValorPagoDestaVez As Double = Me.rodapeValorEmPagamento.Text
        Dim CodigoDoRecibo As String = Me.rodapeCodigorecibo.Text
        Dim CodigoDoRecibo_Detalhe As String = Me.rodapeReciboDetalhe.Text

        Dim ESTADO As Boolean
        ESTADO = GlobalReciboPagamentoDetalhe.AJUSTAR_VALOR_EM_PAGAMENTO_DO_RECIBO(Me.rodapeConexao.Text, CodigoDoRecibo_Detalhe, ValorPagoDestaVez)

        If ESTADO = True Then
            Dim MENSAGEM_DE_SUCESSO As String

            MENSAGEM_DE_SUCESSO = "O valor foi ajustado com sucesso!"

            MessageBox.Show(MENSAGEM_DE_SUCESSO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim MENSAGEM_DE_ERRO As String

            MENSAGEM_DE_ERRO = "Por favor seleccione um documento!"

            MessageBox.Show(MENSAGEM_DE_ERRO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
