Public Class FrmAdocRetencaoNaFONTE
    Private Sub CARREGAR_FACUTA_DE_VENDAS()

        Dim D1, D2 As Date
        D1 = textoDataInicio.Value
        D2 = textoDataFim.Value

        'recolhendo cabecalho
        Dim username As String = rodapeUsername.Text
        ' Header values come from the hidden status labels, which must be set before Load runs; if
        ' not set they still read "Vazio".
        Dim conxao As String = rodapeConexao.Text
        Dim logo_caminho As String = rodapeCaminhoLogo.Text

        Dim lista_membros As New List(Of ImprimirRetencaoNaFONTE) 'Lista tipo objecto para rolamento de Dados


        'Executar a funcao que retonara a lista das factura selecionada por perido, user, etc
        lista_membros = ImprimirRetencaoNaFONTE.CRIAR_LISTA(conxao, username, D1, D2, logo_caminho)

        ' Runs on load and on every reload, so old sources are cleared first; otherwise each
        ' refresh would add another DsVendasRetencaoM01 source to the report.
        ReportViewer1.LocalReport.DataSources.Clear()

        '1. Adicionar o caminho do LOGOTIPE
        ReportViewer1.LocalReport.EnableExternalImages = True

        '2. CAMINHO DO RELATORIO CRISADO
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "WeltaFen.RelatorioImpostoRetencaoM01.rdlc"

        ' Caminho do DATA SOURCE CRIADO
        Dim Data_Source As New Microsoft.Reporting.WinForms.ReportDataSource("DsVendasRetencaoM01", lista_membros)

        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

        'Adcicionar Data Source
        Me.ReportViewer1.LocalReport.DataSources.Add(Data_Source)

        'Defenir a fonte de dados criadao
        Data_Source.Value = lista_membros

        'Actualizar o visualizador de relatorio
        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub FrmAdocRetencaoNaFONTE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first load uses the pickers' default dates.
        CARREGAR_FACUTA_DE_VENDAS()
    End Sub

    Private Sub botaoRecarregar_Click(sender As Object, e As EventArgs) Handles botaoRecarregar.Click
        CARREGAR_FACUTA_DE_VENDAS()
    End Sub

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Me.Close()
    End Sub
End Class
