' A form that, when loaded, sets a server path, loads login variables for the "admin" user and
' fetches a connection string. It then copies the session values those calls leave behind into its
' own text boxes and labels. Its buttons each open another form modally.
Imports System.Deployment.Internal.CodeSigning
Imports System.Net.Mail
Imports System.IO.Ports
Imports Newtonsoft.Json.Linq
Imports iTextSharp.text
Imports System.ComponentModel.Design
Imports iTextSharp.text.pdf
Imports System.Net.Sockets
Imports Torvalor
Imports Torvalor.UniversalForms
Imports FacturacaoElectronica
Imports Bunifu
Imports System.Text.Json
Imports Torvalor.Produto.ACCESS
Imports System.Security.Policy
Imports ValteRix

Public Class AM000_API_SERVIDOR_API_SERVIDOR_API_SERVIDOR
    ''' <summary>
    ''' Starts as "Vazio" and is replaced in Load by the result of BUSCAR_STRING_DE_CONEXAO.
    ''' </summary>
    Dim St80 As String = "Vazio"
    ''' <summary>
    ''' Calls CARREGAR_VARIAVEIS_COM_LOGIN2 again, then copies the shared values it may have
    ''' refreshed into the form's controls.
    ''' </summary>
    Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Dim DataLocal As Date = Now.Date
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES, "admin", comboCaminhoWindows.Text)
        textoCodigoDiario.Text = CodigoDiario
        textoCodigoCaixaGeral.Text = CodigocaixaGaeral
        CodigoCaixaIndividual.Text = Navegacao.CodigocaixaIndividual
        legendaUsername.Text = textoUsername.Text
        textoEstadoCaixaIndividual.Text = EstadoDaCaixaEN
        textoEstadoPT.Text = EstadoDaMinhaCaixaPT
    End Sub

    Private Sub AM000_API_DO_SERVIDOR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs before the login and connection-string calls that follow it.
        DEFINIR_CAMINHO_DO_SERVIDOR("System32")
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES, "admin", comboCaminhoWindows.Text)
        Dim NomeUtilizador As String = textoUsername.Text
        St80 = BUSCAR_STRING_DE_CONEXAO()
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        Dim FrmPainel As New FrmPainelSERVIDOR
        FrmPainel.ShowDialog()

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click

        Dim FrmMenuFacturacaoVD As New FrmMenuFacturacaoVD
        ' Set before ShowDialog, so the opened form already holds "P" when it appears.
        FrmMenuFacturacaoVD.rodapeTipoDeItem.Text = "P"
        FrmMenuFacturacaoVD.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' ShowDialog blocks this form until the monitor form closes.
        Dim FrmMonitorFACTURACAO As New FrmMonitorFACTURACAO
        FrmMonitorFACTURACAO.ShowDialog()
    End Sub
End Class
