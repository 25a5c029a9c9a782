' Lists receipts in a grid and lets the user issue a new receipt or reprint a selected one.
' LISTAR_TODOS_RECIBOS reads the connection string from a footer label and the two date pickers,
' fetches records through ReciboParaMenu.LISTAR_VENDAS, and refills tabelaVendas from scratch. It
' runs on load, on either date change, on search, and after the new-receipt dialog closes.
' Reprinting depends on the fixed column positions set by the order in which rows are added.
Imports Eldatix.ModuloImpirirFactura
Imports ValteRix
Imports ValteRix.ReciboParaMenu

Public Class FzMenuRecibos

    Private Sub LISTAR_MICRO_CATEGORIAS()

    End Sub

    Private Sub PINTAR_TABELA_INSERCAO()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid on every call, so the row numbering restarts at 1 each time.
    ''' </summary>
    Private Sub LISTAR_TODOS_RECIBOS()
        'Para pegar o string de conexão
        Dim StringConexao As String = rodapeConexao.Text
        Dim textDataInicio As String = textodata1.Value
        Dim TextDataFim As String = textoData2.Value
        Dim textoNomeCliente As String = textoNomeOuNif.Text
        Dim textoNomeUsername As String = comboUsername.Text

        Dim Lista As List(Of ReciboParaMenu) = New List(Of ReciboParaMenu)
        Lista = ReciboParaMenu.LISTAR_VENDAS(StringConexao, textDataInicio, TextDataFim, "Todos")

        'Antes de listar no datagrid, limpar tudo
        tabelaVendas.Rows.Clear()
        ' Running row number shown in the first column; for example, the third receipt in Lista
        ' gets "3".
        Dim numerador As Integer = 0

        ''Agora adicionar dados no datagrid
        For Each fila As ReciboParaMenu In Lista
            numerador = numerador + 1
            Dim DataGridViewTextBoxColumna As String = numerador
            Dim CodigoRecibo As String = fila.CodigoRecibo
            Dim CodigoDocAGT As String = fila.CodigoDocAGT
            Dim CodigoCliente As String = fila.CodigoCliente
            Dim DataRegistoDiarioTexto As String = fila.DataRegistoDiarioTexto
            Dim DataHoraEstadoDoc As String = fila.DataHoraEstadoDoc
            Dim NomeDoCliente As String = fila.NomeDoCliente
            Dim ValorReciboTexto As String = fila.ValorReciboTexto

            Dim EstadoDaVenda As String = fila.EstadoDoDocumento

            Dim Requisicao As String = fila.Requisicao
            Dim tag As String = "Normal"

            Dim cidDaVenda As String = fila.CodigoTipoDocumento

            ' Assigning the Boolean False to a String stores the text "False" in that column.
            Dim foiNaFE As String = False
            Dim estadoNaFe As String = "Normal"

            ' Only the exact state code "A" tags a receipt as "Anulado"; any other state keeps
            ' "Normal".
            If fila.EstadoDoDocumento = "A" Then
                tag = "Anulado"
            End If

            tabelaVendas.Rows.Add(DataGridViewTextBoxColumna, CodigoRecibo,
                                      CodigoDocAGT, DataHoraEstadoDoc, ValorReciboTexto, NomeDoCliente, tag, CodigoCliente, cidDaVenda, Requisicao, EstadoDaVenda, foiNaFE, estadoNaFe)
        Next

        ' With the selection cleared after a refresh, the reprint button shows the warning until
        ' the user picks a row again.
        tabelaVendas.ClearSelection()


        Call PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub IR_PARA_EMITIR_NOVA_FACTURA(IdTipo50 As String)

    End Sub

    Private Sub IR_PARA_ANULAR_FACTURA()

    End Sub


    ''' <summary>
    ''' Prints a second copy of the single selected row as document kind "RC". With zero or several
    ''' rows selected, it shows an error message instead.
    ''' </summary>
    Private Sub IR_PARA_FACTURA_SEGUNDA_VIA()

        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim UrlDoServidor As String = BUSCAR_STRING_DE_CONEXAO()
            ' Cells are read by position in the order LISTAR_TODOS_RECIBOS adds them: cell 1 is
            ' CodigoRecibo, cell 2 CodigoDocAGT, cell 7 CodigoCliente and cell 8 the document type
            ' code.
            Dim CodigoDaFacturaDaAgt As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim CodigoDaFactura As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim CodigoDoTipoDoItem As String = tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim CodigoDoTipoDoDocumento As String = tabelaVendas.SelectedRows(0).Cells(8).Value
            Dim NomeDaEmpresa As String = tabelaVendas.SelectedRows(0).Cells(7).Value

            Dim PastaDeDados As String = Navegacao.PastaDeDados80
            Dim ImprimirNotificacao As Boolean = True
            Dim UsernameAPI As String = UsernameLogado

            ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(UrlDoServidor, CodigoDaFacturaDaAgt, CodigoDaFactura, NomeDaEmpresa, PastaDeDados, "RC", ImprimirNotificacao, UsernameAPI)

        Else

            'Pedir para selecionar uma factura.
            Dim Texto As String
            Texto = "Por favor seleccione um documento!"
            MessageBox.Show(Texto, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    Private Sub IR_PARA_ANULAR_VENDA()

    End Sub

    ''' <summary>
    ''' Opens the receipt form modally with "Novo" markers, client code "0", item type "VD" and
    ''' today's date. ShowDialog blocks, so the list is reloaded only after the form closes.
    ''' </summary>
    Private Sub IR_PARA_EMITIR_NOVO_RECIBO()
        'Esta função irá abrir o form de Novo Recibo

        Dim formularioNovoRecibo As FrmReciboPagamento23 = New FrmReciboPagamento23
        formularioNovoRecibo.ShowInTaskbar = False

        formularioNovoRecibo.rodapeCodigoVenda.Text = "Novo"
        formularioNovoRecibo.legendaDataEmissaoFactura.Text = DateAndTime.Now.Date
        formularioNovoRecibo.rodapeCodigoCliente.Text = "0"

        formularioNovoRecibo.rodapeCodigoKilapiPrincipal.Text = "Novo"

        formularioNovoRecibo.rodapeTipoItem.Text = "VD"
        formularioNovoRecibo.rodapeCodigoRecibo.Text = "Novo"
        formularioNovoRecibo.ShowDialog()
        LISTAR_TODOS_RECIBOS()
    End Sub

    ''' <summary>
    ''' comboUsername is filled from UsernameLogado, but the right to change it depends on
    ''' rodapeUsername. Only when that label reads "ADMIN", in any letter case, is the combo
    ''' enabled.
    ''' </summary>
    Private Sub FzMenuRecibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        comboUsername.Text = UsernameLogado
        Dim Username As String = rodapeUsername.Text
        Call LISTAR_MICRO_CATEGORIAS()
        Call LISTAR_TODOS_RECIBOS()
        comboUsername.Enabled = (UCase(Username) = "ADMIN")
    End Sub

    Private Sub botaoNovoRecibo_Click(sender As Object, e As EventArgs) Handles botaoNovoRecibo.Click
        IR_PARA_EMITIR_NOVO_RECIBO()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Segunda via
        IR_PARA_FACTURA_SEGUNDA_VIA()
    End Sub

    ''' <summary>
    ''' Each date change reloads the whole list, so changing both dates causes two reloads.
    ''' </summary>
    Private Sub textodata1_ValueChanged(sender As Object, e As EventArgs) Handles textodata1.ValueChanged
        LISTAR_TODOS_RECIBOS()
    End Sub

    Private Sub textoData2_ValueChanged(sender As Object, e As EventArgs) Handles textoData2.ValueChanged
        LISTAR_TODOS_RECIBOS()
    End Sub

    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click
        LISTAR_TODOS_RECIBOS()
    End Sub
End Class
