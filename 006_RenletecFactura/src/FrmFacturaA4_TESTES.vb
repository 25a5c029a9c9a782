Imports Microsoft.Reporting.WinForms
Public Class FrmFacturaA4_TESTES
    ''' <summary>
    ''' Every input comes from the status-strip labels, so callers must set them before the form
    ''' loads; the designer default "Vazio" matches no document type.
    ''' </summary>
    Private Sub CARREGAR_FACUTA_DE_VENDAS(ByVal IdVendaSige50 As String, ByVal Via50 As String, ByVal NumeroDaVia50 As String)
        Dim conStr As String = rodapeConexao.Text
        Dim caminhoPasta As String = rodapecaminhoPastaDados.Text
        Dim username As String = rodapeUsername.Text
        Dim code As String = rodapeCodigoCliente.Text

        Dim MiEmpresaActiva As New Factura()
        MiEmpresaActiva = Factura.BUSCAR_A_MINHA_EMPRESA(conStr, caminhoPasta, code, username)


        Dim CodTipoDocumento As String = rodapeCodigoTipoDocumento.Text

        Dim Modelo As String = rodapeModelo.Text
        If CodTipoDocumento = "FT" Or CodTipoDocumento = "FR" Or CodTipoDocumento = "FNE" Or CodTipoDocumento = "NC" Then
            ' The type code and model choose both names, e.g. "FT" and "2" give
            ' "RenletecFactura.FacturaA4FT2.rdlc" and "DsFacturaA4FT2"; each must match an embedded
            ' resource and the dataset name inside that report.
            Dim reportName As String = "RenletecFactura.FacturaA4" & CodTipoDocumento & Modelo & ".rdlc"
            Dim dataSourceName As String = "DsFacturaA4" & CodTipoDocumento & Modelo
            Dim tabela As New ImprimirFactura
            Dim listaDeProdutosDeUmaFactura = New List(Of ImprimirFactura)()
            ' CInt throws if the copy number text is not numeric.
            listaDeProdutosDeUmaFactura = tabela.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA11(conStr, MiEmpresaActiva, IdVendaSige50, Via50, CInt(NumeroDaVia50))
            ' Data sources stay on LocalReport between loads, so clearing first keeps an earlier
            ' sale's dataset from being bound again.
            ReportViewer1.LocalReport.DataSources.Clear()
            ' Without this, images that the report loads by path or URL are not drawn.
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = reportName
            Dim dataSource As New ReportDataSource(dataSourceName, listaDeProdutosDeUmaFactura)
            ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(dataSource)
            dataSource.Value = listaDeProdutosDeUmaFactura
            ReportViewer1.RefreshReport()
        ElseIf CodTipoDocumento = "RC" Or CodTipoDocumento = "RE" Then
            Dim reportName As String = "RenletecFactura.FacturaA4" & CodTipoDocumento & Modelo & ".rdlc"
            Dim dataSourceName As String = "DsFacturaA4" & CodTipoDocumento & Modelo
            Dim tabela As New ImprimirRecibo
            Dim listaDeProdutosDeUmaFactura = New List(Of ImprimirRecibo)()
            listaDeProdutosDeUmaFactura = tabela.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(conStr, MiEmpresaActiva, IdVendaSige50, Via50, CInt(NumeroDaVia50))
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = reportName
            Dim dataSource As New ReportDataSource(dataSourceName, listaDeProdutosDeUmaFactura)
            ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(dataSource)
            dataSource.Value = listaDeProdutosDeUmaFactura
            ReportViewer1.RefreshReport()
        ElseIf CodTipoDocumento = "PP" Or CodTipoDocumento = "PP" Then
            Dim reportName As String = "RenletecFactura.FacturaA4" & CodTipoDocumento & Modelo & ".rdlc"
            Dim dataSourceName As String = "DsFacturaA4" & CodTipoDocumento & Modelo
            Dim tabela As New ImprimirFactura
            Dim listaDeProdutosDeUmaFactura = New List(Of ImprimirFactura)()
            listaDeProdutosDeUmaFactura = tabela.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA11(conStr, MiEmpresaActiva, IdVendaSige50, Via50, CInt(NumeroDaVia50))
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = reportName
            Dim dataSource As New ReportDataSource(dataSourceName, listaDeProdutosDeUmaFactura)
            ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(dataSource)
            dataSource.Value = listaDeProdutosDeUmaFactura
            ReportViewer1.RefreshReport()
        Else
            ' Any other code leaves the viewer showing whatever it last loaded.
            MessageBox.Show("Tipo de documento não definido!")
        End If
    End Sub

    Private Sub CRIAR_PDF()
        ReportViewer1.RefreshReport()
        ' Render para PDF
        Dim pdfBytes As Byte() = ReportViewer1.LocalReport.Render("PDF")
        ' Salvar
        Dim outputPath As String = "C:\Temp\Factura.pdf"
        ' This overwrites the previous file each time and throws if C:\Temp does not exist.
        System.IO.File.WriteAllBytes(outputPath, pdfBytes)

        MessageBox.Show("PDF gerado com sucesso!" & vbCrLf & outputPath)
    End Sub

    Private Sub FrmFacturaA4_TESTES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim estamosEmTeste As Boolean = CType(rodapeEstamosEmTeste.Text, Boolean)
        Dim vendaSigent As String = rodapeCodigoVendaJalnevan.Text
        Dim viaFact As String = "1"
        Dim numeroVia As String = "1"
        ' The form always opens the first copy.
        CARREGAR_FACUTA_DE_VENDAS(vendaSigent, viaFact, numeroVia)
        ReportViewer1.RefreshReport()
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        CRIAR_PDF()
    End Sub
End Class
