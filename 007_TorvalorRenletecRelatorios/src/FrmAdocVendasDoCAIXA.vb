Imports Microsoft.Reporting.WinForms

''' <summary>
''' The sales list of one document type (FT, PP, FTNC...) for a period. The caller sets the hidden
''' footer labels before it opens (ModuloRelatorioVendas.PREVISUALIZAR_LISTA).
''' </summary>
Public Class FrmAdocVendasDoCAIXA

    Private Sub CARREGAR_LISTA_DE_VENDAS()

        Dim lista As List(Of ImprimirVendasDoCAIXA) = ImprimirVendasDoCAIXA.CRIAR_LISTA(rodapeConexao.Text, rodapeCodigoTipoDocumento.Text,
            rodapeUsernameLogado.Text, textoDataInicio.Value, textoDataFim.Value, rodapeCaminhoLogo.Text, rodapeUsernamePesquisa.Text)

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.RenletecRelatorios.RelatorioVendasCaixa.rdlc"
        ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DsVendasCaixa", lista))
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.RefreshReport()

    End Sub

    Private Sub FrmAdocVendasDoCAIXA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_LISTA_DE_VENDAS()
    End Sub

    Private Sub botaoRecarregar_Click(sender As Object, e As EventArgs) Handles botaoRecarregar.Click
        CARREGAR_LISTA_DE_VENDAS()
    End Sub
End Class
