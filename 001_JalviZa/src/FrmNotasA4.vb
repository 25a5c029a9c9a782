Imports Microsoft.Reporting.WinForms

''' <summary>
''' Prints a sale's delivery note (GR) or guarantee letter (GG) in A4, from the invoice's lines
''' as FrmFacturaA4 prints the invoice: report "JalviZa.FacturaA4" + type + model.
''' </summary>
Public Class FrmNotasA4

    Private Sub FrmNotasA4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TipoDocumento As String = rodapeCodigoTipoDocumento.Text
        Me.Text = If(TipoDocumento = "GG", "JALNEVAN/Carta de Garantia", "JALNEVAN/Guia de Remessa")
        Dim Modelo As String = Microsoft.VisualBasic.Right(rodapeModelo.Text, 2)
        Dim Empresa As Factura = Factura.BUSCAR_A_MINHA_EMPRESA11(rodapeConexao.Text, rodapecaminhoPastaDados.Text, rodapeCodigoCliente.Text, rodapeUsername.Text)
        Dim Linhas As List(Of ImprimirFactura) = New ImprimirFactura().LISTAR_APARTIR_DA_BASE_DE_DADOS(rodapeConexao.Text, Empresa, rodapeCodigoVendaJalnevan.Text, "1", 1, "Vazio")
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource = "JalviZa.FacturaA4" & TipoDocumento & Modelo & ".rdlc"
        ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DsFacturaA4" & TipoDocumento & Modelo, Linhas))
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.RefreshReport()
    End Sub
End Class
