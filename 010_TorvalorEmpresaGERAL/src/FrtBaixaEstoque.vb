' Builds and shows a report of records returned by ImprimirBaixaPRODUTO.LISTAR, filtered by code,
' a date range and a checkbox, inside a ReportViewer. The loader reads every input from the footer
' labels rather than from the pickers, so the date pickers' change handlers copy their text into
' those labels. Loading the form seeds both dates with today and loads once. The view button and
' the checkbox reload, and the print button prints whatever is currently loaded.
Imports Microsoft.Reporting.WinForms
Imports Bunifu.Framework.UI
Public Class FrtBaixaEstoque

    ''' <summary>
    ''' Switches between the viewer and the full-size notice from a record count: 3 shows the
    ''' viewer, while 0 or a negative count hides it and shows the apology text.
    ''' </summary>
    Private Sub VISIBILIDADE_INTELIGENTE(TotalRegistos50 As Integer)
        'Verificacao inteligente do visibilidade
        Dim USER As String = rodapeUsername.Text
        legendaInformacao.Dock = DockStyle.Fill
        Dim AVISO As String = "---"
        If TotalRegistos50 > 0 Then
            ReportViewer1.Visible = True
            legendaInformacao.Visible = False
            legendaInformacao.Text = AVISO
        Else
            ReportViewer1.Visible = False
            legendaInformacao.Visible = True
            AVISO = "Lamentamos! " + vbCrLf + vbCrLf + vbCrLf + vbCrLf + vbCrLf + vbCrLf + "Não foram encontrados registos neste período."
            legendaInformacao.Text = AVISO
        End If
    End Sub

    ''' <summary>
    ''' The footer date labels must hold text CDate can parse, or the conversion throws before any
    ''' data is loaded.
    ''' </summary>
    Sub CARREGAR_O_RELATORIO()
        Dim CAMINHO_RENLETEC As String = rodapeCaminho.Text
        Dim USERNAME As String = rodapeUsername.Text
        Dim CAMINHO_DA_LOGO As String = rodapeCaminhoLogo.Text
        Dim COD_DOCUMENTO As String = rodapeCodigoProduto.Text
        Dim MODELO_SCRITURA As String = rodapeModelo.Text
        Dim DATA_INICIO As String = rodapeInicio.Text
        Dim DATA_FIM As String = rodapeFim.Text

        Dim CLASS_LISTAR_PRODUTOS_BAXA As New ImprimirBaixaPRODUTO
        Dim LISTA_BAIXA As New List(Of ImprimirBaixaPRODUTO)
        ' The flag is the inverse of the checkbox, so a checked box passes False to LISTAR.
        Dim TUDO_VISIVEL As Boolean = Not selectorTudo.Checked
        '-----CARREGAMENTO INTELIGENTE-----
        LISTA_BAIXA = ImprimirBaixaPRODUTO.LISTAR(CAMINHO_RENLETEC, USERNAME, COD_DOCUMENTO, CDate(DATA_INICIO), CDate(DATA_FIM), TUDO_VISIVEL, CAMINHO_DA_LOGO)
        ' These two lines show the viewer and hide the notice by default; the call below then
        ' decides from the loaded records.
        ReportViewer1.Visible = True
        legendaInformacao.Visible = False
        VISIBILIDADE_INTELIGENTE(LISTA_BAIXA.Count)
        '--------------------------------------

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The resource and data source names both end with the model text, so a model of "A" needs
        ' an embedded report "ProdutoBaixaA.rdlc" whose dataset is named "DsProdutoBaixaA".
        ReportViewer1.LocalReport.ReportEmbeddedResource = "Torvalor.EmpresaGERAL.ProdutoBaixa" + MODELO_SCRITURA + ".rdlc"
        Dim R_DATASOUCER As New ReportDataSource("DsProdutoBaixa" + MODELO_SCRITURA, LISTA_BAIXA)
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.LocalReport.DataSources.Add(R_DATASOUCER)
        R_DATASOUCER.Value = LISTA_BAIXA
        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrtBaixaEstoque_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        legendaInformacao.Dock = DockStyle.Fill

        Dim hoje As DateTime = [Now].Date

        ' Capping both pickers at today keeps future dates out of the range.
        textoDataInicio.MaxDate = [Now].Date
        textodataFim.MaxDate = [Now].Date

        textoDataInicio.Value = hoje
        textodataFim.Value = [Now].Date

        ' The labels are filled before the first load because CARREGAR_O_RELATORIO reads the dates
        ' only from them.
        rodapeInicio.Text = CStr(hoje)
        rodapeFim.Text = CStr([Now].Date)
        CARREGAR_O_RELATORIO()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoVisualizar_Click(sender As Object, e As EventArgs) Handles botaoVisualizar.Click
        CARREGAR_O_RELATORIO()
    End Sub

    Private Sub botaoImprimir_Click(sender As Object, e As EventArgs) Handles botaoImprimir.Click
        ReportViewer1.PrintDialog()
    End Sub

    Private Sub textoDataInicio_ValueChanged(sender As Object, e As EventArgs) Handles textoDataInicio.ValueChanged
        ' The picker's displayed text is copied, and the loader later parses it back with CDate.
        rodapeInicio.Text = textoDataInicio.Text
    End Sub

    Private Sub textodataFim_ValueChanged(sender As Object, e As EventArgs) Handles textodataFim.ValueChanged
        rodapeFim.Text = textodataFim.Text
    End Sub

    Private Sub selectorTudo_CheckedChanged(sender As Object, e As EventArgs) Handles selectorTudo.CheckedChanged
        ' Any reload error is reported to the user.
        Try
            CARREGAR_O_RELATORIO()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
