Imports WeltaFen
Imports Microsoft.Reporting.WinForms
Imports Torvalor.EmpresaGERAL

Public Class FrmFacturaAG

    Private Sub CARREGAR_FACUTA_DE_VENDAS(ByVal IdVendaSige50 As String, ByVal Via50 As String, ByVal NumeroDaVia50 As String)


        ' The hidden status-bar labels carry this form's inputs, so the caller must fill them
        ' before the form loads; otherwise each reads its default text "Vazio".
        Dim _conexaoMinhaEmpresa As String = rodapeConexao.Text
        Dim _caminhoPastaDados As String = rodapecaminhoPastaDados.Text
        Dim usernameUtilizador As String = rodapeUsername.Text
        Dim clienteId As String = rodapeCodigoCliente.Text

        Dim objMinhaEmpresa As New Factura
        objMinhaEmpresa = Factura.BUSCAR_A_MINHA_EMPRESA11(_conexaoMinhaEmpresa, _caminhoPastaDados, clienteId, usernameUtilizador)

        Dim tipoDocumento As String = rodapeCodigoTipoDocumento.Text
        Dim tamanhoFactura = "01"


        If tipoDocumento = "FT" Or tipoDocumento = "FR" Then

            ' Size is fixed at "01", so "FR" gives resource "JalviZa.FacturaAG8FR01.rdlc" and
            ' data set "DsFacturaAG8FR01"; the data set name must match the one inside that
            ' report.
            Dim nomeRDLC As String = "JalviZa.FacturaAG8" + tipoDocumento + tamanhoFactura + ".rdlc"
            Dim rds As String = "DsFacturaAG8" + tipoDocumento + tamanhoFactura

            Dim obj As New ImprimirFactura
            Dim Lista As New List(Of ImprimirFactura)
            Lista = obj.LISTAR_APARTIR_DA_BASE_DE_DADOS(_conexaoMinhaEmpresa, objMinhaEmpresa, IdVendaSige50, Via50, NumeroDaVia50, "Vazio")

            ' Clearing first keeps a reload after a comment edit from binding a second source to
            ' the report.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = nomeRDLC
            Dim DSC As New ReportDataSource(rds, Lista)
            ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(DSC)
            DSC.Value = Lista
            ReportViewer1.RefreshReport()

        ElseIf tipoDocumento = "RC" Or tipoDocumento = "RE" Then

            Dim nomeRDLC As String = "JalviZa.FacturaAG8" + tipoDocumento + tamanhoFactura + ".rdlc"
            Dim rds As String = "DsFacturaAG8" + tipoDocumento + tamanhoFactura

            Dim obj As New ImprimirReciboDepreciado
            Dim Lista As New List(Of ImprimirReciboDepreciado)
            Lista = obj.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(IdVendaSige50, Via50, NumeroDaVia50)

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = nomeRDLC
            Dim DSC As New ReportDataSource(rds, Lista)
            ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(DSC)
            DSC.Value = Lista
            ReportViewer1.RefreshReport()


        Else
            ' Any other type, including the default "Vazio", leaves the viewer empty.
            MessageBox.Show("Tipo de documento não definido!")
            Exit Sub
        End If

    End Sub
    Private Sub CRIAR_PDF()
        ReportViewer1.RefreshReport()

        Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF")
        Dim caminho As String = "C:\Temp\Factura.pdf"

        ' The folder C:\Temp must exist, and any earlier export at this path is overwritten.
        System.IO.File.WriteAllBytes(caminho, bytes)

        MessageBox.Show("PDF gerado com sucesso!" & vbCrLf & caminho)

    End Sub
    Private Sub FrmFacturaAG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim estamos_revertendo_factura As Boolean = False
        Dim vendasJalnevan = rodapeCodigoVendaJalnevan.Text
        Dim via = "1"
        Dim nVia = "1"

        CARREGAR_FACUTA_DE_VENDAS(vendasJalnevan, via, nVia)

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        CRIAR_PDF()
    End Sub

    Private Sub botaoEditarComentario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoEditarComentario.LinkClicked
        Dim obj As New FrmFacturaComentario
        obj.rodapeCodigoVendaJalnevan.Text = rodapeCodigoVendaJalnevan.Text
        ' ShowDialog blocks until the comment form closes, so the reload below picks up the edited
        ' comment.
        obj.ShowDialog()

        Dim vendasJalnevan = rodapeCodigoVendaJalnevan.Text
        Dim via = "1"
        Dim nVia = "1"

        CARREGAR_FACUTA_DE_VENDAS(vendasJalnevan, via, nVia)

    End Sub
End Class
