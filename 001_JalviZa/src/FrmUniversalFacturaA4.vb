Imports System.IO
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Shows one issued invoice as a printable A4 report. The caller must fill the footer labels (sale
''' codes, client, model, document type) before the form loads, because loading reads them.
''' </summary>
Public Class FrmUniversalFacturaA4

    Private Sub CARREGAR_FACUTA_DE_VENDAS(IdVendaSige50 As String, Via50 As String, NumeroDaVia50 As String, Endereco50 As String)
        Dim stringDeConexaoACCESS As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim PastaDeDados80 As String = Navegacao.PastaDeDados80
        Dim Username As String = rodapeUsername.Text
        Dim CodigoDoCliente50 As String = rodapeCodigoCliente.Text
        Dim CodigoDoAno As String = "AG"
        Dim CodigoDoDocumento As String = "FT"
        Dim CodigoJalnevan As String = rodapeCodigoVendaJalnevan.Text
        Dim CodigoAGT As String = rodapeCodigoVendaAGT.Text
        Dim VendaFacturaJSON As String
        VendaFacturaJSON = VendaOnLine.BUSCAR_JSON_DE_UMA_FACTURA(CodigoDoAno, CodigoJalnevan, CodigoAGT, CodigoDoDocumento)

        Dim documento As New Torvalor.JalviZa.AgDocumento
        documento = Torvalor.JalviZa.AgDocumento.CONVERTER_DE_JSON_PARA_DOCUMENTO11(VendaFacturaJSON)
        Dim NifEmissor As String = documento.Emissor.NifEmissor

        Dim emissor As Torvalor.JalviZa.AgEmissor = New Torvalor.JalviZa.AgEmissor
        emissor = documento.Emissor

        Dim PastaDeFotorFornecedor80 As String = Navegacao.PastaDeFotorFornecedor80

        Dim FotoEmissor = PastaDeFotorFornecedor80 & "/" & documento.Emissor.NifEmissor & ".png"


        Dim CodigoDoTipo As String = rodapeCodigoTipoDocumento.Text
        ' The template is picked from the last two characters of the model label. For example,
        ' type "FR" and a model ending in "01" give the resource "JalviZa.FacturaA4FR01.rdlc" and
        ' the data source "DsFacturaA4FR01".
        Dim codigoDoTamanho As String = Strings.Right(rodapeModelo.Text, 2)
        If CodigoDoTipo = "FT" Or CodigoDoTipo = "FR" Then
            Dim ReportEmbeddedResourceFatura = "JalviZa.FacturaA4" & CodigoDoTipo & codigoDoTamanho & ".rdlc"
            Dim CodigoDoFicheiroXsd = "DsFacturaA4" & CodigoDoTipo & codigoDoTamanho


            Dim Emitir As New ImprimirFactura
            Dim listaFatura As New List(Of ImprimirFactura)
            listaFatura = Emitir.LISTAR_APARTIR_DO_JSON(VendaFacturaJSON, Via50, NumeroDaVia50, PastaDeDados80, NifEmissor, FotoEmissor)

            ' No local report
            Me.ReportViewer1.LocalReport.DataSources.Clear()

            ' Lets the report load the issuer logo from the PNG file path in FotoEmissor.
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = ReportEmbeddedResourceFatura
            ' This name must match the dataset name inside the chosen .rdlc, or the report finds
            ' no data.
            Dim reportDataSource = New ReportDataSource(CodigoDoFicheiroXsd, listaFatura)
            ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

            ' The earlier Clear stops a reload from adding a second source with the same name.
            ReportViewer1.LocalReport.DataSources.Add(reportDataSource)
            reportDataSource.Value = listaFatura
            ReportViewer1.RefreshReport()

        ElseIf CodigoDoTipo = "RC" Or CodigoDoTipo = "RE" Then
        ElseIf CodigoDoTipo = "PP" Or CodigoDoTipo = "OR" Then
        ElseIf CodigoDoTipo = "NC" Then

        Else
            MessageBox.Show("Tipo de documento não definido!")
        End If


    End Sub

    '*************************************************************************************
    Private Sub CRIAR_PDF()
        ' Obter todos os dados do relatório

        Me.ReportViewer1.RefreshReport()
        ' Obter todos os dados do relatório
        Dim reportBytes As Byte() = ReportViewer1.LocalReport.Render("PDF")
        ' Salvar o PDF em disco
        Dim pdfPath As String = "C:\Temp\Factura.pdf"
        ' Every export writes to this same path, so it overwrites the previous PDF.
        File.WriteAllBytes(pdfPath, reportBytes)
        MessageBox.Show("PDF gerado com sucesso!" + Environment.NewLine + pdfPath)

    End Sub
    '*************************************************************************************
    Private Sub FrmUniversalFacturaA4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CondicaoAdicional As Boolean = False
        CARREGAR_FACUTA_DE_VENDAS(rodapeCodigoVendaJalnevan.Text, "1", "1", "Vazio")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        CRIAR_PDF()
    End Sub
    '*************************************************************************************************************************
    Private Sub botaoEditarComentario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoEditarComentario.LinkClicked
        Dim frm = New FrmFacturaComentario
        frm.rodapeCodigoVendaJalnevan.Text = rodapeCodigoVendaJalnevan.Text
        frm.ShowDialog()
        ' ShowDialog blocks until the comment form closes, so the reload shows the saved change.
        CARREGAR_FACUTA_DE_VENDAS(rodapeCodigoVendaJalnevan.Text, "1", "1", "Vazio")

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim frm = New FrmFacturaComentario
        frm.rodapeCodigoVendaJalnevan.Text = rodapeCodigoVendaJalnevan.Text
        frm.ShowDialog()
        ' Opens the same comment form as the comment link, then reloads.
        CARREGAR_FACUTA_DE_VENDAS(rodapeCodigoVendaJalnevan.Text, "1", "1", "Vazio")
    End Sub


End Class
