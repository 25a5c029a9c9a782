' Starts issuing a payment receipt (document type RC) for the sale, client and debt identifier
' passed in, by showing the receipt form as a modal dialog. Before that, it checks in order that
' no sale is left open, that the cash register shift is open, and that the configured RC series
' passes validation. Each failed check shows an error message instead. When an open sale exists,
' the user may resume it in the sales screen, which is filled from the stored open sale rather
' than from the parameters.
Imports Torvalor.JalviZa
Module ModuloEmitirDocumentoDeFacturacao


    ''' <summary>
    ''' Nothing is returned. The four parameters are only copied into footer labels of the receipt
    ''' form, where that form reads them.
    ''' </summary>
    Public Sub EMITIR_UM_RECIBO(TipoItem50 As String, CodigoVenda50 As String, CodigoCliente50 As String, IdKilapi50 As String)


        'Abrir uma nova venda caso não exista nenhuma aberta
        Dim buscarVenda As String = UCase(VendaAberta.BUSCAR_CODIGO_VENDA_ABERTA())
        ' The lookup result is upper-cased, so the empty marker matches in any casing. Any other
        ' value is taken as the open sale's code and is used to reload that sale.
        If buscarVenda = "VAZIO" Then

            Dim StrConexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO

            'inserir as condições para o recibo de pagamento
            Dim TipoDocumento As String = "RC"

            'VERIFICAR ESTADO DA CAIXA
            If UCase(Navegacao.EstadoDaMinhaCaixaPT) = "ABERTO" Then


                ' The RC series is checked together with the electronic-invoicing flag. Only a
                ' valid series lets the receipt form open.
                Dim serieAplicacao As String = TipoDeDocumento.BUSCAR_SERIE_APLICACAO(TipoDocumento)
                Dim serieValida As Boolean
                serieValida = Validar.SERIE_DE_DOCUMENTOS(TipoDocumento, serieAplicacao, Navegacao.EstamosNaFE)

                If serieValida = True Then


                    If TipoDocumento = "RC" Or TipoDocumento = "RE" Then

                        'Abrir a nova venda para introduzir itens
                        Dim telaVenda As FrmReciboPagamento23 = New FrmReciboPagamento23
                        telaVenda.ShowInTaskbar = False
                        telaVenda.rodapeCodigoVenda.Text = CodigoVenda50
                        telaVenda.legendaDataEmissaoFactura.Text = Now.Date
                        telaVenda.rodapeCodigoCliente.Text = CodigoCliente50
                        telaVenda.rodapeCodigoKilapiPrincipal.Text = IdKilapi50
                        telaVenda.rodapeTipoItem.Text = TipoItem50
                        ' A new receipt starts with the literal code Novo rather than an existing
                        ' receipt code.
                        telaVenda.rodapeCodigoRecibo.Text = "Novo"
                        ' ShowDialog blocks, so this sub returns only after the receipt form is
                        ' closed.
                        telaVenda.ShowDialog()

                    Else

                        Dim settings_opcao1 As String = "Por favor, Selecione um tipo de documento válido: FR, FT, OR ou PP!"
                        MessageBox.Show(settings_opcao1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If


                Else

                    Dim settings_opcao1 As String = "AS SÉRIES NÃO ESTÃO NO FORMATO VÁLIDO PARA A AFACTURAÇÃO ELECTRÓNICA. VEJA:"
                    Dim settings_opcao2 As String = vbCrLf & vbCrLf & "SUA SÉRIE ACTUAL: " & serieAplicacao & vbCrLf
                    ' The message pairs the current series with the expected pattern, built from
                    ' the document type code plus a fixed sample suffix.
                    Dim settings_opcao3 As String = "FORMATO CORRECTO: " & TipoDocumento & "7026S44427N"
                    Dim settings_opcao As String = settings_opcao1 & settings_opcao2 & settings_opcao3
                    MessageBox.Show(settings_opcao, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Else

                Dim settings_opcao As String = "Por favor, primeiro abra o turno!"
                MessageBox.Show(settings_opcao, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else

            'ABRIR NOVA TELA DE VENDA PARA LANÇAR OS ITENS 
            Dim Settings_opcao1 As String = "NOTAMOS QUE EXISTE UMA FACTURA ABERTA!"
            Dim Settings_opcao2 As String = "Por favor, cancelar ou concluí-la primeiro."
            Dim Settings_opcao3 As String = vbCrLf & vbCrLf & "Deseja abrir e concluí-la?"
            Dim Settings_opcao As String = Settings_opcao1 & vbCrLf & Settings_opcao2 & Settings_opcao3

            ' Only a Yes answer reopens the sale; No ends the sub without issuing a receipt.
            If MessageBox.Show(Settings_opcao, "JALNEVAN/Notificação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                Dim vendaAbertaFechada As VendaAberta = New VendaAberta
                ' The stored open sale supplies the client, document type and item type, so the
                ' resumed sale keeps its original values.
                vendaAbertaFechada = VendaAberta.BUSCAR_VENDA_ABERTA(buscarVenda)

                Dim telaVenda As FrmTelaVenda = New FrmTelaVenda
                telaVenda.rodapeCodigoVenda.Text = buscarVenda
                telaVenda.rodapeCodigoVendaAberta.Text = buscarVenda
                telaVenda.rodapeCodigoCliente.Text = vendaAbertaFechada.CodigoCliente
                telaVenda.rodapeCodigoTipoDocumento.Text = vendaAbertaFechada.CodigoTipoDocumento
                telaVenda.rodapeTipoItem.Text = vendaAbertaFechada.TipoDeItem
                telaVenda.ShowDialog()

            End If

        End If


    End Sub


End Module
