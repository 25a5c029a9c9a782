' Builds the cash-register sales report for the date range chosen on the form and shows it in
' print layout, rebuilding it on load and on each click of the reload button.
Imports Microsoft.Reporting.WinForms

Public Class FrmAdocVendasDoCAIXA

    Private Sub CARREGAR_FACUTA_DE_VENDAS()

        Dim dataInicio As Date = textoDataInicio.Value
        Dim dataFim As Date = textoDataFim.Value
        ' The user, connection string and logo path are taken from footer labels on the form
        ' rather than passed in.
        Dim usernamePesquisa As String = rodapeUsername.Text
        Dim pesquisarTudo As String = "Todos"
        Dim conexao As String = rodapeConexao.Text
        Dim pathLogo As String = rodapeCaminhoLogo.Text

        Dim listaDoCaixa As New List(Of ImprimirVendasDoCAIXA)
        listaDoCaixa = ImprimirVendasDoCAIXA.CRIAR_LISTA(conexao, usernamePesquisa, dataInicio, dataFim, pathLogo, pesquisarTudo)

        'Pré-visualizar o relatório
        ReportViewer1.LocalReport.DataSources.Clear()
        ' Lets the report load images from outside paths, such as a logo file.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource =
            "WeltaFen.RelatorioVendasCaixaM01.rdlc"

        ' This name must match the dataset name defined inside the embedded report, or the report
        ' cannot bind the list.
        Dim rptDataSource As New ReportDataSource("DsVendasCaixaM01", listaDoCaixa)
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(rptDataSource)
        rptDataSource.Value = listaDoCaixa

        Me.ReportViewer1.RefreshReport()

    End Sub


    Private Sub FrmAdocVendasDoCAIXA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_FACUTA_DE_VENDAS()
    End Sub

    Private Sub botaoRecarregar_Click(sender As Object, e As EventArgs) Handles botaoRecarregar.Click
        CARREGAR_FACUTA_DE_VENDAS()
    End Sub

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Me.Close()
    End Sub
End Class
