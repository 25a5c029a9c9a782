''' <summary>
''' Lists sales documents in a grid filtered by user, date range and name or NIF text, and runs
''' document actions on the single selected row. LISTAR_TODAS_VENDAS rebuilds every row from
''' VendaSoftware.LISTAR_VENDAS and then calls PINTAR_TABELA_INSERCAO, which colours the rows by
''' reading fixed column positions, so the column order in Rows.Add is a contract shared by the
''' painter and all action methods. Load, each filter control change, the reload button and every
''' action that can create or change a document all end in a full reload. Actions show the same
''' error message unless exactly one row is selected.
''' </summary>
Public Class FzMenuVendas

    Private Sub LISTAR_MICRO_CATEGORIAS()
        Dim LISTA As List(Of String)
        LISTA = New List(Of String)
        LISTA = UtilizadorLocal.LISTAR_TODOS_USERNAME(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        comboUsername.Items.Clear()
        comboUsername.Items.Add("Todos")
        For Each Item As String In LISTA
            comboUsername.Items.Add(Item)
        Next
    End Sub
    Private Sub PINTAR_TABELA_INSERCAO()

        ' Column 11 holds the portal status text; it receives the status colour instead of the
        ' default row colour.
        Dim NumeroDaColunaEstado As Integer = 11
        Dim StiloFonteDaGrelha As DataGridViewCellStyle
        StiloFonteDaGrelha = New DataGridViewCellStyle
        ' Reads the row count once, so it must run after LISTAR_TODAS_VENDAS has added all rows.
        Dim LinhasTotais = Me.tabelaVendas.Rows.Count

        Dim BackColor As Color
        Dim ForeColor As Color
        Dim ForeColorLinha As Color
        Dim ForeColorB As Color


        Dim X As Integer
        For X = 0 To (LinhasTotais - 1)

            ' Colours are reset for each row so one row's result never carries over to the next.
            ForeColor = Color.Black
            ForeColorLinha = Color.Black
            ForeColorB = Color.Black

            BackColor = Me.tabelaVendas.Rows(X).Cells(0).Style.BackColor
            ' Cell indexes follow the Rows.Add order in LISTAR_TODAS_VENDAS: 6 is the
            ' "Normal"/"Anulado"/"Rectificado" text, 9 the residual (stored as text and converted
            ' here), 12 the submitted flag, 14 the unrounded net value, 16 the rectified flag, 18
            ' the raw portal status code.
            Dim StrSerieEstadoNaFE As String = Me.tabelaVendas.Rows(X).Cells(6).Value
            Dim StrCodigoDocumento As String = Me.tabelaVendas.Rows(X).Cells(8).Value
            Dim ValorResidual As Double = Me.tabelaVendas.Rows(X).Cells(9).Value
            Dim estadoSIGEN_docAGT As String = Me.tabelaVendas.Rows(X).Cells(10).Value
            Dim agtIdDocNaFe As String = Me.tabelaVendas.Rows(X).Cells(11).Value
            Dim foiSubmetido As Boolean = Me.tabelaVendas.Rows(X).Cells(12).Value
            Dim EstadoSIGE_DocSIGNATAFE As String = Me.tabelaVendas.Rows(X).Cells(13).Value
            Dim CODIGODOCUMENTOFE As String = Me.tabelaVendas.Rows(X).Cells(18).Value
            Dim VALORDOCUMENTOVENDA As Double = Me.tabelaVendas.Rows(X).Cells(14).Value
            Dim foiRectificada As Boolean = Me.tabelaVendas.Rows(X).Cells(16).Value


            If foiSubmetido = True Then
                If CODIGODOCUMENTOFE = "P" Then
                    ForeColor = Color.Purple
                ElseIf CODIGODOCUMENTOFE = "V" Then
                    ForeColor = Color.Green
                ElseIf CODIGODOCUMENTOFE = "I" Then
                    ForeColor = Color.Orange
                ElseIf CODIGODOCUMENTOFE = "E" Or CODIGODOCUMENTOFE = "R" Then
                    ForeColor = Color.Red
                ElseIf CODIGODOCUMENTOFE = "" Or CODIGODOCUMENTOFE = "D" Then
                    ForeColor = Color.Orange
                Else
                    ForeColor = Color.Red
                End If
            Else
                ForeColor = Color.Black
            End If

            ' Colours the total by payment state, comparing the residual with the unrounded net
            ' value in column 14. Example: net 1000 with residual 1000 gives red, residual 400
            ' gives green, residual 0 gives blue.
            If ValorResidual > 0 Then
                If ValorResidual = VALORDOCUMENTOVENDA Then
                    ForeColorB = Color.Red
                Else
                    ForeColorB = Color.Green
                End If
            Else
                ForeColorB = Color.Blue
            End If


            Me.tabelaVendas.Rows(X).Cells(0).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(1).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(2).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(3).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(4).Style.ForeColor = ForeColorB
            Me.tabelaVendas.Rows(X).Cells(5).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(6).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(7).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(8).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(9).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(10).Style.ForeColor = ForeColorLinha
            ' Column 11 is set to the row colour here and then overwritten by the next line; the
            ' later assignment is the one that remains.
            Me.tabelaVendas.Rows(X).Cells(11).Style.ForeColor = ForeColorLinha
            Me.tabelaVendas.Rows(X).Cells(NumeroDaColunaEstado).Style.ForeColor = ForeColor

            ' Only "Anulado" starts with "A" among the labels written to column 6, so annulled
            ' rows get white-on-black in that column, applied after the colours above so it
            ' overrides them.
            Dim EhAnulado As Boolean = Microsoft.VisualBasic.Left(StrSerieEstadoNaFE, 1) = "A"
            If EhAnulado = True Then
                ForeColorLinha = Color.White
                BackColor = Color.Black
                Me.tabelaVendas.Rows(X).Cells(6).Style.ForeColor = ForeColorLinha
                Me.tabelaVendas.Rows(X).Cells(6).Style.BackColor = BackColor
            End If
        Next

    End Sub
    Private Sub LISTAR_TODAS_VENDAS()


        ' The date pickers' values are converted to text in the current culture before being
        ' passed as the range bounds.
        Dim dataDe As String = textodata1.Value
        Dim dataAte As String = textoData2.Value
        Dim nomeOuNif As String = textoNomeOuNif.Text
        Dim filtroUsername As String = comboUsername.Text

        ' The flag is fixed at True here, and the name/NIF text is always passed, even when empty.
        Dim temosPesquisaPorNIfOuNome As Boolean = True
        Dim ListaDeProdutos As List(Of VendaSoftware)
        ListaDeProdutos = New List(Of VendaSoftware)

        ListaDeProdutos = VendaSoftware.LISTAR_VENDAS(filtroUsername, dataDe, dataAte, nomeOuNif, "FT", "FR", "FT", temosPesquisaPorNIfOuNome)

        ' Clears the old rows so each reload replaces the grid rather than appending to it.
        tabelaVendas.Rows.Clear()
        Dim contador As Integer = 0

        For Each VendaAtual As VendaSoftware In ListaDeProdutos
            ' Row numbers start at 1 in list order and are formatted with a length argument of 3,
            ' so they restart on every reload.
            contador += 1

            Dim NumeroFormatado As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)
            Dim IdVendaSige As String = VendaAtual.CodigoVendaSige
            Dim IdCliente As String = VendaAtual.CodigoCliente
            Dim agtId As String = VendaAtual.CodigoVendaAGT
            Dim CodigoModulo As String = VendaAtual.CodigoModuloDaActividade
            Dim codigoClilkente As String = VendaAtual.CodigoCliente
            Dim NIF As String = VendaAtual.NifCliente
            Dim NomeCliente As String = VendaAtual.NomeCliente
            Dim dataHora As Date = VendaAtual.DataHoraVenda
            Dim IdTipoDoc As String = VendaAtual.CodigoTipoDocumento
            Dim RequisicaoFE As String = VendaAtual.AgtCodigoRequisicaoNaFE
            Dim EstadoAgtNaFe As String = VendaAtual.AgtEstadoJalnevanFormatadoNaFE
            Dim ValorResidual As String = VendaAtual.ValorResidual
            Dim foiSubmetido As Boolean = VendaAtual.AgtFoiSubmetidoNaFE
            Dim EstadoSIGE_DocSIGNATAFE As String = VendaAtual.AgtEstadoJalnevanNaFE
            Dim EstadoPortalAngola As String = VendaAtual.AgtEstadoAgtNaFE
            Dim codigoKilapiDado As String = VendaAtual.CodigoKilapiDado
            Dim foiRectificada As Boolean = VendaAtual.FoiRectificadaEN
            Dim RScodigoCausaRectificacao As String = VendaAtual.TipoRectificacao
            ' The displayed total is rounded to 2 decimals and formatted as AOA; column 14 keeps
            ' the unrounded value for the residual comparison in PINTAR_TABELA_INSERCAO.
            Dim Total As Double = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(VendaAtual.ValorLiquido, 2)
            Dim TotalFormatado As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Total, False, "AOA", 4)


            Dim index = 0
            ' Maps the portal status to an ImagensESTADOAGT image index; the list needs at least
            ' six images for the Case Else index 5.
            Select Case EstadoPortalAngola
                Case "P"
                    index = 0
                Case "V"
                    index = 1
                Case "I"
                    index = 2
                Case "E", "R"
                    index = 3
                Case "", "D"
                    index = 4
                Case Else
                    index = 5
            End Select

            ' Implicit Date-to-String conversion uses the current culture's format.
            Dim dataFormatadaFinal As String = dataHora
            Dim Tipo_de_QR_CODE = "Normal"

            ' An annulled document shows "Anulado" even if it was also rectified; the rectified
            ' label is only used when the document is not annulled.
            If VendaAtual.EstadoDoDocumento = "A" Then
                Tipo_de_QR_CODE = "Anulado"
            Else
                If foiRectificada Then
                    Tipo_de_QR_CODE = "Rectificado"
                End If
            End If

            ' The argument order fixes the column indexes read by the painter and by every action
            ' method; inserting or moving a value here shifts all of them.
            Me.tabelaVendas.Rows.Add(NumeroFormatado, IdVendaSige, agtId, dataFormatadaFinal, TotalFormatado, NomeCliente, Tipo_de_QR_CODE, IdCliente, IdTipoDoc, ValorResidual, RequisicaoFE, EstadoAgtNaFe, foiSubmetido, EstadoSIGE_DocSIGNATAFE, VendaAtual.ValorLiquido, codigoKilapiDado, foiRectificada, ImagensESTADOAGT.Images(index), EstadoPortalAngola)


        Next

        ' Clears the selection so no row is treated as selected after a reload; the user must pick
        ' one before an action runs.
        tabelaVendas.ClearSelection()
        ' Painting runs last because it reads the values just written into the cells.
        PINTAR_TABELA_INSERCAO()

    End Sub
    Private Sub IR_PARA_EMITIR_NOVA_FACTURA(IdTipo50 As String)

    End Sub
    Private Sub IR_PARA_ANULAR_FACTURA()

        If tabelaVendas.SelectedRows.Count = 1 Then

        Else
            Dim msg As String
            msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub IR_PARA_EMITIR_NOVO_RECIBO()
        ' Requires exactly one selected row; none or several give the same error message.
        If tabelaVendas.SelectedRows.Count = 1 Then

            ' The footer text is forwarded unchanged to EMITIR_UM_RECIBO as its first argument.
            Dim EHSERVICO = rodapeTipoItem.Text
            Dim idVendaOrigem As String = Me.tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigoDocFT As String = Me.tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim nomeDoCliente As String = Me.tabelaVendas.SelectedRows(0).Cells(15).Value
            ' Column 9 stores the residual as text; it converts to Double here, and a value of
            ' zero or less blocks the receipt as already fully paid.
            Dim ValorResidual As Double = Me.tabelaVendas.SelectedRows(0).Cells(9).Value


            If ValorResidual > 0 Then

                ModuloEmitirDocumentoDeFacturacao.EMITIR_UM_RECIBO(EHSERVICO, idVendaOrigem, codigoDocFT, nomeDoCliente)

                ' Reloads after the receipt flow returns, so the new residual and row colour are
                ' shown.
                LISTAR_TODAS_VENDAS()
            Else

                Dim msg As String
                msg = "ESTA FACTURA JÁ FOI TOTALMENTE PAGA!"
                MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        Else
            Dim msg As String
            msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub IR_PARA_EMITIR_NOTA_DE_CREDITO()
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim StrDados As String = rodapeTipoItem.Text
            Dim idVendaOriginal As String = Me.tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigoDocFT As String = Me.tabelaVendas.SelectedRows(0).Cells(7).Value
            ' Column 16 holds the rectified flag; a document already rectified cannot get another
            ' credit note from this screen.
            Dim foiRectificada As Boolean = Me.tabelaVendas.SelectedRows(0).Cells(16).Value

            If foiRectificada = False Then

                ' Opens the sale screen in "NC" mode, passing column 7 and the original sale id
                ' from column 1, then reloads when it returns.
                Controlo.IR_PARA_TELA_DE_VENDA(StrDados, "NC", codigoDocFT, idVendaOriginal)

                LISTAR_TODAS_VENDAS()
            Else

                Dim msg As String
                msg = "Este documento já foi rectificado!"
                MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        Else
            Dim msg As String
            msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub
    Private Sub IR_PARA_FACTURA_SEGUNDA_VIA()
        If tabelaVendas.SelectedRows.Count = 1 Then


            ' Reprints the selected document as a second copy; column 7 is passed both as the
            ' document code and as the SAF-T type, and column 8 as the base code.
            Dim IdVenda As String = Me.tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigoDocAGT As String = Me.tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim CodigoDocumentoSige As String = Me.tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim CodigoDocumentoSigeBase As String = Me.tabelaVendas.SelectedRows(0).Cells(8).Value
            Dim TipoSaftDoDoumentoSige As String = Me.tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim PastaTrabalho As String = Navegacao.PastaDeDados80
            Dim ehSegundaVia As Boolean = True
            Dim conexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
            ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(conexao, IdVenda, codigoDocAGT, TipoSaftDoDoumentoSige, PastaTrabalho, CodigoDocumentoSigeBase, ehSegundaVia, Navegacao.UsernameLogado)

        Else
            Dim msg As String
            msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' The guide type comes from the buttons as "GR" or "GG" and is passed through unchanged to the
    ''' print routine.
    ''' </summary>
    Private Sub IR_PARA_UMA_GUIA(IdTipoGuia_GR_ou_GG)
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim IdVenda As String = Me.tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigoDocAGT As String = Me.tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim TipoSaftDoDoumentoSige As String = Me.tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim TipoGuiaGR_GG As String = IdTipoGuia_GR_ou_GG
            Dim PastaTrabalho As String = Navegacao.PastaDeDados80
            ' Guides are also printed with the second-copy flag set to True.
            Dim ehSegundaVia As Boolean = True
            Dim conexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO

            ModuloImprimirFactura.IMPRIMIR_GUIA_DE_DOCUMENT_DE_VENDA(conexao, IdVenda, codigoDocAGT, TipoSaftDoDoumentoSige, PastaTrabalho, TipoGuiaGR_GG, ehSegundaVia, Navegacao.UsernameLogado)


        Else
            Dim msg As String
            msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub IR_PARA_ANULAR_VENDA()
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim idVenda As String = Me.tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigoDocAGT As String = Me.tabelaVendas.SelectedRows(0).Cells(2).Value
            ' Here the document type is read from column 8, unlike the print actions, which pass
            ' column 7 as their type.
            Dim TipoSaftDoDoumentoSige As String = Me.tabelaVendas.SelectedRows(0).Cells(8).Value

            ' The annul form receives the sale id, portal id, document type, connection string and
            ' the user who annuls through its footer labels, so they must be set before ShowDialog.
            Dim objAnulacao As FrmAnularDOCUMENTO
            objAnulacao = New FrmAnularDOCUMENTO
            objAnulacao.rodapeIdVenda.Text = idVenda
            objAnulacao.rodaeIdDocAGT.Text = codigoDocAGT
            objAnulacao.rodapeCodigoTipoDocumento.Text = TipoSaftDoDoumentoSige
            objAnulacao.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
            objAnulacao.rodapeUsername.Text = Navegacao.UsernameLogado
            objAnulacao.ShowDialog()
            ' The modal dialog is disposed once it closes, and the grid reloads whatever the user
            ' chose there.
            objAnulacao.Dispose()
            LISTAR_TODAS_VENDAS()
        Else
            Dim msg As String
            msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub FzMenuVendas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Sets the user filter to the logged-in user before the first listing, so a normal user
        ' starts with their own sales.
        comboUsername.Text = Navegacao.UsernameLogado

        LISTAR_MICRO_CATEGORIAS()
        LISTAR_TODAS_VENDAS()

        ' Only the user named ADMIN, in any letter case, can change the user filter; everyone else
        ' stays locked to their own username.
        comboUsername.Enabled = UCase(Navegacao.UsernameLogado) = "ADMIN"


    End Sub

    Private Sub botaoNovaFactura_Click(sender As Object, e As EventArgs) Handles botaoNovaFactura.Click
        ' Starts a new invoice ("FT") with "0" and "Paranada" as the origin arguments, since there
        ' is no source document, then reloads on return.
        Controlo.IR_PARA_TELA_DE_VENDA(rodapeTipoItem.Text, "FT", "0", "Paranada")

        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub botaoNovaFacturaRecibo_Click(sender As Object, e As EventArgs) Handles botaoNovaFacturaRecibo.Click
        ' Same flow as the invoice button but in "FR" mode.
        Controlo.IR_PARA_TELA_DE_VENDA(rodapeTipoItem.Text, "FR", "0", "Paranada")

        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        IR_PARA_FACTURA_SEGUNDA_VIA()
    End Sub

    Private Sub notaoAnular_Click(sender As Object, e As EventArgs) Handles notaoAnular.Click
        IR_PARA_ANULAR_VENDA()
    End Sub

    Private Sub botaoNovoRecibo_Click(sender As Object, e As EventArgs) Handles botaoNovoRecibo.Click
        IR_PARA_EMITIR_NOVO_RECIBO()
    End Sub

    Private Sub botaorecarregar_Click(sender As Object, e As EventArgs) Handles botaorecarregar.Click
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click

    End Sub

    ''' <summary>
    ''' Each filter change triggers a full reload, including every keystroke in the name/NIF box.
    ''' </summary>
    Private Sub textodata1_ValueChanged(sender As Object, e As EventArgs) Handles textodata1.ValueChanged
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub textoData2_ValueChanged(sender As Object, e As EventArgs) Handles textoData2.ValueChanged
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub textoNomeOuNif_TextChanged(sender As Object, e As EventArgs) Handles textoNomeOuNif.TextChanged
        LISTAR_TODAS_VENDAS()
    End Sub

    ''' <summary>
    ''' Changing the user in the combo reloads the list with that user as the filter.
    ''' </summary>
    Private Sub comboUsername_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUsername.SelectedIndexChanged
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub botaoNotaDeCredito_Click(sender As Object, e As EventArgs) Handles botaoNotaDeCredito.Click
        IR_PARA_EMITIR_NOTA_DE_CREDITO()
    End Sub

    ''' <summary>
    ''' Both credit-note buttons share one flow, so its checks apply to each.
    ''' </summary>
    Private Sub botaoNotaDeCredito2_Click(sender As Object, e As EventArgs) Handles botaoNotaDeCredito2.Click
        IR_PARA_EMITIR_NOTA_DE_CREDITO()
    End Sub

    Private Sub botaoGuiaDeRemessa_Click(sender As Object, e As EventArgs) Handles botaoGuiaDeRemessa.Click
        ' Both "GR" buttons print the same guide type through IR_PARA_UMA_GUIA.
        IR_PARA_UMA_GUIA("GR")
    End Sub

    Private Sub botaoCartaDegarantia1_Click(sender As Object, e As EventArgs) Handles botaoCartaDegarantia1.Click
        ' Both "GG" buttons print the same guide type through IR_PARA_UMA_GUIA.
        IR_PARA_UMA_GUIA("GG")

    End Sub

    ''' <summary>
    ''' A double-click on any cell reprints whatever row is selected at that moment as a second
    ''' copy.
    ''' </summary>
    Private Sub tabelaVendas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaVendas.CellDoubleClick
        IR_PARA_FACTURA_SEGUNDA_VIA()
    End Sub

    Private Sub botaoNovorecibo2_Click(sender As Object, e As EventArgs) Handles botaoNovorecibo2.Click
        ' Second button for the receipt flow, with the same residual check.
        IR_PARA_EMITIR_NOVO_RECIBO()
    End Sub

    Private Sub botaoAnularDocumento2_Click(sender As Object, e As EventArgs) Handles botaoAnularDocumento2.Click
        ' Second button for the annul flow.
        IR_PARA_ANULAR_VENDA()
    End Sub

    Private Sub botaoSegundaVia_Click(sender As Object, e As EventArgs) Handles botaoSegundaVia.Click
        ' Second button for the second-copy print.
        IR_PARA_FACTURA_SEGUNDA_VIA()
    End Sub

    Private Sub botaoGiaDeRemessa2_Click(sender As Object, e As EventArgs) Handles botaoGiaDeRemessa2.Click
        ' Second button for the "GR" guide.
        IR_PARA_UMA_GUIA("GR")
    End Sub

    Private Sub botaoCartaDegarantia2_Click(sender As Object, e As EventArgs) Handles botaoCartaDegarantia2.Click
        ' Second button for the "GG" guide.
        IR_PARA_UMA_GUIA("GG")
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
