' Main billing menu form. On load it checks the company configuration, shows the app version in
' the caption and reads whether electronic invoicing is on. It then embeds an information panel
' filled from connection, company and environment globals. The product and service sales buttons
' set the shared current-module code, hide this menu and open their sales menu as a modal dialog.
' Other buttons open further dialogs, and one of them is enabled only for ADMIN.
Imports Torvalor.ACCESS
Imports Torvalor.EmpresaGERAL
Imports Torvalor.UniversalForms

Public Class FrmMenuFacturacaoMEGA

    ''' <summary>
    ''' Clears the panel first so that repeated calls don't stack copies, then passes the data to
    ''' the new form through its footer text fields.
    ''' </summary>
    Private Sub IR_PARA_INFORMACAO_AGT()
        Dim moduloCyvatix As String = "GG"
        panelInformacaoAGT.Controls.Clear()

        Dim FrmAGTInfo As New FrmDistintivoDeFE
        FrmAGTInfo.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        FrmAGTInfo.rodapeLoAGT.Text = CaminhoCompletoLogoAGT80
        FrmAGTInfo.rodapeAmbiente.Text = cyvatix.Ambiente80
        FrmAGTInfo.rodapeTipoFacturacao.Text = cyvatix.TipoFacturacao80
        FrmAGTInfo.rodapeNomeEmpresa.Text = NomeEmpresa
        FrmAGTInfo.rodapeCodigoModuloJalnevan.Text = moduloCyvatix
        FrmAGTInfo.rodapediasRestantes.Text = CStr(0)

        ' Fill docking makes the embedded form resize with the panel.
        FrmAGTInfo.Dock = DockStyle.Fill
        panelInformacaoAGT.Controls.Add(FrmAGTInfo)
    End Sub

    Private Sub PREPARAR_AMBIENTE()

        ' Sets the shared EstamosNaFE flag from the stored "AderiuNaFE" boolean preference for the
        ' current connection, and the label text follows it.
        EstamosNaFE = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(BUSCAR_STRING_DE_CONEXAO(), "AderiuNaFE")

        If EstamosNaFE Then
            Label1.Text = "A Facturação electrónica está activa!"
        Else
            Label1.Text = "A Facturação electrónica Não está activa!"
        End If

    End Sub

    Private Sub FrmMenuFacturacaoMEGA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ModuloESTADO.CONTROLAR_CONFIGURACAO_DA_EMPRESA()

        Dim jaEstaEmDia As Boolean = ControladorUPDATE.A_VERSAO_ESTA_EM_DIA(rodapeCaminhoWimdows.Text)

        Dim legenda As String = "Angogestão V" & VersaoRealDaApp_ClickOnce
        legendaNomeEMpresa.Text = legenda
        ' UCase makes the check case-insensitive, so "admin" also enables the button.
        botaoAGT.Enabled = UCase(UsernameLogado) = "ADMIN"
        PREPARAR_AMBIENTE()
        IR_PARA_INFORMACAO_AGT()

        FormBorderStyle = FormBorderStyle.None

    End Sub


    Private Sub botaoVendaProduto_Click(sender As Object, e As EventArgs) Handles botaoVendaProduto.Click

        Dim frmVENDA As New JalviZa.FrmMenuFacturacaoVD

        ' The module code and item type are set before ShowDialog, which blocks until the sales
        ' menu closes and is then followed by Dispose.
        CodigoModuloActual = "VD"
        Me.Hide()
        frmVENDA.rodapeTipoDeItem.Text = "P"
        frmVENDA.ShowDialog()
        frmVENDA.Dispose()
    End Sub


    Private Sub botaoVendaServicos_Click(sender As Object, e As EventArgs) Handles botaoVendaServicos.Click
        Dim frmVendaSERVICOS As New JalviZa.FrmMenuFacturacaoPS
        ' Same pattern as the product button, with module "PS" and item type "S".
        CodigoModuloActual = "PS"
        Me.Hide()
        frmVendaSERVICOS.rodapeTipoDeItem.Text = "S"
        frmVendaSERVICOS.ShowDialog()
        frmVendaSERVICOS.Dispose()
    End Sub

    Private Sub menuSair_Click(sender As Object, e As EventArgs) Handles menuSair.Click
        ControladorDeCaixa.SAIR_DO_APLICATIVO()
    End Sub


    Private Sub botaoAGT_Click(sender As Object, e As EventArgs) Handles botaoAGT.Click
        Dim frm As New FrmPainelCONTROLO
        frm.ShowDialog()
    End Sub

    Private Sub BunifuTileButton1_Click(sender As Object, e As EventArgs) Handles BunifuTileButton1.Click
        Dim frmFE As New FrmEnviaDocumentoNaFE
        frmFE.ShowDialog()
    End Sub

    Private Sub botaoRegistarLicenca_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoRegistarLicenca.LinkClicked
        Dim frmPreActivacao As New FrmLicencaPreActivacao
        frmPreActivacao.ShowDialog()
    End Sub

End Class
