''' <summary>
''' The pro-formas (PP) list of the VD / PS menus, as FzMenuVendas lists the invoices: new
''' pro-forma, conversion into FT or FR (FrmTelaVendaCVT) and a second copy.
''' </summary>
Public Class FzMenuProformas

    Private Sub LISTAR_TODAS_PROFORMAS()
        Dim Lista As List(Of VendaSoftware) = VendaSoftware.LISTAR_VENDAS(Navegacao.UsernameLogado, textodata1.Value, textoData2.Value, textoNomeOuNif.Text, "PP", "PP", "PP", True)
        tabelaProformas.Rows.Clear()
        Dim Contador As Integer = 0
        For Each Proforma As VendaSoftware In Lista
            Contador += 1
            Dim Estado As String = If(Proforma.EstadoDoDocumento = "A", "Anulado", "Normal")
            ' Column order as in the designer: 1 sale code, 2 document number, 6 client code.
            tabelaProformas.Rows.Add(Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 3), Proforma.CodigoVendaSige, Proforma.CodigoVendaAGT,
                                     Proforma.DataHoraVenda, Proforma.NomeCliente, Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Proforma.ValorLiquido, False, "AOA", 4),
                                     Proforma.CodigoCliente, Estado)
        Next
        tabelaProformas.ClearSelection()
    End Sub

    Private Function LINHA_SELECCIONADA() As DataGridViewRow
        If tabelaProformas.SelectedRows.Count = 1 Then Return tabelaProformas.SelectedRows(0)
        MessageBox.Show("Por favor seleccione um documento!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return Nothing
    End Function

    ''' <summary>
    ''' FrmTelaVendaCVT copies the pro-forma's lines into a new FT or FR and goes on to payment.
    ''' </summary>
    Private Sub IR_PARA_CONVERTER(TipoDocumento50 As String)
        Dim Linha As DataGridViewRow = LINHA_SELECCIONADA()
        If Linha Is Nothing Then Exit Sub
        If UCase(Navegacao.EstadoDaMinhaCaixaPT) <> "ABERTO" Then
            MessageBox.Show("Por favor, primeiro abra o turno!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim Conversao As New FrmTelaVendaCVT
        Conversao.rodapeCodigoProforma.Text = CStr(Linha.Cells(1).Value)
        Conversao.rodapeCodigoProformaAGT.Text = CStr(Linha.Cells(2).Value)
        Conversao.rodapeCodigoCliente.Text = CStr(Linha.Cells(6).Value)
        Conversao.rodapeCodigoNovoTipoDocumento.Text = TipoDocumento50
        Conversao.rodapeCodigoTipoItem.Text = rodapeTipoItem.Text
        Conversao.ShowDialog()
        LISTAR_TODAS_PROFORMAS()
    End Sub

    Private Sub FzMenuProformas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        textodata1.Value = Now.Date.AddDays(-30)
        LISTAR_TODAS_PROFORMAS()
    End Sub

    Private Sub botaoNovaProforma_Click(sender As Object, e As EventArgs) Handles botaoNovaProforma.Click
        Controlo.IR_PARA_TELA_DE_VENDA(rodapeTipoItem.Text, "PP", "0", "Paranada")
        LISTAR_TODAS_PROFORMAS()
    End Sub

    Private Sub botaoConverterFT_Click(sender As Object, e As EventArgs) Handles botaoConverterFT.Click
        IR_PARA_CONVERTER("FT")
    End Sub

    Private Sub botaoConverterFR_Click(sender As Object, e As EventArgs) Handles botaoConverterFR.Click
        IR_PARA_CONVERTER("FR")
    End Sub

    Private Sub botaoSegundaVia_Click(sender As Object, e As EventArgs) Handles botaoSegundaVia.Click
        Dim Linha As DataGridViewRow = LINHA_SELECCIONADA()
        If Linha Is Nothing Then Exit Sub
        ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(Navegacao.BUSCAR_STRING_DE_CONEXAO(), CStr(Linha.Cells(1).Value), CStr(Linha.Cells(2).Value), CStr(Linha.Cells(6).Value),
                                                          Navegacao.PastaDeDados80, "PP", True, Navegacao.UsernameLogado)
    End Sub

    Private Sub Filtro_Changed(sender As Object, e As EventArgs) Handles botaoRecarregar.Click, textodata1.ValueChanged, textoData2.ValueChanged, textoNomeOuNif.TextChanged
        LISTAR_TODAS_PROFORMAS()
    End Sub
End Class
