''' <summary>
''' Test screen ("CARREGAR FACTURA COM JSON"): an invoice given as its JSON text becomes the
''' invoice lines that FrmUniversalFacturaA4 prints (ImprimirFactura.LISTAR_APARTIR_DO_JSON).
''' </summary>
Public Class FrmTesteFacturaJSON
    Inherits Form

    Private ReadOnly textoJson As New TextBox With {.Multiline = True, .Dock = DockStyle.Top, .Height = 200, .ScrollBars = ScrollBars.Vertical}
    Private ReadOnly tabelaFactura As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        Text = "ANGOGESTÃO/Factura a partir do JSON"
        Size = New Size(900, 600)
        Dim botaoCarregar As New Button With {.Text = "Carregar Factura", .Dock = DockStyle.Top}
        AddHandler botaoCarregar.Click, AddressOf CARREGAR_FACTURA
        Controls.AddRange({tabelaFactura, botaoCarregar, textoJson})
    End Sub

    Private Sub CARREGAR_FACTURA(sender As Object, e As EventArgs)
        Dim documento = Torvalor.JalviZa.AgDocumento.CONVERTER_DE_JSON_PARA_DOCUMENTO11(textoJson.Text)
        Dim NifEmissor As String = documento.Emissor.NifEmissor
        Dim FotoEmissor As String = Navegacao.PastaDeFotorFornecedor80 & "/" & NifEmissor & ".png"
        tabelaFactura.DataSource = New ImprimirFactura().LISTAR_APARTIR_DO_JSON(textoJson.Text, "Original", 1, Navegacao.PastaDeDados80, NifEmissor, FotoEmissor)
    End Sub

End Class
