Imports Bunifu
Imports Torvalor.RenletecRelatorios
Imports Eldatix
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Previews one sales document. The sale, document type, model, connection, data folder, user and
''' client are all read from the footer labels, so whoever opens this form must fill those labels
''' before it loads.
''' </summary>
Public Class FrmFacturaA4
    Private Sub CARREGAR_FACUTA_DE_VENDAS(IdVendaSige50 As String, Via50 As String, NumeroDaVia50 As String, Endereco50 As String)
        Dim TEXTOCONEXAO As String = Me.rodapeConexao.Text
        Dim NOMEDAEMPRESA As String = Me.rodapecaminhoPastaDados.Text
        Dim NOMEDOUSUARIO As String = Me.rodapeUsername.Text
        Dim CODIGODOCLIENTE As String = Me.rodapeCodigoCliente.Text
        Dim MINHA_EMPRESA As New Factura
        MINHA_EMPRESA = Factura.BUSCAR_A_MINHA_EMPRESA11(TEXTOCONEXAO, NOMEDAEMPRESA, CODIGODOCLIENTE, NOMEDOUSUARIO)


        Dim CODIGO_TIPO_DOCUMENTO As String = Me.rodapeCodigoTipoDocumento.Text
        ' Only the last two characters of the model label are used. For example, "A4-02" with type
        ' FT loads "JalviZa.FacturaA4FT02.rdlc" and binds data set "DsFacturaA4FT02".
        Dim MODELO As String = Microsoft.VisualBasic.Right(Me.rodapeModelo.Text, 2)

        If CODIGO_TIPO_DOCUMENTO = "FT" Or CODIGO_TIPO_DOCUMENTO = "FR" Then
            ' This must match the embedded resource name exactly, namespace prefix included. The
            ' data set name must match the one declared inside that report, or the report shows no
            ' data.
            Dim nome_do_repport As String = "JalviZa.FacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO & ".rdlc"
            Dim NOME_DO_DATA_SET As String = "DsFacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO
            Dim obterImprimirFacturaA4 As New ImprimirFactura
            Dim listaImprimirFacturaA4 As New List(Of ImprimirFactura)
            ' CInt throws if the copy number is not numeric. Every caller here passes "1".
            listaImprimirFacturaA4 = obterImprimirFacturaA4.LISTAR_APARTIR_DA_BASE_DE_DADOS(TEXTOCONEXAO, MINHA_EMPRESA, IdVendaSige50, Via50, CInt(NumeroDaVia50), "Vazio")
            ' Clearing first means a reload, such as after a comment edit, binds only the fresh
            ' list and not the previous one.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = nome_do_repport
            Dim FonteDeDados As New ReportDataSource(NOME_DO_DATA_SET, listaImprimirFacturaA4)
            Me.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(FonteDeDados)
            FonteDeDados.Value = listaImprimirFacturaA4
            ReportViewer1.RefreshReport()
        ElseIf CODIGO_TIPO_DOCUMENTO = "RC" Or CODIGO_TIPO_DOCUMENTO = "RE" Then
            Dim nome_do_repport As String = "JalviZa.FacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO & ".rdlc"
            Dim NOME_DO_DATA_SET As String = "DsFacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO
            Dim obterImprimirRecibo As New ImprimirReciboDepreciado
            Dim listaImprimirRecibo As New List(Of ImprimirReciboDepreciado)
            listaImprimirRecibo = obterImprimirRecibo.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(IdVendaSige50, Via50, CInt(NumeroDaVia50))
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = nome_do_repport
            Dim FonteDeDados As New ReportDataSource(NOME_DO_DATA_SET, listaImprimirRecibo)
            Me.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(FonteDeDados)
            FonteDeDados.Value = listaImprimirRecibo
            ReportViewer1.RefreshReport()

        ElseIf CODIGO_TIPO_DOCUMENTO = "PP" Or CODIGO_TIPO_DOCUMENTO = "OR" Then
            Dim nome_do_repport As String = "JalviZa.FacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO & ".rdlc"
            Dim NOME_DO_DATA_SET As String = "DsFacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO
            ' Quotes use the same invoice loader as FT and FR. Only the report file differs.
            Dim obterImprimirOrcamento As New ImprimirFactura
            Dim listaImprimirOrcamento As New List(Of ImprimirFactura)
            listaImprimirOrcamento = obterImprimirOrcamento.LISTAR_APARTIR_DA_BASE_DE_DADOS(TEXTOCONEXAO, MINHA_EMPRESA, IdVendaSige50, Via50, CInt(NumeroDaVia50), "Vazio")
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = nome_do_repport
            Dim FonteDeDados As New ReportDataSource(NOME_DO_DATA_SET, listaImprimirOrcamento)
            Me.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(FonteDeDados)
            FonteDeDados.Value = listaImprimirOrcamento
            ReportViewer1.RefreshReport()

        ElseIf CODIGO_TIPO_DOCUMENTO = "NC" Then
            Dim nome_do_repport As String = "JalviZa.FacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO & ".rdlc"
            Dim NOME_DO_DATA_SET As String = "DsFacturaA4" & CODIGO_TIPO_DOCUMENTO & MODELO
            Dim obterImprimirNotaDeCredito As New ImprimirNotaDeCredito
            Dim listaImprimirNotaDeCredito As New List(Of ImprimirNotaDeCredito)
            listaImprimirNotaDeCredito = obterImprimirNotaDeCredito.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA11(TEXTOCONEXAO, MINHA_EMPRESA, IdVendaSige50, Via50, CInt(NumeroDaVia50))
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.EnableExternalImages = True
            ReportViewer1.LocalReport.ReportEmbeddedResource = nome_do_repport
            Dim FonteDeDados As New ReportDataSource(NOME_DO_DATA_SET, listaImprimirNotaDeCredito)
            Me.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            ReportViewer1.LocalReport.DataSources.Add(FonteDeDados)
            FonteDeDados.Value = listaImprimirNotaDeCredito
            ReportViewer1.RefreshReport()
        Else
            ' Any other code, including the default "Vazio", leaves the viewer without a report
            ' definition.
            MessageBox.Show("Tipo de documento não definido!")
        End If

    End Sub
    ''' <summary>
    ''' Writes to a fixed path, overwriting any earlier file there. WriteAllBytes throws if C:\Temp
    ''' does not exist.
    ''' </summary>
    Private Sub CRIAR_PDF()

        ' Render uses the report and data last set by the loader. If the document type was not
        ' recognised, no report is set and rendering fails.
        Me.ReportViewer1.RefreshReport()

        ' Renderiza o relatório em PDF
        Dim pdfBytes As Byte() = ReportViewer1.LocalReport.Render("PDF")

        ' Caminho onde o PDF será salvo
        Dim caminho As String = "C:\Temp\Factura.pdf"

        ' Salva o PDF no caminho desejado
        IO.File.WriteAllBytes(caminho, pdfBytes)
        MessageBox.Show("PDF gerado com sucesso!" & vbCrLf & caminho)
    End Sub


    Private Sub FrmFacturaA4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim criarPDF As Boolean = False

        ' The first copy is always shown on opening.
        CARREGAR_FACUTA_DE_VENDAS(Me.rodapeCodigoVendaJalnevan.Text, "1", "1", "Vazio")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        CRIAR_PDF()
    End Sub

    Private Sub botaoEditarComentario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoEditarComentario.LinkClicked
        ' ShowDialog blocks until the editor closes, so the reload below sees whatever it saved.
        Dim formulario As New FrmFacturaComentario
        formulario.rodapeCodigoVendaJalnevan.Text = Me.rodapeCodigoVendaJalnevan.Text
        formulario.ShowDialog()

        CARREGAR_FACUTA_DE_VENDAS(Me.rodapeCodigoVendaJalnevan.Text, "1", "1", "Vazio")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The address link opens the same comment editor and reloads the same way.
        Dim formulario As New FrmFacturaComentario
        formulario.rodapeCodigoVendaJalnevan.Text = Me.rodapeCodigoVendaJalnevan.Text
        formulario.ShowDialog()

        CARREGAR_FACUTA_DE_VENDAS(Me.rodapeCodigoVendaJalnevan.Text, "1", "1", "Vazio")
    End Sub
End Class
