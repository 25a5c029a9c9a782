' Shows one of four kinds of customer account report in a ReportViewer, picking the kind from the
' text of a footer label. LISTAR_TUDO dispatches on that text to a listing method. Each listing
' method reads the client code, model, logo path and other inputs from footer labels and date
' pickers, and fetches a list from a helper class's LISTAR. It passes the row count to
' VISIBILIDADE_INTELIGENTE, then binds the list to an embedded RDLC chosen by kind and model. Load
' and the view, reload and review buttons all run the same dispatch, so the footer labels must
' hold their values before the form loads.
Imports Microsoft.Reporting.WinForms
Public Class FrtContaCorrenteCliente

    ''' <summary>
    ''' Chooses between the report viewer and the message label by row count. With 12 rows the
    ''' viewer shows and the label text resets to "---". With 0 rows the label shows "Lamentamos, "
    ''' plus the name from rodapeUsername, six line breaks, then the no-records sentence. The report
    ''' is still loaded afterwards even when the viewer is hidden.
    ''' </summary>
    Private Sub VISIBILIDADE_INTELIGENTE(TotalRegistos50 As Integer)
        Dim MEU_USERNAME As String = rodapeUsername.Text
        ' Set on every call so the message label takes the whole area whenever it replaces the
        ' hidden viewer.
        legendaInformacao.Dock = DockStyle.Fill

        Dim nota As String = "---"

        If TotalRegistos50 > 0 Then

            ReportViewer1.Visible = True
            legendaInformacao.Visible = False
            legendaInformacao.Text = nota
        Else

            ReportViewer1.Visible = False
            legendaInformacao.Visible = True

            Dim tituloMsg As String = "Lamentamos, " & MEU_USERNAME
            Dim msg1 = "Não foram encontrados registos neste período."

            nota = tituloMsg & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & msg1

            legendaInformacao.Text = nota
        End If
    End Sub

    ''' <summary>
    ''' Movements report; it takes no date range, so the date pickers have no effect on it, and the
    ''' list comes from ImprimirMovimentosCLIENTE.LISTAR with the client code and logo path.
    ''' </summary>
    Public Sub LISTAR_MOVIMENTOS()
        Dim CAMINHO As String = rodapeCaminho.Text
        Dim TEXTO_SERVIDOR = ""

        Dim TEXTO_BASE_DADOS = ""

        Dim TEXTO_USERNAME As String = rodapeNomeCompletoUtilizador.Text

        Dim TEXTO_CAMINHO As String = rodapeCaminho.Text

        Dim TEXTO_Logo As String = rodapecaminhoLogo.Text
        Dim TEXTO_CODIGO_CLIENTE As String = rodapeCodigoCliente.Text
        Dim TEXTO_MODELO As String = rodapeModelo.Text

        Dim EstadoSelector = selectorEsconderNaoAlterados.Checked

        '---CRIAÇÃO DO RELATORIO EM LOOP BASEADO NO MODELO ESCOLHIDO
        Dim NomeRelatorioEmbutido As String = "MovimentosCliente" & TEXTO_MODELO
        ' Both names derive from the model label. With model "1", this loads resource
        ' "Torvalor.EmpresaGERAL.MovimentosCliente1.rdlc", whose DataSet must be named
        ' "DsMovimentosCliente1".
        Dim CaminhoDsRelatorioEmbutido As String = "DsMovimentosCliente" & TEXTO_MODELO

        '---FAÇO A QUERY DE DADOS SEPARADO PARA NICE PROGRAMMING
        Dim TUDO_LISTA_Movimentos_Cliente = New List(Of ImprimirMovimentosCLIENTE)

        '-----------------------------------SEPARO O PEDIDO DE SQL CODE DO BUILDER DE RELATORIOS-----------------------------
        TUDO_LISTA_Movimentos_Cliente = ImprimirMovimentosCLIENTE.LISTAR(CAMINHO, TEXTO_CODIGO_CLIENTE, TEXTO_SERVIDOR, TEXTO_USERNAME, TEXTO_BASE_DADOS, TEXTO_Logo)

        '---CONFIGURAÇÃO DA VISIBILIDADE INTELIGENTE
        VISIBILIDADE_INTELIGENTE(TUDO_LISTA_Movimentos_Cliente.Count)

        '---RELATORIOS ANTERIORMENTE ABERTOS LIMPAR DATA SOURCES
        ReportViewer1.LocalReport.DataSources.Clear()

        ' Sources from a previous kind or model were cleared just before, so only the new list
        ' stays bound; external images let the report load pictures that are not inside the
        ' embedded resource.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The resource prefix must match the project's embedded resource names exactly; with model
        ' "2" this loads "Torvalor.EmpresaGERAL.MovimentosCliente2.rdlc".
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL." & NomeRelatorioEmbutido & ".rdlc"

        '---UTILIZADOR ADICIONA DADOS PERSONALIZADOS AO DATAMEMBER UDOS EMBERDADO >
        Dim FonteDeDadosCompleta As ReportDataSource = New ReportDataSource(CaminhoDsRelatorioEmbutido, TUDO_LISTA_Movimentos_Cliente)

        ' Print layout shows pages as they will come out of botaoImprimir's print dialog.
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(FonteDeDadosCompleta)
        ' Sets Value to the same list already given to the constructor, so the bound data is
        ' unchanged.
        FonteDeDadosCompleta.Value = TUDO_LISTA_Movimentos_Cliente

        ' Both refreshes are needed after swapping resource and data so the viewer re-renders
        ' rather than keeping the last rendered pages.
        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()

    End Sub
    ''' <summary>
    ''' Statement report; unlike Movements it filters by the start and end dates from the pickers
    ''' and passes the colour option to ImprimirExtratoCLIENTE.LISTAR.
    ''' </summary>
    Public Sub LISTAR_EXTRATO()
        Dim CAMINHO_SERVIDOR_LOCAL As String = rodapeCaminho.Text
        '-----------------------------------FILTRAGEM-----------------------------
        Dim DATA_INICIO As DateTime = textoDataInicio.Value
        Dim DATA_FIM As DateTime = textoDataFim.Value

        '-----------------------------------OPÇÕES GRAFICAS------------------------------------------------
        Dim MundoColorido As Boolean = selectorMundoColorido.Checked

        Dim TEXTO_SERVIDOR = ""

        Dim TEXTO_BASE_DADOS = ""
        Dim TEXTO_USERNAME As String = rodapeNomeCompletoUtilizador.Text

        Dim TEXTO_CAMINHO As String = rodapeCaminho.Text

        Dim TEXTO_Logo As String = rodapecaminhoLogo.Text
        Dim TEXTO_CodigoCliente As String = rodapeCodigoCliente.Text
        Dim TEXTO_MODELO As String = rodapeModelo.Text

        Dim EstadoSelector = selectorEsconderNaoAlterados.Checked

        '---CRIAÇÃO DO RELATORIO EM LOOP BASEADO NO MODELO ESCOLHIDO
        Dim NomeRelatorioEmbutido As String = "ExtratoCliente" & TEXTO_MODELO
        ' Statement uses its own DataSet name; with model "3" the pair is ExtratoCliente3.rdlc and
        ' DsExtratoCliente3.
        Dim CaminhoDsRelatorioEmbutido As String = "DsExtratoCliente" & TEXTO_MODELO

        '---FAÇO A QUERY DE DADOS SEPARADO PARA NICE PROGRAMMING
        Dim TUDO_LISTA_Movimentos_Cliente = New List(Of ImprimirExtratoCLIENTE)

        '-----------------------------------SEPARO O PEDIDO DE SQL CODE DO BUILDER DE RELATORIOS-----------------------------
        TUDO_LISTA_Movimentos_Cliente = ImprimirExtratoCLIENTE.LISTAR(CAMINHO_SERVIDOR_LOCAL, TEXTO_CodigoCliente, DATA_INICIO, DATA_FIM, TEXTO_SERVIDOR, TEXTO_USERNAME, TEXTO_Logo, MundoColorido)

        '---CONFIGURAÇÃO DA VISIBILIDADE INTELIGENTE
        VISIBILIDADE_INTELIGENTE(TUDO_LISTA_Movimentos_Cliente.Count)

        '---RELATORIOS ANTERIORMENTE ABERTOS LIMPAR DATA SOURCES
        ReportViewer1.LocalReport.DataSources.Clear()

        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL." & NomeRelatorioEmbutido & ".rdlc"

        '---UTILIZADOR ADICIONA DADOS PERSONALIZADOS AO DATAMEMBER UDOS EMBERDADO >
        Dim FonteDeDadosCompleta As ReportDataSource = New ReportDataSource(CaminhoDsRelatorioEmbutido, TUDO_LISTA_Movimentos_Cliente)

        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(FonteDeDadosCompleta)
        FonteDeDadosCompleta.Value = TUDO_LISTA_Movimentos_Cliente

        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()

    End Sub
    ''' <summary>
    ''' Relationship report; filters by the picker dates and fetches from
    ''' ImprimirRelacionamentoCLIENTE.LISTAR.
    ''' </summary>
    Public Sub LISTAR_RELACIONAMENTO()
        Dim CAMINHO As String = rodapeCaminho.Text
        Dim TEXTO_SERVIDOR = ""
        Dim TEXTO_BASE_DADOS = ""

        '-----------------------------------FILTRAGEM-----------------------------
        Dim DATA_INICIO As DateTime = textoDataInicio.Value
        Dim DATA_FIM As DateTime = textoDataFim.Value

        Dim TEXTO_USERNAME As String = rodapeNomeCompletoUtilizador.Text

        Dim TEXTO_CAMINHO As String = rodapeCaminho.Text

        Dim TEXTO_Logo As String = rodapecaminhoLogo.Text
        Dim TEXTO_CODIGO_CLIENTE As String = rodapeCodigoCliente.Text
        Dim TEXTO_MODELO As String = rodapeModelo.Text

        Dim EstadoSelector = selectorEsconderNaoAlterados.Checked

        '---CRIAÇÃO DO RELATORIO EM LOOP BASEADO NO MODELO ESCOLHIDO
        Dim NomeRelatorioEmbutido As String = "RelacionamentoCliente" & TEXTO_MODELO
        ' The DataSet name here is built from DsMovimentosCliente, not from the report name, so
        ' each RelacionamentoCliente RDLC must declare its dataset as DsMovimentosCliente plus the
        ' model, e.g. DsMovimentosCliente1.
        Dim CaminhoDsRelatorioEmbutido As String = "DsMovimentosCliente" & TEXTO_MODELO

        '---FAÇO A QUERY DE DADOS SEPARADO PARA NICE PROGRAMMING
        Dim TUDO_LISTA_RELACIONAMENTO_Cliente = New List(Of ImprimirRelacionamentoCLIENTE)

        '-----------------------------------SEPARO O PEDIDO DE SQL CODE DO BUILDER DE RELATORIOS-----------------------------
        TUDO_LISTA_RELACIONAMENTO_Cliente = ImprimirRelacionamentoCLIENTE.LISTAR(CAMINHO, TEXTO_CODIGO_CLIENTE, DATA_INICIO, DATA_FIM, TEXTO_SERVIDOR, TEXTO_USERNAME, TEXTO_Logo)

        '---CONFIGURAÇÃO DA VISIBILIDADE INTELIGENTE
        VISIBILIDADE_INTELIGENTE(TUDO_LISTA_RELACIONAMENTO_Cliente.Count)

        '---RELATORIOS ANTERIORMENTE ABERTOS LIMPAR DATA SOURCES
        ReportViewer1.LocalReport.DataSources.Clear()

        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL." & NomeRelatorioEmbutido & ".rdlc"

        '---UTILIZADOR ADICIONA DADOS PERSONALIZADOS AO DATAMEMBER UDOS EMBERDADO >
        Dim FonteDeDadosCompleta As ReportDataSource = New ReportDataSource(CaminhoDsRelatorioEmbutido, TUDO_LISTA_RELACIONAMENTO_Cliente)

        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(FonteDeDadosCompleta)
        FonteDeDadosCompleta.Value = TUDO_LISTA_RELACIONAMENTO_Cliente

        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()

    End Sub
    ''' <summary>
    ''' Customer sheet; it calls ImprimirMovimentosCLIENTE.LISTAR with the same arguments as
    ''' LISTAR_MOVIMENTOS, so for the same client and model both get identical rows and only the
    ''' FichaCliente layout differs.
    ''' </summary>
    Public Sub LISTAR_FICHA()
        Dim CAMINHO As String = rodapeCaminho.Text
        Dim TEXTO_SERVIDOR = ""
        Dim TEXTO_BASE_DADOS = ""

        Dim TEXTO_USERNAME As String = rodapeNomeCompletoUtilizador.Text

        Dim TEXTO_CAMINHO As String = rodapeCaminho.Text

        Dim TEXTO_Logo As String = rodapecaminhoLogo.Text
        Dim TEXTO_CODIGO_CLIENTE As String = rodapeCodigoCliente.Text
        Dim TEXTO_MODELO As String = rodapeModelo.Text

        Dim EstadoSelector = selectorEsconderNaoAlterados.Checked


        '---CRIAÇÃO DO RELATORIO EM LOOP BASEADO NO MODELO ESCOLHIDO
        Dim NomeRelatorioEmbutido As String = "FichaCliente" & TEXTO_MODELO
        ' As with the relationship report, the FichaCliente RDLC must name its dataset
        ' DsMovimentosCliente plus the model.
        Dim CaminhoDsRelatorioEmbutido As String = "DsMovimentosCliente" & TEXTO_MODELO

        '---FAÇO A QUERY DE DADOS SEPARADO PARA NICE PROGRAMMING
        Dim TUDO_LISTA_Movimentos_Cliente = New List(Of ImprimirMovimentosCLIENTE)

        '-----------------------------------SEPARO O PEDIDO DE SQL CODE DO BUILDER DE RELATORIOS-----------------------------
        TUDO_LISTA_Movimentos_Cliente = ImprimirMovimentosCLIENTE.LISTAR(CAMINHO, TEXTO_CODIGO_CLIENTE, TEXTO_SERVIDOR, TEXTO_USERNAME, TEXTO_BASE_DADOS, TEXTO_Logo)

        '---CONFIGURAÇÃO DA VISIBILIDADE INTELIGENTE
        VISIBILIDADE_INTELIGENTE(TUDO_LISTA_Movimentos_Cliente.Count)

        '---RELATORIOS ANTERIORMENTE ABERTOS LIMPAR DATA SOURCES
        ReportViewer1.LocalReport.DataSources.Clear()

        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL." & NomeRelatorioEmbutido & ".rdlc"

        '---UTILIZADOR ADICIONA DADOS PERSONALIZADOS AO DATAMEMBER UDOS EMBERDADO >
        Dim FonteDeDadosCompleta As ReportDataSource = New ReportDataSource(CaminhoDsRelatorioEmbutido, TUDO_LISTA_Movimentos_Cliente)

        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(FonteDeDadosCompleta)
        FonteDeDadosCompleta.Value = TUDO_LISTA_Movimentos_Cliente

        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()

    End Sub
    ''' <summary>
    ''' Single entry point for every reload; any change to how a kind is chosen belongs here so load
    ''' and all buttons stay consistent.
    ''' </summary>
    Public Sub LISTAR_TUDO()
        ' UCase makes the match case-insensitive, so "Extrato" and "extrato" both become
        ' "EXTRATO"; surrounding spaces are not trimmed, so " Ficha" falls to the error branch.
        Dim ESTADO_COMBO As String = UCase(rodapeTipoDocumento.Text)


        If ESTADO_COMBO = "MOVIMENTO" Then

            LISTAR_MOVIMENTOS()

        ElseIf ESTADO_COMBO = "EXTRATO" Then

            LISTAR_EXTRATO()

        ElseIf ESTADO_COMBO = "RELACIONAMENTO" Then

            LISTAR_RELACIONAMENTO()

        ElseIf ESTADO_COMBO = "FICHA" Then

            LISTAR_FICHA()

        Else

            ' On an unknown kind nothing is loaded and the viewer, label and data sources stay as
            ' the last successful call left them.
            Dim MsgErro = "Tipo de documento não reconhecido!" & vbCrLf & "Deve ser: Movimanto/Ficha/Relacionamento"
            MessageBox.Show(MsgErro)
        End If
    End Sub

    ''' <summary>
    ''' The report is built during Load, so the footer labels and date pickers must already be
    ''' filled when the form is shown.
    ''' </summary>
    Private Sub FrtContaCorrenteCliente_Load(sender As Object, e As EventArgs) Handles Me.Load
        LISTAR_TUDO()
    End Sub

    Private Sub botaoRevisarMovimentos_Click_1(sender As Object, e As EventArgs) Handles botaoRevisarMovimentos.Click
        ' Runs RECRIAR_MOVIMENTOS for the current path, client code and username, then reloads so
        ' the report reflects the data as it stands after that call.
        MovimentoDoClienteUrgente.RECRIAR_MOVIMENTOS(rodapeCaminho.Text, rodapeCodigoCliente.Text, rodapeUsername.Text)
        LISTAR_TUDO()
    End Sub

    ''' <summary>
    ''' Reloads with the current footer values and date pickers.
    ''' </summary>
    Private Sub RecarregarORelatórioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarORelatórioToolStripMenuItem.Click
        LISTAR_TUDO()
    End Sub

    ''' <summary>
    ''' Both this menu item and BunifuThinButton21 simply close the form.
    ''' </summary>
    Private Sub VotalToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles VotalToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints whatever report is currently loaded without reloading it, so changed dates take
    ''' effect only after botaoVisualizar or a reload.
    ''' </summary>
    Private Sub botaoImprimir_Click(sender As Object, e As EventArgs) Handles botaoImprimir.Click
        ReportViewer1.PrintDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the report so changes to the date pickers or the colour option are applied.
    ''' </summary>
    Private Sub botaoVisualizar_Click(sender As Object, e As EventArgs) Handles botaoVisualizar.Click
        LISTAR_TUDO()
    End Sub
End Class
