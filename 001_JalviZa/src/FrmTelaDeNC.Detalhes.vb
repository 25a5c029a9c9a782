' Loads an origin invoice and the credit note drawn from it into two grids and a set of footer
' labels, and moves items between the two. The mover routines flag one item or all items of the
' origin sale in rodapeVendaOrigem as exported into the note, or unflag them. On success they call
' CARREGAMENTO_DE_TODOS_DETALHES, which reloads tabelaFactura and tabelaProdutos, classifies the
' note as "Total" or "Parcial" and decides the financial discount. Footer label Text is the shared
' state: loaders write numbers into it and later steps, including VALIDAR_TODOS_DADOS, read them
' back with implicit conversion, so BUSCAR_VALOR_RESIDUAL_DA_VENDA_OU_DA_PS must fill the discount
' labels before either runs.
Imports Torvalor
Imports Torvalor.CONTROLOS

Partial Public Class FrmTelaDeNC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses elsewhere in the partial class can bind to this
    ''' label's events.
    ''' </summary>
    Public WithEvents rodapeCodigoVenda As ToolStripStatusLabel

    ''' <summary>
    ''' With any activity other than exactly "VENDA" (the comparison is case-sensitive), reloads
    ''' both grids from the origin code. With "VENDA" no grid is reloaded here, so the item counts
    ''' compared below are whatever the labels already hold.
    ''' </summary>
    Private Sub CARREGAMENTO_DE_TODOS_DETALHES(Actividade_VENDA_ou_PS50 As String)

        ' Read before the reloads and converted implicitly, so a non-numeric label such as an
        ' empty one throws here; it is filled by BUSCAR_VALOR_RESIDUAL_DA_VENDA_OU_DA_PS.
        Dim descontoFinanceiroDisponivel As Double = rodapeDescontoFinanceiroDisponivel.Text

        If Actividade_VENDA_ou_PS50 = "VENDA" Then

        Else
            ' Order matters: both loaders write the same rodapeTotalGeral* labels, so loading the
            ' note second leaves the note's totals in place, and its payment step reads them.
            Call CARREGAR_DETALHES_DA_FACTURA_DE_PS(rodapeVendaOrigem.Text)
            Call CARREGAR_TODOS_DETALHES_DA_NOTA_DE_PS(rodapeVendaOrigem.Text)
        End If


        'TOTAL_DA_NOTA_DE_CREDITO


        Dim TotalItensFactura As Integer = rodapeTotalItensVendaOriginal.Text
        ' Comes from the note grid's row count, while the invoice count comes from
        ' QUANTOS_ITENS_TEM_ESTA_VENDA rather than from a grid.
        Dim totalItensDaNota As Integer = rodapeTotalDeItensdaNota.Text
        Dim TIPODENOTA As String = ""

        ' Example: invoice with 5 items and note with 5 gives "Total"; note with 3 gives
        ' "Parcial".
        If TotalItensFactura = totalItensDaNota Then
            TIPODENOTA = "Total"
        Else
            TIPODENOTA = "Parcial"
        End If

        rodapeTipoDeNotaQuant.Text = TIPODENOTA


        ' The discount field and the note's discount are only touched while a residual financial
        ' discount remains.
        If descontoFinanceiroDisponivel > 0 Then
            ' Despite the name, this tests tabelaFactura, the origin invoice grid, not the note
            ' grid.
            Dim tabelaNotaVazia As Boolean = (tabelaFactura.Rows.Count() = 0)

            If TIPODENOTA = "Parcial" Then
                'Depende da selecção
                textoDescontoFinanceiro.Enabled = True
                ' For a partial note the user types the discount, so the field is cleared and the
                ' note starts at zero.
                textoDescontoFinanceiro.Text = ""
                rodapeDescontoFinanceiroDaNota.Text = "0"

                If tabelaNotaVazia = True Then
                    ' Example: residual 1500 and an empty invoice grid give the note 1500,
                    ' overriding the zero set just above.
                    rodapeDescontoFinanceiroDaNota.Text = rodapeDescontoFinanceiroDisponivel.Text
                End If

            Else
                ' A total note takes the whole residual discount, so the field is locked and
                ' cannot change the amount.
                textoDescontoFinanceiro.Enabled = False

                rodapeDescontoFinanceiroDaNota.Text = rodapeDescontoFinanceiroDisponivel.Text
            End If
        Else
            ' The note discount label is left untouched in this branch.
            textoDescontoFinanceiro.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Prepares footer values for a new note: cash register code, document type and the local
    ''' series for that type.
    ''' </summary>
    Private Sub PREPARAR_AMBIENTE_AO_CARREGAR()
        ' The activity label text is what is passed as the second argument of the
        ' VendaCompartilhada constructor.
        Dim codigoUsuarioAdicionou As String = rodapeActividade.Text

        rodapeCaeAGT.Text = "xxxxxxxxxxxxxxxxxxxx"
        rodapeCodigoCaixa.Text = Navegacao.CodigocaixaGaeral

        Dim compartilhadorVenda As New VendaCompartilhada(Navegacao.BUSCAR_STRING_DE_CONEXAO(), codigoUsuarioAdicionou)

        ' UCase makes this selection case-insensitive, unlike the exact "VENDA" tests in the other
        ' routines.
        Select Case UCase(rodapeActividade.Text)
            Case "VENDA"

            Case Else

        End Select


        ' The same "NC" code is then passed to the series lookup, so the two must stay in step.
        rodapeCodigoTipoDocumento.Text = "NC"

        rodapeCodigoSerie.Text = Seriedor.BUSCAR_SERIE_LOCAL_DESTE_DOCUMENTO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), "NC")

    End Sub
    Private Sub LISTAR_TODOS_PRODUTOS(Codigo_Venda50 As String)

    End Sub

    ''' <summary>
    ''' Loads the note's items into tabelaProdutos and the note totals into the footer. The True
    ''' argument, against False in CARREGAR_DETALHES_DA_FACTURA_DE_PS for the same code, selects the
    ''' item set loaded here.
    ''' </summary>
    Private Sub CARREGAR_TODOS_DETALHES_DA_NOTA_DE_PS(Codigo_Venda50 As String)

        Dim VENDAprresumo00 As VendaPSDetalheResumoGeral2 = New VendaPSDetalheResumoGeral2(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Codigo_Venda50, True, "AOA", 1)

        Dim taxaIVAemNumero As Double = 0


        rodapeTotalGeralBrutoNC.Text = VENDAprresumo00.TotalSemDescontos
        rodapeTotalGeralDescontoComercialNC.Text = VENDAprresumo00.TotalDescontoComercial
        rodapeTotalGeralComDescComercial.Text = VENDAprresumo00.TotalComDescontoComercialSemIva

        rodapeTotalGeralDebitoOuCreditoNC.Text = VENDAprresumo00.ValorDebitoOuCredito

        ' Only this loader writes the taxable value and rodapeCMV; the invoice loaders leave those
        ' labels as they were.
        rodapeValorTributavel.Text = VENDAprresumo00.TotalTributavel

        rodapeTotalGeralIvaNC.Text = VENDAprresumo00.TotalDoIva
        rodapeTotalGeralComIva.Text = VENDAprresumo00.TotalComDescontoComercialComIva

        rodapeCMV.Text = VENDAprresumo00.TotalCurstoDasExistencias

        rodapeTotalGeralaPagar.Text = VENDAprresumo00.TotalFinalaPagarAOA

        ' The caption is formatted with True, while grid cells below use False with the same
        ' currency and 4.
        legendaTotalDaNota.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(VENDAprresumo00.TotalFinalaPagarAOA, True, "AOA", 4)


        Dim Detalhes As List(Of VendaPSDetalheResumo00) = New List(Of VendaPSDetalheResumo00)
        Detalhes = VENDAprresumo00.Lista_de_Itens


        ' Rows are numbered 1..n in load order, independent of any code in the data.
        Dim maxLinha As Integer = 0

        tabelaProdutos.Rows.Clear()

        For Each imprimir In Detalhes
            maxLinha = maxLinha + 1

            ' Column 9 receives Codigo_Item and DA_NOTA_PARA_VENDA reads it back with Cells(9), so
            ' reordering these arguments breaks item moves; the image and "Ver lotes" fill the
            ' last two columns.
            tabelaProdutos.Rows.Add(maxLinha, imprimir.Nome_Prod,
                                Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_nao_descontado_sem_IVA, False, "AOA", 4),
                                Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Desconto_comercial, False, "AOA", 4),
                                Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_descontado_sem_IVA, False, "AOA", 4),
                                Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Imposto_Unitario, False, "AOA", 4),
                                Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_Com_imposto, False, "AOA", 4),
                                 imprimir.Qtd,
                                 Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Total_com_imposto, False, "AOA", 4), imprimir.Codigo_Item, ImageList2.Images(0), "Ver lotes")

        Next
        ' Leaves no row preselected, so the movers need an explicit selection unless the grid has
        ' exactly one row.
        tabelaProdutos.ClearSelection()

        ' This count decides "Total" versus "Parcial" in CARREGAMENTO_DE_TODOS_DETALHES.
        rodapeTotalDeItensdaNota.Text = tabelaProdutos.Rows.Count


        ' Must run after the totals above, since it reads rodapeTotalGeralaPagar.
        Call SELECCIONAR_FORMA_DE_PAGAMENTO_EM_NUMERAIO()

    End Sub

    ''' <summary>
    ''' Same shape as the PS invoice loader, but built from VendaDetalheResumoGeral2 and counting
    ''' items through ffVD.
    ''' </summary>
    Private Sub CARREGAR_DETALHES_DA_FACTURA_DE_VENDA(Codigo_Venda50 As String)
        Dim VENDAprresumo00 As VendaDetalheResumoGeral2 = New VendaDetalheResumoGeral2(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Codigo_Venda50, False, "AOA", 1)

        Dim taxaIVAemNumero As Double = 0


        rodapeTotalGeralBrutoNC.Text = VENDAprresumo00.TotalSemDescontos
        rodapeTotalGeralDescontoComercialNC.Text = VENDAprresumo00.TotalDescontoComercial
        rodapeTotalGeralComDescComercial.Text = VENDAprresumo00.TotalComDescontoComercialSemIva

        rodapeTotalGeralDebitoOuCreditoNC.Text = VENDAprresumo00.ValorDebitoOuCredito

        rodapeTotalGeralIvaNC.Text = VENDAprresumo00.TotalDoIva
        rodapeTotalGeralComIva.Text = VENDAprresumo00.TotalComDescontoComercialComIva
        rodapeTotalGeralaPagar.Text = VENDAprresumo00.TotalFinalaPagarAOA

        legendaTotalDaFctura.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(VENDAprresumo00.TotalFinalaPagarAOA, True, "AOA", 4)


        Dim Detalhes As List(Of VendaDetalheResumo00) = New List(Of VendaDetalheResumo00)
        Detalhes = VENDAprresumo00.Lista_de_Itens


        Dim maxLinha As Integer = 0
        tabelaFactura.Rows.Clear()
        For Each imprimir In Detalhes
            maxLinha = maxLinha + 1
            tabelaFactura.Rows.Add(maxLinha, imprimir.Nome_Prod,
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_nao_descontado_sem_IVA, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Desconto_comercial, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_descontado_sem_IVA, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Imposto_Unitario, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_Com_imposto, False, "AOA", 4),
                                    imprimir.Qtd,
                                    Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Total_com_imposto, False, "AOA", 4),
                                    imprimir.Codigo_Item, ImageList2.Images(0), "Ver lotes")
        Next
        tabelaFactura.ClearSelection()

        ' The original item count comes from this call, not from tabelaFactura's row count.
        Dim QuantiaItens As Integer = ffVD.QUANTOS_ITENS_TEM_ESTA_VENDA(Codigo_Venda50)

        rodapeTotalItensVendaOriginal.Text = QuantiaItens

    End Sub

    ''' <summary>
    ''' Loads the origin PS invoice into tabelaFactura with the same column layout as the note grid,
    ''' so Cells(9) again holds Codigo_Item.
    ''' </summary>
    Private Sub CARREGAR_DETALHES_DA_FACTURA_DE_PS(Codigo_Venda50 As String)

        Dim VENDAprresumo00 As VendaPSDetalheResumoGeral2 = New VendaPSDetalheResumoGeral2(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Codigo_Venda50, False, "AOA", 1)

        Dim taxaIVAemNumero As Double = 0


        rodapeTotalGeralBrutoNC.Text = VENDAprresumo00.TotalSemDescontos
        rodapeTotalGeralDescontoComercialNC.Text = VENDAprresumo00.TotalDescontoComercial
        rodapeTotalGeralComDescComercial.Text = VENDAprresumo00.TotalComDescontoComercialSemIva

        rodapeTotalGeralDebitoOuCreditoNC.Text = VENDAprresumo00.ValorDebitoOuCredito


        rodapeTotalGeralIvaNC.Text = VENDAprresumo00.TotalDoIva
        rodapeTotalGeralComIva.Text = VENDAprresumo00.TotalComDescontoComercialComIva

        rodapeTotalGeralaPagar.Text = VENDAprresumo00.TotalFinalaPagarAOA

        legendaTotalDaFctura.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(VENDAprresumo00.TotalFinalaPagarAOA, True, "AOA", 4)


        Dim Detalhes As List(Of VendaPSDetalheResumo00) = New List(Of VendaPSDetalheResumo00)
        Detalhes = VENDAprresumo00.Lista_de_Itens


        Dim maxLinha As Integer = 0
        tabelaFactura.Rows.Clear()
        For Each imprimir In Detalhes
            maxLinha = maxLinha + 1
            tabelaFactura.Rows.Add(maxLinha, imprimir.Nome_Prod,
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_nao_descontado_sem_IVA, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Desconto_comercial, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_descontado_sem_IVA, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Imposto_Unitario, False, "AOA", 4),
                                   Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Preco_Unitario_Com_imposto, False, "AOA", 4),
                                    imprimir.Qtd,
                                    Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(imprimir.Total_com_imposto, False, "AOA", 4),
                                    imprimir.Codigo_Item, ImageList2.Images(0), "Ver lotes")
        Next
        tabelaFactura.ClearSelection()

        ' Stored as the reference count that the note's row count is compared against.
        Dim QuantiaItens As Integer = ffPS.QUANTOS_ITENS_TEM_ESTA_VENDA(Codigo_Venda50)

        rodapeTotalItensVendaOriginal.Text = QuantiaItens

    End Sub

    ''' <summary>
    ''' Copies four total/returned/available triples from NotaCreditoEstatistica for the origin code
    ''' and activity: financial discount, commercial discount, sale value and VAT.
    ''' </summary>
    Private Sub BUSCAR_VALOR_RESIDUAL_DA_VENDA_OU_DA_PS(iDaCTIVIDADE50 As String)
        Dim OrigemDaNota = rodapeVendaOrigem.Text

        Dim VendaNcreditoestatistica As NotaCreditoEstatistica = New NotaCreditoEstatistica(OrigemDaNota, iDaCTIVIDADE50)

        rodapeDescontoFinanceiroTotal.Text = VendaNcreditoestatistica.Desconto_Financeito_Total
        rodapeDescontoFinanceiroDevolvido.Text = VendaNcreditoestatistica.Desconto_Financeito_Devolvido
        ' This available value is what CARREGAMENTO_DE_TODOS_DETALHES and VALIDAR_TODOS_DADOS
        ' later read back from the label.
        rodapeDescontoFinanceiroDisponivel.Text = VendaNcreditoestatistica.Desconto_Financeito_Residual

        rodapeDescontoComercialTotal.Text = VendaNcreditoestatistica.Desconto_Comercial_Total
        rodapeDescontoComercialDevolvido.Text = VendaNcreditoestatistica.Desconto_Comercial_Devolvido
        rodapeDescontoComercialDisponivel.Text = VendaNcreditoestatistica.Desconto_Comercial_Residual


        rodapeValorVendaTotal.Text = VendaNcreditoestatistica.Valor_da_venda_Total
        rodapeValorVendaDevolvido.Text = VendaNcreditoestatistica.Valor_da_venda_Devolvido
        rodapeValorVendaDisponivel.Text = VendaNcreditoestatistica.Valor_da_venda_Disponivel

        rodapeValorIVATotal.Text = VendaNcreditoestatistica.Valor_da_iva_Total
        rodapeValorIVADevolvido.Text = VendaNcreditoestatistica.Valor_da_iva_Devolvido
        rodapeValorIVADisponivel.Text = VendaNcreditoestatistica.Valor_da_iva_Disponivel

        ' Enables the discount field only while a financial discount remains; a later reload can
        ' disable it again for a total note.
        If VendaNcreditoestatistica.Desconto_Financeito_Residual > 0 Then
            textoDescontoFinanceiro.Enabled = True


        Else
            textoDescontoFinanceiro.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Unflags every item of the origin sale from the note; "VENDA" goes through
    ''' VendasDetalhesCompartilhada, any other activity through ffPS.
    ''' </summary>
    Private Sub DA_NOTA_PARA_VENDA_TUDO(Actividade_VENDA_ou_VD50 As String)
        Dim compartilhadora As VendasDetalhesCompartilhada = New VendasDetalhesCompartilhada(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Actividade_VENDA_ou_VD50)

        Dim estado As Boolean = False

        If Actividade_VENDA_ou_VD50 = "VENDA" Then
            estado = compartilhadora.ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, False)
        Else
            estado = ffPS.ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, False)
        End If


        ' Grids reload only on success so they mirror the stored flags; on failure they keep their
        ' previous contents.
        If estado = True Then

            Call CARREGAMENTO_DE_TODOS_DETALHES(Actividade_VENDA_ou_VD50)

        Else
            MessageBox.Show("Falha!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of DA_NOTA_PARA_VENDA_TUDO, passing True to flag every item into the note.
    ''' </summary>
    Private Sub DA_VENDA_PARA_NOTA_TUDO(Actividade_VENDA_ou_VD50 As String)
        Dim compartilhadora As VendasDetalhesCompartilhada = New VendasDetalhesCompartilhada(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Actividade_VENDA_ou_VD50)

        Dim estado As Boolean = False

        If Actividade_VENDA_ou_VD50 = "VENDA" Then
            estado = compartilhadora.ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, True)
        Else
            estado = ffPS.ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, True)
        End If


        If estado = True Then

            Call CARREGAMENTO_DE_TODOS_DETALHES(Actividade_VENDA_ou_VD50)

        Else
            MessageBox.Show("Falha!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    ''' <summary>
    ''' Requires exactly one selected row, or a grid holding a single row. Example: one row and no
    ''' selection uses row 0, while a selected row always takes precedence.
    ''' </summary>
    Private Sub DA_VENDA_PARA_NOTA(Actividade_VENDA_ou_VD50 As String)
        'Último item selectionado
        If (tabelaFactura.SelectedRows.Count = 1) Or (tabelaFactura.Rows.Count = 1) Then

            Dim CelulaCodigoVenda As String = ""

            If tabelaFactura.SelectedRows.Count = 1 Then
                ' Column 9 holds Codigo_Item as placed by the loaders; the value is converted
                ' implicitly to String.
                CelulaCodigoVenda = tabelaFactura.SelectedRows(0).Cells(9).Value
            Else
                CelulaCodigoVenda = tabelaFactura.Rows(0).Cells(9).Value
            End If


            Dim compartilhadora As VendasDetalhesCompartilhada = New VendasDetalhesCompartilhada(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Actividade_VENDA_ou_VD50)

            Dim estado As Boolean = False

            If Actividade_VENDA_ou_VD50 = "VENDA" Then
                ' True flags this one item of the origin sale for the note.
                estado = compartilhadora.ASSINALAR_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, CelulaCodigoVenda, True)
            Else
                estado = ffPS.ASSINALAR_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, CelulaCodigoVenda, True)
            End If

            If estado = True Then
                Call CARREGAMENTO_DE_TODOS_DETALHES(Actividade_VENDA_ou_VD50)

            Else
                MessageBox.Show("Falha!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo da factura!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub


    ''' <summary>
    ''' Mirror of DA_VENDA_PARA_NOTA on the note grid, passing False to take the item back out of
    ''' the note.
    ''' </summary>
    Private Sub DA_NOTA_PARA_VENDA(Actividade_VENDA_ou_VD50 As String)
        'Último item selectionado
        If (tabelaProdutos.SelectedRows.Count = 1) Or (tabelaProdutos.Rows.Count = 1) Then


            Dim CelulaCodigoVenda As String = ""

            If tabelaProdutos.SelectedRows.Count = 1 Then
                CelulaCodigoVenda = tabelaProdutos.SelectedRows(0).Cells(9).Value
            Else
                CelulaCodigoVenda = tabelaProdutos.Rows(0).Cells(9).Value
            End If


            Dim compartilhadora As VendasDetalhesCompartilhada = New VendasDetalhesCompartilhada(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Actividade_VENDA_ou_VD50)

            Dim estado As Boolean = False

            If Actividade_VENDA_ou_VD50 = "VENDA" Then
                estado = compartilhadora.ASSINALAR_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, CelulaCodigoVenda, False)
            Else
                estado = ffPS.ASSINALAR_PARA_EXPORTAR_NA_NOTA(rodapeVendaOrigem.Text, CelulaCodigoVenda, False)
            End If

            If estado = True Then
                Call CARREGAMENTO_DE_TODOS_DETALHES(Actividade_VENDA_ou_VD50)

            Else
                MessageBox.Show("Falha!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo da factura!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub


    ''' <summary>
    ''' A non-numeric total falls back to 0, and the payment summary is always built as
    ''' "Numerário"/"NU"/"Banco" for that amount.
    ''' </summary>
    Private Sub SELECCIONAR_FORMA_DE_PAGAMENTO_EM_NUMERAIO()
        Dim totalDaNota As Double = 0

        If IsNumeric(rodapeTotalGeralaPagar.Text) = True Then
            totalDaNota = rodapeTotalGeralaPagar.Text
        End If

        ' This instance is replaced by the object returned on the next statement.
        Dim prepararFormaPagamento As Torvalor.JalviZa.FormaDePgmtDaFacturaresumo = New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo

        prepararFormaPagamento = Torvalor.JalviZa.ModoPgmtoConverter.DE_NUMEROS_PARA_XML_E_TOTAIS(
                 "Numerário", "NU", "Banco", totalDaNota)

        rodapeFormaDePagamento.Text = prepararFormaPagamento.Texto

    End Sub


    ''' <summary>
    ''' Returns True only when the typed discount does not exceed the available one and the note's
    ''' gross value is positive; the discount check runs first, so only one message shows.
    ''' </summary>
    Private Function VALIDAR_TODOS_DADOS() As Boolean

        Dim Desconto_Financeiro_Insert As Double = 0
        ' Both labels are converted implicitly and throw if they are not numeric.
        Dim Desconto_Financeiro_Disponivel As Double = rodapeDescontoFinanceiroDisponivel.Text
        Dim ValorNotaCred As Double = rodapeTotalGeralBrutoNC.Text

        ' A blank or non-numeric discount counts as 0 and passes the discount check.
        If IsNumeric(textoDescontoFinanceiro.Text) = True Then
            Desconto_Financeiro_Insert = textoDescontoFinanceiro.Text
        End If


        ' Example: available 1000 and typed 1200 fails; typed 1000 passes, since equality is
        ' allowed.
        If Desconto_Financeiro_Disponivel >= Desconto_Financeiro_Insert Then
            If ValorNotaCred > 0 Then
                Return True
            Else
                Dim mensagem As String = ""
                mensagem = mensagem & "O valor da nota deve ser maior que zero!"

                MessageBox.Show(mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Else
            Dim mensagem As String = ""
            mensagem = mensagem & "O desconto não pode ser superior ao da Factura!"

            MessageBox.Show(mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End If

    End Function

End Class
