' Shows a credit note as a local RDLC report and lets the user print it. On load, the form first
' hides the Word and Excel export options, then reads the invoice code, copy label, copy count and
' model from footer controls. It fetches the main lines, the VAT table, the exemption reasons and
' the payment-form rows for that code. It then binds these as four named data sources to an
' embedded report picked by the model text. The Else branch uses the standard NotaCredito classes,
' and the other branch uses the Universal ones.
Imports System.Drawing.Printing
Imports System.Reflection
Imports Microsoft.Reporting.WinForms
Public Class FrmNCView2023
    ''' <summary>
    ''' Both report helpers get the connection string from Navegacao when the form is created, so zz
    ''' serves the standard branch and zzu the Universal branch.
    ''' </summary>
    Dim zz As New NotaCreditoRELATORIO(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim zzu As New NotaCreditoUniversalRELATORIO(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Private Sub CARREGAR_FACUTA_MESMO()
        ' The model text picks both the embedded report and the dataset names, so "05" loads
        ' TorvalorStockManager.RGPagamentos05.rdlc and binds DsPagamentos05.
        Dim MODELOFINAL2DIGITOS As String = rodapeModelo.Text
        Dim MODELOFINAL2DIGITOS_MODIFICADO As String = Microsoft.VisualBasic.Right(MODELOFINAL2DIGITOS, 2)
        Dim i As Integer = 1
        If i > 5 Then
            Dim avancadoView As Boolean = False
            Dim CODIGO_DO_PRODUTO As String = rodapeCodigoFactura.Text
            ' Only the first character is kept and passed through CInt, so a label starting with
            ' "2" yields "2". A non-digit first character throws an InvalidCastException.
            Dim via As String = CInt(Microsoft.VisualBasic.Left(rodapeVia.Text, 1))
            ' The copy count is converted implicitly from the text box, so non-numeric text throws
            ' here.
            Dim numeroCOPIAS As Integer = rodapeNumeroCopia.Text
            Dim parametros_de_via = True
            Dim parametros_de_copias = True
            Dim via_de_copias = True

            Dim lista_de_produtos_de_uma_vez As New List(Of NotaCreditoUniversalRELATORIO)
            Dim lista_de_produtos_com_quadro_iva_de_uma_vez As New List(Of NotaCreditoUniversalQuadroIvaRELATORIO)
            Dim lista_de_produtos_com_motivoE_isencao_de_uma_venda As New List(Of NotaCreditoUniversalMotIseRELATORIO)
            Dim lista_de_produtos_com_formula_de_pagamento_de_uma_vez As New List(Of NotaCreditoUniversalFormaPgmtoRELATORIO)

            Dim MODELOFINAL As String = MODELOFINAL2DIGITOS
            Dim MODELOFINALCONVERTIDO As String = MODELOFINAL2DIGITOS
            Dim ISTIVAINCLUSO As Boolean = False
            ' When the model contains "06", the report file still uses the raw text, for example
            ' RGPagamentos06.rdlc. The dataset names use the converted text, DsPagamentos01, and
            ' the VAT-inclusive flag goes to the Universal query.
            If MODELOFINAL2DIGITOS.Contains("06") Then
                MODELOFINALCONVERTIDO = MODELOFINAL2DIGITOS.Replace("06", "01")
                ISTIVAINCLUSO = True
            End If


            'I. criar os produtos de uma venda

            lista_de_produtos_de_uma_vez = Me.zzu.LISTAR_TODAS_CONTRA_VENDA(CODIGO_DO_PRODUTO, via, via_de_copias, MODELOFINAL2DIGITOS, numeroCOPIAS, ISTIVAINCLUSO, avancadoView)
            lista_de_produtos_com_quadro_iva_de_uma_vez = NotaCreditoUniversalQuadroIvaRELATORIO.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CODIGO_DO_PRODUTO)
            lista_de_produtos_com_motivoE_isencao_de_uma_venda = NotaCreditoUniversalMotIseRELATORIO.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CODIGO_DO_PRODUTO)
            lista_de_produtos_com_formula_de_pagamento_de_uma_vez = NotaCreditoUniversalFormaPgmtoRELATORIO.LISTAR_TODOS_KILAPI_DADOS(CODIGO_DO_PRODUTO)


            'II.
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            ' This lets the report show images referenced from outside the embedded resource.
            Me.ReportViewer1.LocalReport.EnableExternalImages = True
            'III.
            Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "TorvalorStockManager.RGPagamentos" & MODELOFINAL2DIGITOS & ".rdlc"
            'IV.
            Dim rdsProdutos As New ReportDataSource("DsPagamentos" & MODELOFINALCONVERTIDO, lista_de_produtos_de_uma_vez)
            Dim rdsProdutosQuadroIva As New ReportDataSource("DsPagamentosQuadroIva" & MODELOFINALCONVERTIDO, lista_de_produtos_de_uma_vez)
            Dim rdsProdutosMotIse As New ReportDataSource("DsPagamentosMotIse" & MODELOFINALCONVERTIDO, lista_de_produtos_de_uma_vez)
            Dim rdsProdutosFormPgmto As New ReportDataSource("DsPagamentosFormPgmto" & MODELOFINALCONVERTIDO, lista_de_produtos_de_uma_vez)
            'A. sete em quatro
            Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            'V.
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutos)
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutosQuadroIva)
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutosMotIse)
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutosFormPgmto)
            'V.
            rdsProdutos.Value = lista_de_produtos_de_uma_vez
            rdsProdutosQuadroIva.Value = lista_de_produtos_com_quadro_iva_de_uma_vez
            rdsProdutosMotIse.Value = lista_de_produtos_com_motivoE_isencao_de_uma_venda
            rdsProdutosFormPgmto.Value = lista_de_produtos_com_formula_de_pagamento_de_uma_vez
            'VI.
            Me.ReportViewer1.RefreshReport()
        Else
            Dim avancadoView As Boolean = False
            Dim CODIGO_DO_PRODUTO As String = rodapeCodigoFactura.Text
            Dim via As String = CInt(Microsoft.VisualBasic.Left(rodapeVia.Text, 1))
            Dim numeroCOPIAS As Integer = rodapeNumeroCopia.Text
            Dim parametros_de_via = True
            Dim parametros_de_copias = True
            Dim via_de_copias = True
            ' This branch mirrors the one above with the standard classes, but it sends no
            ' VAT-inclusive flag and uses the model text unchanged in every dataset name.
            Dim lista_de_produtos_de_uma_vez As New List(Of NotaCreditoRELATORIO)
            Dim lista_de_produtos_com_quadro_iva_de_uma_vez As New List(Of NotaCreditoQuadroIvaRELATORIO)
            Dim lista_de_produtos_com_motivoE_isencao_de_uma_venda As New List(Of NotaCreditoMotIseRELATORIO)
            Dim lista_de_produtos_com_formula_de_pagamento_de_uma_vez As New List(Of NotaCreditoFormPgmtoRELATORIO)

            lista_de_produtos_de_uma_vez = Me.zz.LISTAR_TODAS_CONTRA_VENDA(CODIGO_DO_PRODUTO, via, via_de_copias, MODELOFINAL2DIGITOS, numeroCOPIAS, avancadoView)
            lista_de_produtos_com_quadro_iva_de_uma_vez = NotaCreditoQuadroIvaRELATORIO.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CODIGO_DO_PRODUTO)
            lista_de_produtos_com_motivoE_isencao_de_uma_venda = NotaCreditoMotIseRELATORIO.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CODIGO_DO_PRODUTO)
            lista_de_produtos_com_formula_de_pagamento_de_uma_vez = NotaCreditoFormPgmtoRELATORIO.LISTAR_TODOS_KILAPI_DADOS(CODIGO_DO_PRODUTO)


            'II.
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.EnableExternalImages = True
            'III.

            Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "TorvalorStockManager.RGPagamentos" & MODELOFINAL2DIGITOS & ".rdlc"
            'IV.

            Dim rdsProdutos As New ReportDataSource("DsPagamentos" & MODELOFINAL2DIGITOS, lista_de_produtos_de_uma_vez)
            Dim rdsProdutosQuadroIva As New ReportDataSource("DsPagamentosQuadroIva" & MODELOFINAL2DIGITOS, lista_de_produtos_de_uma_vez)
            Dim rdsProdutosMotIse As New ReportDataSource("DsPagamentosMotIse" & MODELOFINAL2DIGITOS, lista_de_produtos_de_uma_vez)
            Dim rdsProdutosFormPgmto As New ReportDataSource("DsPagamentosFormPgmto" & MODELOFINAL2DIGITOS, lista_de_produtos_de_uma_vez)
            'A. sete em quatro
            Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            'V.

            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutos)
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutosQuadroIva)
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutosMotIse)
            Me.ReportViewer1.LocalReport.DataSources.Add(rdsProdutosFormPgmto)

            'V.
            rdsProdutos.Value = lista_de_produtos_de_uma_vez
            rdsProdutosQuadroIva.Value = lista_de_produtos_com_quadro_iva_de_uma_vez
            rdsProdutosMotIse.Value = lista_de_produtos_com_motivoE_isencao_de_uma_venda
            rdsProdutosFormPgmto.Value = lista_de_produtos_com_formula_de_pagamento_de_uma_vez
            'VI.
            Me.ReportViewer1.RefreshReport()
        End If
    End Sub
    ''' <summary>
    ''' Through reflection, this writes the non-public m_isVisible field of each rendering extension
    ''' whose trimmed name is exactly "WORD" or "Excel", so the viewer's export menu leaves those
    ''' formats out. The comparison is case-sensitive.
    ''' </summary>
    Private Sub CARREGAR_PREFERENCIAS()
        Dim r As LocalReport = Me.ReportViewer1.LocalReport
        Dim fi1 As FieldInfo
        For Each entensoes1 As RenderingExtension In r.ListRenderingExtensions
            If entensoes1.Name.Trim = "WORD" Or entensoes1.Name.Trim = "Excel" Then
                fi1 = entensoes1.GetType.GetField("m_isVisible", BindingFlags.Instance Or BindingFlags.NonPublic)
                fi1.SetValue(entensoes1, False)
            End If
        Next
        If rodapeCodigoFactura.Text = "0" Then
        Else
        End If
    End Sub

    Private Sub FrmNCView2023_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Preferences run before the report is loaded, so the export list is already trimmed when
        ' the report first appears.
        CARREGAR_PREFERENCIAS()
        CARREGAR_FACUTA_MESMO()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The form closes after the print dialog whatever the user chooses, because the dialog's
        ' result is not checked.
        Me.ReportViewer1.PrintDialog()
        Me.Close()
    End Sub
End Class
