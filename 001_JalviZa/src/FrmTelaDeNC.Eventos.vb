Partial Public Class FrmTelaDeNC
    Inherits System.Windows.Forms.Form

    Private Sub FrmTelaDeNC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '................................................FUNCIONALIDADES NCs
        '1-Iniciar o desconto financeiro da nota a zero
        rodapeDescontoFinanceiroDaNota.Text = "0"

        '2-Alterar textos de legendas do form com base no tipo de actividade em causa
        grupoMotivo.Text = "Por que razão está emitindo esta nota de créditos?"
        ' The activity is upper-cased here and in CADASTRAR before it is compared. The button
        ' handlers pass the footer text exactly as it is.
        Dim actividadeM = UCase((rodapeActividade.Text))

        ' Any activity other than "VENDA" gets the service-invoice caption.
        If actividadeM = "VENDA" Then
            legendaActividade.Text = "Factura de Venda de Mercadoria"
        Else
            legendaActividade.Text = "Factura de Prest. Serviço"
        End If

        '3-Buscar o valor residual para venda (ou a prestação de serviço)
        BUSCAR_VALOR_RESIDUAL_DA_VENDA_OU_DA_PS(actividadeM)

        '4-Preperar novo um ambiente limpo (sem detalhes de uma NC anterior)
        PREPARAR_AMBIENTE_AO_CARREGAR()

        '5-Exibição de detalhes
        CARREGAMENTO_DE_TODOS_DETALHES(actividadeM)
    End Sub


