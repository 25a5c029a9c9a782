' Runs the main billing window for this module: a side menu whose buttons and menu items swap a
' single content control into the central panel, plus modal dialogs for reports, licence details,
' password change and tickets. Navigation always goes through one of the IR_PARA_* routines, which
' first empty and dispose the central panel and then dock a freshly built control filled with
' connection, user and logo values taken from Navegacao. On load the form sets the admin-only
' button, builds the title, runs the licence check, opens the start page and launches a background
' worker. The remaining licence days are kept in a form field that the licence check reads.
Imports System.Drawing.Printing
Imports Torvalor.EmpresaGERAL
Imports Torvalor.RenletecRelatorios
Imports Torvalor.JalviZa
Imports WeltaFen

Public Class FrmMenuFacturacaoPS

    ''' <summary>
    ''' Remaining licence days, written by IR_PARA_INFORMACAO_AGT and read by
    ''' CARREGAR_DADOS_INICIAIS. Until the first write it stays 0, which passes the check.
    ''' </summary>
    Dim TEMPO_RESTANTE_DA_LICENCA As Integer = 0

    ''' <summary>
    ''' Loads the licence record for module code "PS" and shows it in the information panel through
    ''' a docked FrmDistintivoDeFE. It also stores the remaining days in the form field and passes
    ''' the record's dates to Controlo.CONTROLO_DE_LICENCA.
    ''' </summary>
    Private Sub IR_PARA_INFORMACAO_AGT()

        Dim cod As String = "PS"
        Dim chavePrivada As String = Navegacao.BUSCAR_CHAVE_PRIVADA_XML_SAFT()

        Dim newDado As New LicencaControladorACC
        newDado = LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), cod, chavePrivada)

        ' Clear only detaches the previous badge from the panel; the new one then fills the panel
        ' alone.
        panelInformacaoAGT.Controls.Clear()
        Dim v As New FrmDistintivoDeFE
        v.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        v.rodapeLoAGT.Text = Navegacao.CaminhoCompletoLogoAGT80
        v.rodapeAmbiente.Text = Navegacao.cyvatix.Ambiente80
        v.rodapeNomeEmpresa.Text = Navegacao.NomeEmpresa
        v.rodapeTipoFacturacao.Text = Navegacao.cyvatix.TipoFacturacao80
        v.rodapeCodigoModuloJalnevan.Text = cod
        v.rodapediasRestantes.Text = CStr(newDado.Tempo_Restante)
        v.Dock = DockStyle.Fill
        panelInformacaoAGT.Controls.Add(v)


        ' Stored so that a later CARREGAR_DADOS_INICIAIS call checks the value just loaded.
        TEMPO_RESTANTE_DA_LICENCA = newDado.Tempo_Restante

        Controlo.CONTROLO_DE_LICENCA(newDado.Data_Registo_Serial, newDado.Data_Instalacao, newDado.Data_Instalacao)


    End Sub

    ''' <summary>
    ''' Detaches and disposes every control in the central panel so each navigation starts empty and
    ''' the old controls release their resources.
    ''' </summary>
    Private Sub LIMPAR_SALA_CENTRAL()
        ' Dispose also removes a control from its parent's collection, so looping over Controls
        ' directly would change the collection while it is being walked. The snapshot avoids that.
        ' With no controls, Count - 1 is -1 and VB makes a zero-length array, so the loop does
        ' nothing.
        Dim antigos(panelSalaCentral.Controls.Count - 1) As Control
        panelSalaCentral.Controls.CopyTo(antigos, 0)
        panelSalaCentral.Controls.Clear()
        For Each c As Control In antigos
            c.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Unlike the other listing routines, the item type comes from this form's own rodapeTipoDeItem
    ''' label rather than a fixed letter.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_VENDAS()
        LIMPAR_SALA_CENTRAL()
        Dim MenuVendas = New FzMenuVendas

        MenuVendas.rodapeTipoItem.Text = rodapeTipoDeItem.Text

        MenuVendas.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(MenuVendas)
    End Sub

    Private Sub IR_PARA_INICIO_DE_FACTURACAO()
        LIMPAR_SALA_CENTRAL()
        Dim PginicialDeFacturacao = New FzInicioFacturacao
        PginicialDeFacturacao.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(PginicialDeFacturacao)
    End Sub

    ''' <summary>
    ''' Matches the left container to the menu bar's width, then shows the licence error dialog
    ''' modally when the stored remaining days are 390 or more. For example, 400 opens the dialog
    ''' and 389 does not. Control returns here only after the dialog closes.
    ''' </summary>
    Private Sub CARREGAR_DADOS_INICIAIS()

        ' Holds today's date only; nothing below reads it.
        Dim hoje As Date = Now.Date

        contentorSalaEsquerda.Width = barradeMenuEsquerdo.Width

        If Not TEMPO_RESTANTE_DA_LICENCA < 390 Then

            Dim f = New FrmErroDeLicenca
            f.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Opens the products/services menu with code "S", the connection string, the logged-in user
    ''' and the logo path set before it is added to the panel.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_SERIVICOS()
        LIMPAR_SALA_CENTRAL()
        Dim Menuprodutos As New FzMenuProdutoPSRG
        Menuprodutos.rodapeConexaoPrincipal.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Menuprodutos.rodapeCodigoCliente.Text = "S"
        Menuprodutos.rodapeUsername.Text = Navegacao.UsernameLogado
        Menuprodutos.rodapeCaminhoDaLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80
        Menuprodutos.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(Menuprodutos)
    End Sub
    ''' <summary>
    ''' The supplier menu receives the NIF lookup path and the portal password, but no username.
    ''' </summary>
    Private Sub IR_PARA_GERIR_FORNECEDORES()
        LIMPAR_SALA_CENTRAL()
        Dim mf As New FzMenuFornecedores
        mf.rodapeConexaoPrincipal.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        mf.rodapeaPInif.Text = Navegacao.cyvatix.Caminho_ConsultaDeNIF
        mf.rodapeSenha.Text = Navegacao.cyvatix.Senha80

        mf.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(mf)
    End Sub

    ''' <summary>
    ''' The client menu receives the same NIF lookup values as the supplier menu, plus the portal
    ''' user, the logged-in user and the logo path.
    ''' </summary>
    Private Sub IR_PARA_GERIR_CLIENTES()
        LIMPAR_SALA_CENTRAL()
        Dim mc As New FzMenuClientes
        mc.rodapeConexaoPrincipal.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        mc.rodapeaPInif.Text = Navegacao.cyvatix.Caminho_ConsultaDeNIF
        mc.rodapeUsernamePortal.Text = Navegacao.cyvatix.User80
        mc.rodapeSenha.Text = Navegacao.cyvatix.Senha80
        mc.rodapeUsernameLogado.Text = Navegacao.UsernameLogado
        mc.rodapeCaminhoLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80

        mc.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(mc)
    End Sub

    ''' <summary>
    ''' Each of these three listing routines differs only in the control type and the fixed
    ''' item-type letter it writes into rodapeTipoItem before docking.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_GESTAO_FE()
        LIMPAR_SALA_CENTRAL()
        Dim uc = New FzMenuVendasGestaoFE
        uc.rodapeTipoItem.Text = "T"

        uc.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(uc)
    End Sub
    Private Sub IR_PARA_LISTAR_proformas()
        LIMPAR_SALA_CENTRAL()
        Dim uc = New FzMenuProformas
        uc.rodapeTipoItem.Text = "P"

        uc.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(uc)
    End Sub

    Private Sub IR_PARA_LISTAR_VENDAS_PRE_FE()
        LIMPAR_SALA_CENTRAL()
        Dim uc = New FzMenuVendasPreFE
        uc.rodapeTipoItem.Text = "S"

        uc.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(uc)
    End Sub
    Private Sub IR_PARA_MENU_RECIBOS2()
        LIMPAR_SALA_CENTRAL()
        Dim uc = New FzMenuRecibos

        uc.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        uc.rodapeUsername.Text = Navegacao.UsernameLogado

        uc.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(uc)
    End Sub

    ''' <summary>
    ''' The order matters. The licence dialog in CARREGAR_DADOS_INICIAIS blocks before the start
    ''' page is shown, and the background worker starts last, once the form is set up.
    ''' </summary>
    Private Sub FrmMenuFacturacaoPS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' UCase makes the admin test case-insensitive, so "admin" and "Admin" both enable the
        ' control panel button.
        If UCase(Navegacao.UsernameLogado) = "ADMIN" Then
            botaoPainelDeControlo.Enabled = True
        Else
            botaoPainelDeControlo.Enabled = False
        End If

        contentorRodape.Visible = True
        ' The leading spaces separate the version text from the company name in the title bar.
        Dim VERSAO_ABREVIADA As String = "         " & "Angogestão [Versão Revista " & Navegacao.VersaoRealDaApp_ClickOnce & "]"

        ' Uses &= so the designer-set title is kept and the environment, company and version are
        ' added after it.
        Me.Text &= " [Ambiente: " & Navegacao.cyvatix.Ambiente80 & "] [VD]" & "          " & "[" & Navegacao.NomeEmpresa & "]" & VERSAO_ABREVIADA
        CARREGAR_DADOS_INICIAIS()
        IR_PARA_INICIO_DE_FACTURACAO()
        ' RunWorkerAsync throws if the worker is already busy. Here it is started only once, from
        ' Load.
        trabalhadorDoFundo.RunWorkerAsync()

    End Sub

    Private Sub botaoPaginaInical_Click(sender As Object, e As EventArgs) Handles botaoPaginaInical.Click
        IR_PARA_INICIO_DE_FACTURACAO()


    End Sub

    Private Sub botaFacturas_Click(sender As Object, e As EventArgs) Handles botaFacturas.Click

        IR_PARA_LISTAR_VENDAS()

    End Sub

    Private Sub botaoSairDaAplicacao_Click(sender As Object, e As EventArgs) Handles botaoSairDaAplicacao.Click
        ControladorDeCaixa.SAIR_DO_APLICATIVO()
    End Sub

    ''' <summary>
    ''' Opens a new shift for the logged-in user for today. It then reruns the initial checks,
    ''' including the licence dialog, and returns to the start page.
    ''' </summary>
    Private Sub botaoAbrirCaixaIndividual_Click(sender As Object, e As EventArgs) Handles botaoAbrirCaixaIndividual.Click
        Dim hoje As Date = Now.Date
        Dim respostaIr As Boolean = False
        ControladorDeCaixa.ABRIR_NOVO_TURNO_AGORA1(Navegacao.UsernameLogado, hoje, respostaIr)
        CARREGAR_DADOS_INICIAIS()
        IR_PARA_INICIO_DE_FACTURACAO()

    End Sub

    ''' <summary>
    ''' Closes today's cash register and then reloads the start page.
    ''' </summary>
    Private Sub botaoFecharCaixaIndividual_Click(sender As Object, e As EventArgs) Handles botaoFecharCaixaIndividual.Click
        ModuloCAIXA.IR_FECHAR_A_CAIXA_DE_HOJE()
        IR_PARA_INICIO_DE_FACTURACAO()


    End Sub

    Private Sub botaoPainelDeControlo_Click(sender As Object, e As EventArgs) Handles botaoPainelDeControlo.Click
        Dim pc As New FrmPainelCONTROLO
        pc.ShowDialog()

    End Sub

    ''' <summary>
    ''' These report items differ only in the document code passed to PREVISUALIZAR_LISTA; each
    ''' filters by the logged-in user.
    ''' </summary>
    Private Sub MinhasVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinhasVendasToolStripMenuItem.Click
        ModuloRelatorioVendas.PREVISUALIZAR_LISTA(Navegacao.UsernameLogado, "FT")

    End Sub

    Private Sub subMenuClientes_Click(sender As Object, e As EventArgs) Handles subMenuClientes.Click
        IR_PARA_GERIR_CLIENTES()

    End Sub
    Private Sub subMenuServicos_Click(sender As Object, e As EventArgs) Handles subMenuServicos.Click

        IR_PARA_LISTAR_SERIVICOS()
    End Sub


    Private Sub CRIARUMTICKETToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CRIARUMTICKETToolStripMenuItem.Click
        Dim uc = New FrmNovoTICKET
        uc.ShowDialog()


    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        IR_PARA_LISTAR_proformas()
    End Sub

    ''' <summary>
    ''' Hides this form while the other menu runs modally and disposes that menu once it closes.
    ''' This form then closes, so the user does not come back to it.
    ''' </summary>
    Private Sub VoltarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoltarToolStripMenuItem.Click
        Dim NovoMenu = New FrmMenuFacturacaoMEGA
        Me.Hide()
        NovoMenu.ShowDialog()
        NovoMenu.Dispose()
        Me.Close()

    End Sub

    Private Sub VerMeusTicketToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerMeusTicketToolStripMenuItem.Click
        'MeusTicket
        agora.ABRIR_NAVEGADOR_MEUS_TICKET(Navegacao.NifDaEmpresa)

    End Sub

    Private Sub GestãoDeDocumentosFEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestãoDeDocumentosFEToolStripMenuItem.Click
        IR_PARA_LISTAR_GESTAO_FE()

    End Sub

    Private Sub botaoFacturaManual_Click(sender As Object, e As EventArgs) Handles botaoFacturaManual.Click
        IR_PARA_LISTAR_VENDAS_PRE_FE()

    End Sub

    Private Sub OAplicativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OAplicativoToolStripMenuItem.Click
        Dim fr As New FrmSobre
        fr.ShowDialog()
    End Sub

    Private Sub ReabrirCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReabrirCaixaToolStripMenuItem.Click
        IR_PARA_INICIO_DE_FACTURACAO()

    End Sub

    Private Sub subMenuPortalAGT_Click(sender As Object, e As EventArgs) Handles subMenuPortalAGT.Click


        IR_PARA_LISTAR_GESTAO_FE()
    End Sub


    ''' <summary>
    ''' The "False" text tells the password dialog that this is a normal change made by the
    ''' logged-in user.
    ''' </summary>
    Private Sub botaoCambiarSenha_Click(sender As Object, e As EventArgs) Handles botaoCambiarSenha.Click
        Dim f As New FrmCambioDeSenha

        f.rodaoeNomeDeUsuario.Text = Navegacao.UsernameLogado
        f.rodapeStringDeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        f.rodapeEhRecuperacao.Text = "False"

        f.ShowDialog()
    End Sub

    Private Sub botaoRecibos_Click(sender As Object, e As EventArgs) Handles botaoRecibos.Click

        IR_PARA_MENU_RECIBOS2()


    End Sub

    Private Sub botaoFornecedores_Click(sender As Object, e As EventArgs) Handles botaoFornecedores.Click
        IR_PARA_GERIR_FORNECEDORES()

    End Sub

    Private Sub ListagemDePróformasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListagemDePróformasToolStripMenuItem.Click
        ModuloRelatorioVendas.PREVISUALIZAR_LISTA(Navegacao.UsernameLogado, "PP")
    End Sub

    Private Sub TodosDocumentosComerciaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosDocumentosComerciaisToolStripMenuItem.Click
        ModuloRelatorioVendas.PREVISUALIZAR_LISTA(Navegacao.UsernameLogado, "FTNC")
    End Sub
    ''' <summary>
    ''' The withholding-tax report form receives connection, user and logo through its text
    ''' properties before it opens modally.
    ''' </summary>
    Private Sub RetençãoNaFotePagasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetençãoNaFotePagasToolStripMenuItem.Click
        Dim f As New FrmAdocRetencaoNaFONTE
        f.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        f.rodapeUsername.Text = Navegacao.UsernameLogado
        f.rodapeCaminhoLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80
        f.ShowDialog()
    End Sub

    Private Sub ReiniciarAplicaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReiniciarAplicaçãoToolStripMenuItem.Click
        ControladorDeCaixa.REINICIAR_DO_APLICATIVO()
    End Sub

    Private Sub MinhaLicençaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinhaLicençaToolStripMenuItem.Click


        Dim fr As New FrmLicencaDETALHES
        fr.ShowDialog()

    End Sub

    ''' <summary>
    ''' Makes the same presence call as the background worker, but on the UI thread, so the form
    ''' waits until it returns.
    ''' </summary>
    Private Sub TestarConexãoComAInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestarConexãoComAInternetToolStripMenuItem.Click
        Controlo.ASSINAR_PRESENCA_NA_BD_AG_ONLINE("VD")
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread, so the presence call does not hold up the UI. Nothing here
    ''' touches form controls.
    ''' </summary>
    Private Sub trabalhadorDoFundo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles trabalhadorDoFundo.DoWork

        Controlo.ASSINAR_PRESENCA_NA_BD_AG_ONLINE("VD")

    End Sub
End Class
