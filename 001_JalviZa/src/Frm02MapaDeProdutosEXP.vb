' Shows a local RDLC report of products that are expired or close to expiring, picking one of two
' report models from the footer label text. On load, and when the colour checkbox changes, it
' fetches a list from MapaProdutosExpRELATORIO. It uses the row count to show either the report
' viewer or an explanatory label, then binds the list to the embedded report and refreshes it. The
' other buttons close the form or print whatever report is currently loaded.
Imports Microsoft.Reporting.WinForms
Imports Torvalor

Public Class Frm02MapaDeProdutosEXP

    ''' <summary>
    ''' A count above zero shows the viewer and hides the label. Zero shows a full-size label
    ''' instead, with the two message parts separated by six line breaks.
    ''' </summary>
    Private Sub VISIBILIDADE_INTELIGENTE(TotalRegistos50 As Integer)
        Dim codigoUsuario As String = UsernameLogado
        legendaInformacao.Dock = DockStyle.Fill

        Dim MENSAGEM_APRESENTACAO As String = "---"
        If TotalRegistos50 > 0 Then
            'existem informacoéss
            ReportViewer1.Visible = True
            legendaInformacao.Visible = False
            legendaInformacao.Text = MENSAGEM_APRESENTACAO
        Else
            ReportViewer1.Visible = False
            legendaInformacao.Visible = True

            Dim PRIMEIROTEXTO As String = "Ainda bem, " & "Sr"
            Dim ULTIMOTEXTO As String = "Não foram encontrados produtos expirados ou prestes a expirar."
            MENSAGEM_APRESENTACAO = PRIMEIROTEXTO & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & ULTIMOTEXTO
            legendaInformacao.Text = MENSAGEM_APRESENTACAO

        End If
    End Sub
    Private Sub Carrega_Relatorio_Detalhado()
        Dim DIAS_ANTES_VENCIMENTO_PERMITIDOS = PRODUTO_dias_de_alerta_de_vencimento
        Dim Com_Cores As Boolean = selectorColoridade.Checked
        Dim Modelo_selecionado As String = rodapeModelo.Text

        Dim ponto_De_Referencia_UM As String = ""

        Dim ponto_De_Referencia_DOIS As String = ""

        Dim bancoRELATORIO = New MapaProdutosExpRELATORIO
        Dim listaRELATORIO As New List(Of MapaProdutosExpRELATORIO)

        ' MODELO01 lists products due within the configured alert days, and MODELO02 lists
        ' products already expired. Any other text shows a warning and falls back to MODELO01,
        ' resetting the name so the report lookup below finds an existing resource.
        If UCase(Modelo_selecionado) = "MODELO01" Then
            listaRELATORIO = bancoRELATORIO.LISTAR_PRODUTOS_QUASE_A_EXPIRAR(DIAS_ANTES_VENCIMENTO_PERMITIDOS, Com_Cores)

        ElseIf UCase(Modelo_selecionado) = "MODELO02" Then
            listaRELATORIO = bancoRELATORIO.LISTAR_PRODUTOS_EXPIRADOS(Com_Cores)
        Else
            MessageBox.Show("Não foi informado o modelo correcto!")
            listaRELATORIO = bancoRELATORIO.LISTAR_PRODUTOS_QUASE_A_EXPIRAR(DIAS_ANTES_VENCIMENTO_PERMITIDOS, Com_Cores)
            Modelo_selecionado = "MODELO01"
        End If

        VISIBILIDADE_INTELIGENTE(listaRELATORIO.Count)

        ' The resource and dataset names use the footer text as typed (MODELO01 after the fallback), while the branch above
        ' ignores case. "MODELO01" gives "MapaProdutoExpMODELO01.rdlc" and
        ' "DsMapaProdutoExpMODELO01".
        Dim rdlcName = "MapaProdutoExp" & Modelo_selecionado & ".rdlc"
        Dim dsName = "DsMapaProdutoExp" & Modelo_selecionado

        ' Clearing first keeps exactly one data source bound, since this method runs again on
        ' every colour toggle.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True         'arrumanos o problema das imagens corrompidas
        ' The resource name is the assembly prefix plus the file name, for example
        ' "TorvalorStockManager.MapaProdutoExpMODELO02.rdlc".
        ReportViewer1.LocalReport.ReportEmbeddedResource = "TorvalorStockManager." & rdlcName

        Dim reportDataSource_FACTURA_Produtos = New ReportDataSource(dsName, listaRELATORIO)
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource_FACTURA_Produtos)
        reportDataSource_FACTURA_Produtos.Value = listaRELATORIO

        'atualiza os dados do relatorio
        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub botaoImprimir_Click(sender As Object, e As EventArgs) Handles botaoImprimir.Click
        ReportViewer1.PrintDialog()
    End Sub

    Private Sub selectorColoridade_CheckedChanged(sender As Object, e As EventArgs) Handles selectorColoridade.CheckedChanged
        ' A footer of VAZIO only stops reloads on colour changes. The load handler still calls the
        ' loader, which then takes the fallback branch.
        If Not UCase(rodapeModelo.Text) = "VAZIO" Then
            Carrega_Relatorio_Detalhado()
        End If
    End Sub

    Private Sub Frm02MapaDeProdutosEXP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Carrega_Relatorio_Detalhado()
    End Sub
End Class
