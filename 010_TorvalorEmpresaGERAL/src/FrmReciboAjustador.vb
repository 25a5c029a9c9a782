' Loads one receipt detail line and the record it points to via CodigoDoKilapiDado, then lets the
' user change the amount paid on that line. The rodape fields carry the connection, the receipt
' codes and the unformatted residual between handlers. Load writes the paid amount into
' textoValorPorPagar, and every numeric edit there copies the amount into rodapeValorEmPagamento.
' Gravar sends that amount to AJUSTAR_VALOR_EM_PAGAMENTO_DO_RECIBO and closes the form only on
' success.
Imports Torvalor.JalviZa

Public Class FrmReciboAjustador
    Private Sub BUSCAR_E_ECREVER()
        Dim REC As New GlobalReciboPagamentoDetalhe
        REC = GlobalReciboPagamentoDetalhe.BUSCAR_UM_ITEM_DO_RECIBO(rodapeConexao.Text, rodapeCodigorecibo.Text, rodapeReciboDetalhe.Text)
        Dim KIL As New GlobalKilapiDado
        KIL = GlobalKilapiDado.BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(rodapeConexao.Text, REC.CodigoDoKilapiDado)
        Dim CodigoDaVendaOuPS = REC.CodigoDaVendaOuPS
        Dim idDaConta = "1"

        Dim DDKilapi As Double = KIL.ValorKilapi
        Dim valor1 = COLOCAR_NO_FORMATO_CLIENTE(DDKilapi, True, "AOA", 4)

        Dim DDResidual As Double = KIL.ValorResidual
        Dim valor2 = COLOCAR_NO_FORMATO_CLIENTE(DDResidual, True, "AOA", 4)

        Dim tt = CDbl(REC.ValorPagoDestaVez)
        ' Previews the residual after this payment, e.g. residual 1000 and paid 250 give 750.
        Dim novoResidual As Double = KIL.ValorResidual - tt

        legendaNumeroFactura.Text = REC.IdInvoiceDeOrigemAGT
        legendaValorActual.Text = valor2
        legendaValorInicial.Text = valor1

        ' Kept unformatted so the TextChanged handler can parse it; the legenda labels hold
        ' formatted text.
        rodapeValorActual.Text = DDResidual
        ' Assigning this text raises TextChanged, which fills rodapeValorEmPagamento, so Gravar
        ' has a value even if the user edits nothing.
        textoValorPorPagar.Text = tt
        legendaValorResidual.Text = COLOCAR_NO_FORMATO_CLIENTE(novoResidual, True, "AOA", 4)
    End Sub

    Private Sub FrmReciboAjustador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ECREVER()
    End Sub

    Private Sub textoValorPorPagar_TextChanged(sender As Object, e As EventArgs) Handles textoValorPorPagar.TextChanged
        ' On non-numeric input the previous amount stays in rodapeValorEmPagamento.
        If Not IsNumeric(rodapeValorActual.Text) OrElse Not IsNumeric(textoValorPorPagar.Text) Then
            Exit Sub
        End If

        Dim v1 As Double = rodapeValorActual.Text
        Dim v2 As Double = textoValorPorPagar.Text
        Dim v3 = v1 - v2

        rodapeValorEmPagamento.Text = v2
        legendaValorResidual.Text = COLOCAR_NO_FORMATO_CLIENTE(v3, True, "AOA", 4)

    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click


        Dim v2 As Double
        v2 = rodapeValorEmPagamento.Text

        Dim cr = rodapeCodigorecibo.Text
        Dim ii = rodapeReciboDetalhe.Text
        Dim respostaEgeneraD = GlobalReciboPagamentoDetalhe.AJUSTAR_VALOR_EM_PAGAMENTO_DO_RECIBO(rodapeConexao.Text, ii, v2)
        If respostaEgeneraD = True Then
            Dim tx1 = "O valor foi ajustado com sucesso!"
            MessageBox.Show(tx1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim tx1 = "Por favor seleccione um documento!"
            MessageBox.Show(tx1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub botaoCalcelar_Click(sender As Object, e As EventArgs) Handles botaoCalcelar.Click
        Me.Close()
    End Sub
End Class