#Region "BOTOES DE ACOES DA NC"
    '1-BOTAO DE DA VENDA PARA NOTA - DV-->NC
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim actividadeM = rodapeActividade.Text

        DA_VENDA_PARA_NOTA(actividadeM)
    End Sub


    '2-BOTAO DA NOTA PARA VENDA NC-->DV
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim actividadeM = rodapeActividade.Text

        DA_NOTA_PARA_VENDA(actividadeM)
    End Sub
    '3-BOTAO DE TODOS DA VENDA PARA NOTA - DV-->NC
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim actividadeM = rodapeActividade.Text

        DA_VENDA_PARA_NOTA_TUDO(actividadeM)
    End Sub


    '4-BOTAO DE TODOS DA NOTA PARA VENDA NC-->DV
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim actividadeM = rodapeActividade.Text

        DA_NOTA_PARA_VENDA_TUDO(actividadeM)
    End Sub


    'BOTÃO DE CANCELAR A NOTA DE CREDITO EM CURSO
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        '1-Sempre que for cancelar uma nota deve devolver seus produtos para fazer um 'upadate on a duplicate on key' horizontal
        'Devolver produtos ou não para venda
        Dim tipoDeNota = rodapeActividade.Text
        ' A code of "0" marks a standard note that was not raised against a sale. Any other code
        ' means items came from the invoice, so every item is sent back to the sale before the
        ' form may close.
        If rodapeCodigoContraVenda.Text <> "0" Then
            '1.1-não é uma nota padrão baixada por venda(PS ou DV)
            'retornar tudo a venda# dados consigo mesmos para fazer aumentar a quant disponível em uma duplicate
            DA_NOTA_PARA_VENDA_TUDO(tipoDeNota)

            '1.2- Verificar se o utilizador tem produtos na tela da nota 
            '....porque se sim, temos que avistar para remover tudo até o momento que tentou cancelar a nota
            '2.1-Verifica se há produtos na nota que tu queres cancelar
            If tabelaProdutos.SelectedRows.Count > 0 Then
                'Tem produtos 
                Dim msg = "Não pode cancelar a emissão, porque há produtos na nota!" & vbNewLine & "Remova os produtos da nota e tente novamente."
                MessageBox.Show(msg, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                'NÃO TEM PRODUTOS. PODE SER CANCELADA.
                Close()
            End If

        Else
            '1.2-É uma nota (apenas uma NC para emissão de notas a crédito dos clientes)
            '1.3-Não vende e não retorna produtos a venda

            Dim msg2 = "Notamos que esta é uma NC padrã!" & vbNewLine & "Ela será mantida."
            ' The standard note is kept and the form closes without returning any items.
            MessageBox.Show(msg2, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
        End If

    End Sub

    'BOTÃO DE GRAVAR NOTA
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        CADASTRAR()
    End Sub
#End Region


#Region "outros"
    Private Sub selectorPgmtoDinheiro_CheckedChanged(sender As Object, e As EventArgs) Handles selectorPgmtoDinheiro.CheckedChanged
        SELECCIONAR_FORMA_DE_PAGAMENTO_EM_NUMERAIO()
    End Sub


    ''' <summary>
    ''' A double-click does the same as Button4, moving the selected item from the invoice to the
    ''' note.
    ''' </summary>
    Private Sub tabelaFactura_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaFactura.CellDoubleClick
        Dim tipoNotaM = rodapeActividade.Text

        DA_VENDA_PARA_NOTA(tipoNotaM)
    End Sub

    ''' <summary>
    ''' A double-click does the same as Button5, moving the selected item from the note back to the
    ''' invoice.
    ''' </summary>
    Private Sub tabelaProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaProdutos.CellDoubleClick
        Dim tipoNotaM = rodapeActividade.Text

        DA_NOTA_PARA_VENDA(tipoNotaM)
    End Sub

    'APLICAR DESCONTO FINANCEIRO DIGITADO PELO USER NOS DETALHES DE PAGAMENTOS
    Private Sub textoDescontoFinanceiro_TextChanged(sender As Object, e As EventArgs) Handles textoDescontoFinanceiro.TextChanged
        Dim EsteValor As Double = 0
        Dim EsteTotalDescFinanceiro As Double
        ' The label text is converted implicitly to Double, so a non-numeric footer value raises
        ' an InvalidCastException here.
        EsteTotalDescFinanceiro = rodapeDescontoFinanceiroDisponivel.Text

        ' Empty or non-numeric input counts as a discount of 0.
        If IsNumeric(textoDescontoFinanceiro.Text) Then
            EsteValor = textoDescontoFinanceiro.Text
        End If

        ' A value equal to the available limit is accepted. A value above it is not capped: the
        ' note's discount becomes 0 and the text turns red. For example, with 500 available,
        ' typing 500 gives 500, but typing 600 gives 0.
        If EsteTotalDescFinanceiro >= EsteValor Then
            rodapeDescontoFinanceiroDaNota.Text = EsteValor
            'Cor preta
            textoDescontoFinanceiro.ForeColor = Color.Black
        Else
            rodapeDescontoFinanceiroDaNota.Text = "0"
            'Cor vermelha
            textoDescontoFinanceiro.ForeColor = Color.Red
        End If

    End Sub

#End Region


#Region "FINALIZACAO DA NOTA"
    'ACÇÃO DO CADASTRAR DA NOTA
    Private Sub CADASTRAR()
        'Verificação da actividade da nota
        'Se Sucesso, continua Se nâo recusa a gravação
        Dim ACTIVIDADE_ = UCase((rodapeActividade.Text))

        ' Only the activities "VENDA" and "PS" can be recorded, compared in upper case. Anything
        ' else is refused.
        Select Case ACTIVIDADE_
            Case "VENDA", "PS"
                '1-Aqui carecte a verificação criteriosa dos dados
                If VALIDAR_TODOS_DADOS() = True Then
                    '2-Tomada de dados e envio dos dados para base
                    Dim CodigoContraVendaGerado As String
                    Dim Actividade = ACTIVIDADE_
                    Dim CodigoCaixa = Navegacao.CodigocaixaGaeral
                    Dim AnoFiscal As Integer = Navegacao.CodigoAnoFiscal
                    Dim Ambiente As String = "P"
                    Dim CaeAGT As String = rodapeCaeAGT.Text
                    Dim Serie As String = rodapeCodigoSerie.Text
                    Dim MoedaOriginal As String = rodapeCodigoSerie.Text
                    Dim NomeFunc As String = Navegacao.NomeFuncionarioLogado
                    Dim vendaOrigem As String = rodapeVendaOrigem.Text
                    Dim SerieTemMoedaEstrangeira = True
                    Dim MotivoEmissao As String = textoMotivo.Text
                    Dim FormaPagamento As Object = rodapeFormaDePagamento.Text
                    Dim TipoDeNota = rodapeTipoDeNotaQuant.Text
                    ' Each footer total is converted from its label text, so the footers must hold
                    ' numbers by this point.
                    Dim TotalGeralDebito As Double = rodapeTotalGeralDebitoOuCreditoNC.Text
                    ' The credit total is the same value as the debit total.
                    Dim TotalGeralCredito = TotalGeralDebito
                    Dim TotalAdiantamento As Double = 0
                    Dim SAFTPTTaxCode As Object = "Vazio"
                    Dim SAFTPTTaxExemptionReason As Object = "Vazio"

                    Dim totalGeralBruto As Double = rodapeTotalGeralBrutoNC.Text
                    Dim ValorTotalCambial = totalGeralBruto
                    Dim ValorTotalCambialDebito As Double = 0
                    Dim ValorTotalCambialCredito As Double = 0
                    Dim ValorTotalTributavel As Double = rodapeValorTributavel.Text
                    Dim CustoMedioPonderado As Double = rodapeCMV.Text
                    Dim ValorTotalIva As Double = rodapeTotalGeralIvaNC.Text
                    Dim DescontoComercial As Double = rodapeTotalGeralDescontoComercialNC.Text
                    Dim DescontoFinanceiro As Double = rodapeDescontoFinanceiroDaNota.Text
                    Dim bobina = False
                    Dim TotalGeral As Double = ValorTotalCambial + ValorTotalCambialDebito
                    Dim CartaoNC = False
                    Dim ChaveNC As String = Navegacao.BUSCAR_CHAVE_PRIVADA
                    Dim Caixa = Navegacao.CodigocaixaIndividual

                    '.....### INÍCIO DA VALIDAÇÃO e TOMADA DE DADOS DO FORMULÁRIO###......

                    If MotivoEmissao.Length > 3 Then
                        '2.1-Envio de dados
                        CodigoContraVendaGerado = ContraVenda.ADICIONAR(Actividade, CodigoCaixa, Caixa, AnoFiscal, totalGeralBruto, ValorTotalTributavel, ValorTotalCambial, ValorTotalCambialDebito, ValorTotalCambialCredito, SAFTPTTaxCode, DescontoComercial, DescontoFinanceiro, CustoMedioPonderado, ValorTotalIva, Ambiente, Navegacao.UsernameLogado, Navegacao.UsernameLogado, NomeFunc, vendaOrigem, SerieTemMoedaEstrangeira, Serie, MoedaOriginal, MotivoEmissao, FormaPagamento, TotalGeralCredito, TotalAdiantamento, CaeAGT, TipoDeNota, bobina, CartaoNC, ChaveNC)

                        '2.2-Emissão da nota
                        Dim quantidadeC = 1
                        Dim TipoCopia = 0
                        ' Shows one modal view per copy, numbered from 1. With quantidadeC at 1,
                        ' exactly one view opens.
                        While TipoCopia < quantidadeC
                            TipoCopia = TipoCopia + 1
                            Dim LimiteVisualizacao As New FrmNCView2023
                            LimiteVisualizacao.rodapeActividade.Text = "GERAL"
                            LimiteVisualizacao.rodapeCodigoFactura.Text = CodigoContraVendaGerado
                            LimiteVisualizacao.rodapeNumeroCopia.Text = TipoCopia
                            LimiteVisualizacao.ShowDialog()
                            LimiteVisualizacao.Dispose()
                        End While

                        ' The note is already recorded at this point. The form closes only after
                        ' the last view is closed, because ShowDialog blocks until then.
                        Me.Close()

                    Else

                        ' This runs when the reason has 3 characters or fewer. Nothing has been
                        ' recorded and the form stays open.
                        MessageBox.Show("Por favor informe um motivo da emissão deta nota!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If
                    '.....### FIM DA VALIDAÇÃO e TOMADA DE DADOS DO FORMULÁRIO###......

                End If

            Case Else
                ' No data is read or sent when the activity is not recognised.
                MessageBox.Show("A actividade é incorrecta. deve ser: VENDA ou PS")
        End Select

    End Sub
#End Region

End Class
