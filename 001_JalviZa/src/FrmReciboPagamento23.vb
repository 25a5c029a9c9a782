''' <summary>
''' Payment receipt (RC) of a client's invoices bought on credit. The caller fills the footer:
''' rodapeCodigoRecibo "Novo", the client, and the debt (rodapeCodigoKilapiPrincipal) of the invoice
''' chosen, or "Novo" to take every debt of the client. The receipt stays pending until CONFIRMAR.
''' </summary>
Public Class FrmReciboPagamento23

    Private Sub PREPARAR_RECIBO()
        If UCase(rodapeCodigoRecibo.Text) = "NOVO" Then
            rodapeCodigoRecibo.Text = ReciboEmitido.ADICIONAR(rodapeCodigoCliente.Text, rodapeCodigoVenda.Text)
            If UCase(rodapeCodigoKilapiPrincipal.Text) <> "NOVO" And UCase(rodapeCodigoKilapiPrincipal.Text) <> "VAZIO" Then
                ReciboEmitidoDetalhe.ADICIONAR(rodapeCodigoRecibo.Text, rodapeCodigoKilapiPrincipal.Text)
            ElseIf rodapeCodigoCliente.Text <> "0" Then
                ReciboEmitidoDetalhe.ADICIONAR_TODOS_KILAPI_NESTE_RECIBO(rodapeCodigoCliente.Text, rodapeCodigoRecibo.Text)
            End If
        End If
        legendaCodigoRecibo.Text = rodapeCodigoRecibo.Text
        legendaNomeCliente.Text = cLIENTErESUMOsELECCAODaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(rodapeCodigoCliente.Text).NomeCliente
    End Sub

    Private Sub LISTAR_LINHAS()
        tabelaDividas.Rows.Clear()
        Dim Total As Double = 0
        Dim Contador As Integer = 0
        For Each Linha In ReciboEmitidoDetalhe.LISTAR_ITENS1(rodapeCodigoRecibo.Text)
            Contador += 1
            Total += CDbl(Linha.ValorPagoDestaVez)
            tabelaDividas.Rows.Add(Contador, Linha.CodigoReciboDetalhe, Linha.IdInvoiceDeOrigemAGT, Linha.DataDocOrigem.ToShortDateString,
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Linha.ValorDaDivida, True, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(Linha.ValorPagoDestaVez), True, "AOA", 4))
        Next
        rodapeValorTotal = Total
        legendaTotal.Text = "TOTAL A PAGAR: " & Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Total, True, "AOA", 4)
        CALCULAR_TROCO()
    End Sub

    Private rodapeValorTotal As Double
    Private FoiEmitido As Boolean = False

    Private Sub CALCULAR_TROCO()
        Dim Entregue As Double = If(IsNumeric(textoValorEntregue.Text), CDbl(textoValorEntregue.Text), 0)
        legendaTroco.Text = "TROCO: " & Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Math.Max(0, Entregue - rodapeValorTotal), True, "AOA", 4)
    End Sub

    Private Sub CONFIRMAR()
        Dim Entregue As Double = If(IsNumeric(textoValorEntregue.Text), CDbl(textoValorEntregue.Text), 0)
        If rodapeValorTotal <= 0 Then
            MessageBox.Show("Este cliente não tem facturas por pagar!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf comboFormaPagamento.Text = "" Then
            MessageBox.Show("Por favor seleccione a forma de pagamento!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Entregue < rodapeValorTotal Then
            ' A receipt settles the whole residual of its invoices (ReciboEmitidoDetalhe.ADICIONAR).
            MessageBox.Show("O valor entregue é inferior ao valor a pagar!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim CodigoAGT As String = ReciboEmitido.CONFIRMAR(rodapeCodigoRecibo.Text, comboFormaPagamento.Text, Navegacao.BUSCAR_CHAVE_PRIVADA())
            If UCase(CodigoAGT) <> "VAZIO" Then
                FoiEmitido = True
                ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(Navegacao.BUSCAR_STRING_DE_CONEXAO(), rodapeCodigoRecibo.Text, CodigoAGT, rodapeCodigoCliente.Text,
                                            Navegacao.PastaDeDados80, "RC", Navegacao.EstamosEmTeste, Navegacao.UsernameLogado)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub FrmReciboPagamento23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each Forma In FormasDepagamentoLocal.LISTAR_NOMES()
            comboFormaPagamento.Items.Add(Forma)
        Next
        PREPARAR_RECIBO()
        LISTAR_LINHAS()
    End Sub

    Private Sub legendaNomeCliente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles legendaNomeCliente.LinkClicked
        ' The picker writes the chosen client to the receipt (ReciboEmitido.ACTUALIZAR_CLIENTE); the
        ' client's debts then replace the lines.
        Navegacao.Codigo_do_momento = rodapeCodigoCliente.Text
        Dim Selector As New FrmSeleccionaCliVenda
        Selector.rodapeCodigovenda.Text = rodapeCodigoRecibo.Text
        Selector.rodapeCodigoTipoDocumento.Text = "RC"
        Selector.ShowDialog()
        If Navegacao.Codigo_do_momento <> rodapeCodigoCliente.Text Then
            rodapeCodigoCliente.Text = Navegacao.Codigo_do_momento
            ReciboEmitidoDetalhe.EXCLUIR_TODOS(rodapeCodigoRecibo.Text)
            ReciboEmitidoDetalhe.ADICIONAR_TODOS_KILAPI_NESTE_RECIBO(rodapeCodigoCliente.Text, rodapeCodigoRecibo.Text)
            legendaNomeCliente.Text = cLIENTErESUMOsELECCAODaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(rodapeCodigoCliente.Text).NomeCliente
            LISTAR_LINHAS()
        End If
    End Sub

    Private Sub textoValorEntregue_TextChanged(sender As Object, e As EventArgs) Handles textoValorEntregue.TextChanged
        CALCULAR_TROCO()
    End Sub

    Private Sub botaoConfirmar_Click(sender As Object, e As EventArgs) Handles botaoConfirmar.Click
        CONFIRMAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub FrmReciboPagamento23_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A receipt left without CONFIRMAR is dropped with its lines.
        If Not FoiEmitido Then ReciboEmitido.CANCELAR(rodapeCodigoRecibo.Text)
    End Sub
End Class
