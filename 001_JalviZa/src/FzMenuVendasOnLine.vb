' Lists online sales fetched from an API in a grid, filtered by a date range and a
' name-or-tax-number text, and colours each row's status cells. On load the start date is set and
' the grid is filled. The second-copy button prints the selected row's document and then reloads
' the list. The link shows the raw JSON for the selected sale. Grid cells are read by fixed index
' (1, 2, 6, 7, 8), so the value order in LISTAR_TODAS_VENDAS's Rows.Add and those indexes must
' stay in step.
Imports System.Drawing.Printing


Imports Torvalor.EmpresaGERAL
Imports Torvalor.UniversalForms
Imports Torvalor.RenletecRelatorios
Imports Torvalor.ClienteServidor

Public Class FzMenuVendasOnLine

    ''' <summary>
    ''' Reads the values already in the grid, so it must run after the rows are added. Column 8
    ''' turns green for sent, blue for received or approved, and red for anything else, so
    ''' "Pendente" shows red. Column 6 turns red only when it holds a cancelled sale.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()

        Dim estiloDataGrid As New DataGridViewCellStyle

        For index = 0 To tabelaVendas.Rows.Count - 1

            Dim cor = Color.Black
            Dim corInicial = tabelaVendas.Rows.Item(index).Cells.Item(0).Style.BackColor

            ' UCase makes the match case-insensitive, so the "Enviado" and "Aprovado" written by
            ' LISTAR_TODAS_VENDAS match the upper-case cases.
            Select Case UCase(tabelaVendas.Rows.Item(index).Cells.Item(8).Value)

                Case "ENVIADO", "ENVIADOs"
                    cor = Color.Green
                    Exit Select

                Case "RECEBIDO", "APROVADO"
                    cor = Color.Blue
                    Exit Select

                Case Else
                    cor = Color.Red
                    Exit Select
            End Select

            Dim corDoAnulado = Color.Black
            Select Case UCase(tabelaVendas.Rows.Item(index).Cells.Item(6).Value)

                Case "ANULADO"
                    corDoAnulado = Color.Red
                    Exit Select

                Case Else
                    corDoAnulado = Color.Black
                    Exit Select
            End Select

            tabelaVendas.Rows.Item(index).Cells.Item(6).Style.ForeColor = corDoAnulado
            tabelaVendas.Rows.Item(index).Cells.Item(8).Style.ForeColor = cor

        Next

    End Sub

    ''' <summary>
    ''' Builds a filter JSON from both date pickers and the name/NIF box, fetches the sales from the
    ''' API, then clears the grid and adds one row per sale.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS()

        ' The query starts at the first picked date, so the list stays within the chosen
        ' period.
        Dim data1 As String = textodata1.Value
        Dim data2 As String = textoData2.Value
        Dim nomeOuNif = textoNomeOuNif.Text
        Dim DadosDoPostoVendas = Torvalor.JalviZa.Json.CRIAR_JSON_PARA_FILTRO_DE_VENDAS(data1, data2, nomeOuNif)

        Dim listaDeVendasOnLine As New List(Of VendaSoftwareOnLine)

        listaDeVendasOnLine = VendaSoftwareOnLine.LISTAR_VENDAS_DA_API(DadosDoPostoVendas)

        tabelaVendas.Rows.Clear()
        Dim contador = 0

        For Each item In listaDeVendasOnLine

            contador += 1

            ' The running counter, formatted to a length of 3, gives each row its display number.
            Dim numero = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)

            Dim IdDaVenda As String = item.CodigoVendaSige
            Dim DocDaVenda As String = item.CodigoVendaAGT

            Dim CodigoModuloDaActividade As String = item.CodigoModuloDaActividade
            Dim CodigoCliente As String = item.CodigoCliente
            Dim NifCliente As String = item.NifCliente
            Dim NomeCliente As String = item.NomeCliente
            Dim dataVenda As DateTime = item.DataHoraVenda
            Dim IdTipoDocumento As String = item.CodigoTipoDocumento

            Dim InfonataFoiEntregue As String = item.InfonataFoiEntregue

            Dim InfonataFoiVisto As String = item.InfonataFoiVisto

            Dim InfonataCodigoDividendo As String = item.InfonataCodigoDividendo
            Dim InfonataCodigoDividendoDetalhe As String = item.InfonataCodigoDividendoDetalhe
            Dim InfonataDataHoraEntregue = item.InfonataDataHoraEntregue

            Dim estado = "Pendente"


            ' These String fields are converted to Boolean implicitly, so a value that is not a
            ' valid Boolean text throws InvalidCastException. Delivered and seen gives Aprovado,
            ' delivered but not seen gives Enviado, and not delivered gives Pendente.
            If InfonataFoiEntregue Then
                If InfonataFoiVisto Then
                    estado = "Aprovado"
                Else
                    estado = "Enviado"
                End If

            Else
                estado = "Pendente"
            End If


            Dim valorLiquido = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(item.ValorLiquido, False, "AOA", 4)

            Dim dataFinal As String = dataVenda
            Dim estadoVenda As String = "Normal"

            ' Only the code "A" counts as cancelled; any other value, including empty, shows as
            ' Normal.
            If item.EstadoDoDocumento = "A" Then
                estadoVenda = "Anulado"
            Else
                estadoVenda = "Normal"
            End If


            Dim UsernameDaVenda = item.UsernameDaVenda

            ' This argument order fixes the column indexes that the painting and selection code
            ' read later.
            tabelaVendas.Rows.Add(numero, IdDaVenda, DocDaVenda, dataFinal, valorLiquido, NomeCliente, estadoVenda,
                                     IdTipoDocumento, estado, UsernameDaVenda)

        Next

        tabelaVendas.ClearSelection()
        ' Painting runs once after all rows are in place, because rows added later would keep the
        ' default colours.
        PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub IR_PARA_EMITIR_SEGUNDA_VIA()

        ' Exactly one selected row is required; with none or several selected, an error is shown
        ' and nothing is printed.
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim IdDaVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim DocDaVenda As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim IdTipoDocumento As String = tabelaVendas.SelectedRows(0).Cells(7).Value

            ModuloImpirirFactura.IMPRIMIR_DOCUMENTO_AG_ONLINE(IdDaVenda, DocDaVenda, IdTipoDocumento)

            ' Reloading after printing rebuilds the grid from the API, so any change in status
            ' appears and the selection is cleared.
            LISTAR_TODAS_VENDAS()
        Else
            Dim msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return

        End If

    End Sub

    Private Sub IR_PARA_EMITIR_NOVO_RECIBO()

        Dim msg = "Esta versão ainda não emite recibos!"
        MessageBox.Show(msg)

    End Sub

    Private Sub FzMenuVendasOnLine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the start date two years before today and fetches at once, so the list opens
        ' covering that period.
        textodata1.Value = Now.Date.AddYears(-2)
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub botaoSegundaVia_Click(sender As Object, e As EventArgs) Handles botaoSegundaVia.Click
        IR_PARA_EMITIR_SEGUNDA_VIA()
    End Sub

    Private Sub botaoBuscarJsonVenda_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoBuscarJsonVenda.LinkClicked

        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim IdDaVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim DocDaVenda As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim IdTipoDocumento As String = tabelaVendas.SelectedRows(0).Cells(7).Value

            Dim DadosDaVenda = "AG"

            ' Shows the sale id and document number before the lookup.
            Dim msgs = "ID VENDA: " & IdDaVenda & vbNewLine & vbNewLine &
                    "DOC AGT: " & DocDaVenda
            MessageBox.Show(msgs)

            Dim json = VendaOnLine.BUSCAR_JSON_DE_UMA_FACTURA(DadosDaVenda, IdDaVenda, DocDaVenda, IdTipoDocumento)

            ' The returned JSON is the InputBox's default text, where it can be selected and
            ' copied; whatever is entered is discarded.
            Dim msg = InputBox("RETORNO: ", , json)

        Else
            Dim msg = "Por favor seleccione um documento!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return

        End If

    End Sub
End Class
