''' <summary>
''' Windows form that shows inventory reports in a ReportViewer and picks which report to show from
''' the text of rodapeCodigoInventario. The form's Load event, the view button and the checkbox
''' change all go through CARREGAR_TUDO. CARREGAR_TUDO either loads the products of one inventory or
''' loads the map of all inventories. Each loader reads its inputs from the footer labels, fetches a
''' list, calls VISIBILIDADE_INTELIGENTE with the list's count, and then rebinds the report. The
''' footer labels must therefore be filled before the form loads.
''' </summary>
Public Class FrtInventario

    'Procedimento que valida se existe dados para mostrar?
    ' se sim, aparece lista, se não, aparece mensagem no LEGENDA para explicar ao usuario
    Private Sub VISIBILIDADE_INTELIGENTE(TotalRegistos50 As Integer)
        Dim nome = rodapeUsername.Text
        ' The label is docked to fill the form, so when the report is hidden the message takes the
        ' whole area.
        legendaInformacao.Dock = DockStyle.Fill
        Dim espaco = "---"
        If TotalRegistos50 > 0 Then
            ReportViewer1.Visible = True
            legendaInformacao.Visible = False
            legendaInformacao.Text = espaco
        Else
            ReportViewer1.Visible = False
            legendaInformacao.Visible = True
            Dim legenda = "Lamentamos, " & nome
            Dim legenda2 = "Não foram encontrados registos neste período."
            ' Six line breaks separate the apology with the user's name from the no-records
            ' sentence.
            espaco = legenda & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & legenda2
            legendaInformacao.Text = espaco
        End If
    End Sub
    'Procedimento para impressão do relatório baseado EM UM DETERMINADO INVENTÁRIO
    Public Sub CARREGAR_LISTA_DE_PRODUTOS_DE_UM_INVENTARIO()
        Dim nome = rodapeNomeCompletoUtilizador.Text
        Dim caminho = rodapeCaminho.Text
        Dim logo = rodapecaminhoLogo.Text
        Dim inventario = rodapeCodigoInventario.Text
        Dim modelo = rodapeModelo.Text
        Dim selecao = selectorEsconderNaoAlterados.Checked
        ' Both names come from the model text. For example, model "01" gives report
        ' "ProdutoInventario01" and data source "DsProdutoInventario01". The data source name must
        ' match the dataset defined in that report.
        Dim relatorio = "ProdutoInventario" & modelo
        Dim datasource = "DsProdutoInventario" & modelo
        Dim imprimir As New ImprimirInventario(caminho)
        Dim listar_todos As New List(Of ImprimirInventario)
        ' CInt(modelo) throws when the model text is not numeric, which is why the checkbox
        ' handler checks IsNumeric first.
        listar_todos = imprimir.LISTAR_VENDAS_DESTE_USUARIO_DURANTE_UM_PERIODO(inventario,
                                                                                            logo,
                                                                                            nome,
                                                                                            CInt(modelo), selecao)
        ' Visibility is set before binding, and the report is still bound when the list is empty.
        VISIBILIDADE_INTELIGENTE(listar_todos.Count)
        ' Clearing first stops a data source from an earlier load, possibly from the other branch,
        ' from staying attached.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The embedded resource name is the root namespace followed by the report file name.
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL." & relatorio & ".rdlc"
        Dim BS As New Microsoft.Reporting.WinForms.ReportDataSource(datasource, listar_todos)
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(BS)
        BS.Value = listar_todos
        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()
    End Sub
    Public Sub CARREGAR_LISTA_DE_INVENTARIOS()
        Dim nome = rodapeNomeCompletoUtilizador.Text
        Dim caminho = rodapeCaminho.Text
        Dim logo = rodapecaminhoLogo.Text
        Dim imprimir As New ImprimirInventarioMapa(caminho)
        Dim listar_todos As New List(Of ImprimirInventarioMapa)
        listar_todos = imprimir.LISTAR_VENDAS_DESTE_USUARIO_DURANTE_UM_PERIODO(nome, logo)
        VISIBILIDADE_INTELIGENTE(listar_todos.Count)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL.ProdutoInventarioMapa01.rdlc"
        ' This name must match the dataset in ProdutoInventarioMapa01.rdlc.
        Dim BS As New Microsoft.Reporting.WinForms.ReportDataSource("DsProdutoInventarioMapa01", listar_todos)
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(BS)
        BS.Value = listar_todos
        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()
    End Sub
    Private Sub CARREGAR_TUDO()
        ' Upper-casing makes the keywords case-insensitive, so "mapa" and "Mapa" both select the
        ' inventory map.
        Dim conteudo As String = UCase(rodapeCodigoInventario.Text)
        Dim nome_janela = ""
        ' Any other text is treated as an inventory code and loads the product report, and that
        ' includes empty text.
        If conteudo <> "TUDO" And
            conteudo <> "NOVO" And
            conteudo <> "TODOS" And
            conteudo <> "MAPA" Then
            selectorEsconderNaoAlterados.Visible = True
            nome_janela = "RENLETEC GESTÃO/Resumo do inventário nº " & rodapeCodigoInventario.Text
            CARREGAR_LISTA_DE_PRODUTOS_DE_UM_INVENTARIO()
        Else
            selectorEsconderNaoAlterados.Visible = False
            CARREGAR_LISTA_DE_INVENTARIOS()
            nome_janela = "RENLETEC GESTÃO/Mapa de Inventários realizados"
        End If
        ' The window title is set after either branch has finished loading.
        Me.Text = nome_janela
    End Sub

    Private Sub FrtInventarioManual_Load(sender As Object, e As EventArgs) Handles Me.Load
        CARREGAR_TUDO()
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        Me.Close()
    End Sub

    Private Sub botaoVisualizar_Click(sender As Object, e As EventArgs) Handles botaoVisualizar.Click
        CARREGAR_TUDO()
    End Sub

    Private Sub botaoImprimir_Click(sender As Object, e As EventArgs) Handles botaoImprimir.Click
        ReportViewer1.PrintDialog()
    End Sub

    Private Sub selectorEsconderNaoAlterados_CheckedChanged(sender As Object, e As EventArgs) Handles selectorEsconderNaoAlterados.CheckedChanged
        ' The reload only runs when the model text is numeric, because the product branch converts
        ' it with CInt.
        If IsNumeric(rodapeModelo.Text) Then CARREGAR_TUDO()
    End Sub
End Class
