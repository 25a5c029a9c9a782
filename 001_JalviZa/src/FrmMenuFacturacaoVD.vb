''' <summary>
''' Runs the sales (VD) billing main window: menu and toolbar handlers swap full-size screens into
''' panelSalaCentral, open modal dialogs, or call shared modules for reports, cash register and
''' presence. On load it reads the license record for module "VD", shows it in panelInformacaoAGT
''' and stores the remaining time in TEMPO_RESTANTE_DA_LICENCA, which CARREGAR_DADOS_INICIAIS then
''' checks, so the license read has to come first. Each method that fills panelSalaCentral first
''' calls LIMPAR_SALA_CENTRAL, so only one screen lives there at a time. Connection string, user
''' name, logo path and portal settings reach each screen through its rodape text boxes, read from
''' Navegacao.
''' </summary>
Public Class FrmMenuFacturacaoVD
    ''' <summary>
    ''' Remaining license time copied in IR_PARA_INFORMACAO_AGT; it stays 0 until that method runs,
    ''' and 0 passes the check in CARREGAR_DADOS_INICIAIS.
    ''' </summary>
    Private TEMPO_RESTANTE_DA_LICENCA As Integer = 0

    ''' <summary>
    ''' Looks up the license row for module "VD" with the connection string and the key from
    ''' BUSCAR_CHAVE_PRIVADA_XML_SAFT, then rebuilds panelInformacaoAGT with a badge showing
    ''' environment, billing type, company, module code and remaining days.
    ''' </summary>
    Private Sub IR_PARA_INFORMACAO_AGT()
        Dim MODULO_CLIENTE_SERVIDOR As String = "VD"

        Dim serialDeAcessoAleatorio As String = Navegacao.BUSCAR_CHAVE_PRIVADA_XML_SAFT()

        Dim dadosDaLicencaNoArquivoBD As New Torvalor.EmpresaGERAL.LicencaControladorACC

        dadosDaLicencaNoArquivoBD = Torvalor.EmpresaGERAL.LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), MODULO_CLIENTE_SERVIDOR, serialDeAcessoAleatorio)

        ' Clearing first keeps a single badge in the panel if this method runs again.
        panelInformacaoAGT.Controls.Clear()

        Dim ACTIVAR_MODULO As New Torvalor.EmpresaGERAL.FrmDistintivoDeFE
        ACTIVAR_MODULO.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ACTIVAR_MODULO.rodapeLoAGT.Text = Navegacao.CaminhoCompletoLogoAGT80
        ACTIVAR_MODULO.rodapeAmbiente.Text = Navegacao.cyvatix.Ambiente80
        ACTIVAR_MODULO.rodapeTipoFacturacao.Text = Navegacao.cyvatix.TipoFacturacao80
        ACTIVAR_MODULO.rodapeNomeEmpresa.Text = Navegacao.NomeEmpresa
        ACTIVAR_MODULO.rodapeCodigoModuloJalnevan.Text = MODULO_CLIENTE_SERVIDOR

        ' The same Tempo_Restante value is shown here and kept in the field below for the later
        ' license check.
        ACTIVAR_MODULO.rodapediasRestantes.Text = dadosDaLicencaNoArquivoBD.Tempo_Restante

        ACTIVAR_MODULO.Dock = DockStyle.Fill
        panelInformacaoAGT.Controls.Add(ACTIVAR_MODULO)

        ' Informações sobre a licenca.
        TEMPO_RESTANTE_DA_LICENCA = dadosDaLicencaNoArquivoBD.Tempo_Restante

        ' Controlador de Licenca 
        Controlo.CONTROLO_DE_LICENCA(dadosDaLicencaNoArquivoBD.Data_Registo_Serial, dadosDaLicencaNoArquivoBD.Data_Instalacao, dadosDaLicencaNoArquivoBD.Data_Instalacao)
    End Sub

    ''' <summary>
    ''' Removes and disposes every control in panelSalaCentral. The controls are copied to an array
    ''' before Clear so disposal never walks the live collection while it changes; with an empty
    ''' panel the array has upper bound -1, holds nothing and the loop is skipped.
    ''' </summary>
    Private Sub LIMPAR_SALA_CENTRAL()
        Dim anteriores(panelSalaCentral.Controls.Count - 1) As Control
        panelSalaCentral.Controls.CopyTo(anteriores, 0)
        panelSalaCentral.Controls.Clear()
        For Each anterior As Control In anteriores
            ' Clear alone only detaches the old screen; Dispose releases its handles and
            ' resources.
            anterior.Dispose()
        Next
    End Sub

    Private Sub IR_PARA_LISTAR_VENDAS()

        ' The previous screen is detached and disposed. Every navigation
        ' builds a fresh instance.
        LIMPAR_SALA_CENTRAL()

        Dim listaEnFR As New FzMenuVendas
        ' List screens get their item type through rodapeTipoItem: "P" here and for proformas, "T"
        ' for the FE management screen.
        listaEnFR.rodapeTipoItem.Text = "P"
        listaEnFR.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(listaEnFR)

    End Sub


    Private Sub IR_PARA_LISTAR_GESTAO_FE()

        LIMPAR_SALA_CENTRAL()

        Dim paraGestaoDeFE As New FzMenuVendasGestaoFE
        paraGestaoDeFE.rodapeTipoItem.Text = "T"
        paraGestaoDeFE.Dock = DockStyle.Fill

        panelSalaCentral.Controls.Add(paraGestaoDeFE)

    End Sub

    Private Sub IR_PARA_INICIO_DE_FACTURACAO()

        LIMPAR_SALA_CENTRAL()

        Dim inicioDeFacturacao As New FzInicioFacturacao
        inicioDeFacturacao.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(inicioDeFacturacao)

    End Sub

    ''' <summary>
    ''' Sizes the left container to the menu bar, paints it red when Navegacao.EstamosEmTeste is
    ''' set, and checks the stored license time.
    ''' </summary>
    Private Sub CARREGAR_DADOS_INICIAIS()

        Dim hoje1 As Date = Now.Date


        contentorSalaEsquerda.Width = barradeMenuEsquerdo.Width

        If (Navegacao.EstamosEmTeste = True) Then
            barraDeMenu.ForeColor = Color.Red
            contentorSalaEsquerda.BackColor = Color.Red
        End If

        ' The error dialog opens when TEMPO_RESTANTE_DA_LICENCA is 390 or more: 389 passes, while
        ' 390 or 400 show the modal FrmErroDeLicenca. The value is not reloaded here, so later
        ' calls reuse the figure read at load.
        If Not (TEMPO_RESTANTE_DA_LICENCA < 390) Then
            Dim ERRO_DE_LICENCA As New Torvalor.EmpresaGERAL.FrmErroDeLicenca
            ERRO_DE_LICENCA.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' The products screen receives the connection string, logged user, "P" as client code and the
    ''' logo path.
    ''' </summary>
    Private Sub IR_PARA_GERIR_PRODUTOS()

        LIMPAR_SALA_CENTRAL()
        Dim menuGeralProduto As New FzMenuProdutoVDRG

        menuGeralProduto.rodapeConexaoPrincipal.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        menuGeralProduto.rodapeUsername.Text = Navegacao.UsernameLogado
        menuGeralProduto.rodapeCodigoCliente.Text = "P"
        menuGeralProduto.rodapeCaminhoDaLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80

        menuGeralProduto.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(menuGeralProduto)

    End Sub


    ''' <summary>
    ''' The suppliers screen receives the connection string plus the NIF lookup path and portal
    ''' password from Navegacao.cyvatix.
    ''' </summary>
    Private Sub IR_PARA_GERIR_FORNECEDORES()

        LIMPAR_SALA_CENTRAL()
        Dim menuGeralFornecedores As New FzMenuFornecedores()

        menuGeralFornecedores.rodapeConexaoPrincipal.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        menuGeralFornecedores.rodapeaPInif.Text = Navegacao.cyvatix.Caminho_ConsultaDeNIF
        menuGeralFornecedores.rodapeSenha.Text = Navegacao.cyvatix.Senha80

        menuGeralFornecedores.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(menuGeralFornecedores)

    End Sub
    Private Sub IR_PARA_MENU_RECIBOS2()
        LIMPAR_SALA_CENTRAL()
        Dim menuRecibos As New FzMenuRecibos
        menuRecibos.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        menuRecibos.rodapeUsername.Text = Navegacao.UsernameLogado
        menuRecibos.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(menuRecibos)
    End Sub
    ''' <summary>
    ''' The clients screen receives the connection string, NIF lookup path, portal user and
    ''' password, logged user and logo path.
    ''' </summary>
    Private Sub IR_PARA_GERIR_CLIENTES()

        LIMPAR_SALA_CENTRAL()
        Dim menuGeralClientes As New FzMenuClientes

        menuGeralClientes.rodapeConexaoPrincipal.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        menuGeralClientes.rodapeaPInif.Text = Navegacao.cyvatix.Caminho_ConsultaDeNIF
        menuGeralClientes.rodapeUsernamePortal.Text = Navegacao.cyvatix.User80
        menuGeralClientes.rodapeSenha.Text = Navegacao.cyvatix.Senha80
        menuGeralClientes.rodapeUsernameLogado.Text = Navegacao.UsernameLogado
        menuGeralClientes.rodapeCaminhoLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80

        menuGeralClientes.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(menuGeralClientes)

    End Sub

    Private Sub IR_PARA_LISTAR_proformas()

        LIMPAR_SALA_CENTRAL()

        Dim listaDeProformas As New FzMenuProformas
        listaDeProformas.rodapeTipoItem.Text = "P"
        listaDeProformas.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(listaDeProformas)

    End Sub

    ''' <summary>
    ''' Order matters: the license read must precede CARREGAR_DADOS_INICIAIS, and the start screen
    ''' is loaded before the background presence signal starts.
    ''' </summary>
    Private Sub FrmMenuFacturacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' UCase makes the comparison case-insensitive, so "admin" or "Admin" also enable the
        ' control panel button; any other user gets it disabled.
        If UCase(Navegacao.UsernameLogado) = "ADMIN" Then
            botaoPainelDeControlo.Enabled = True
        Else
            botaoPainelDeControlo.Enabled = False
        End If

        IR_PARA_INFORMACAO_AGT()

        Dim versao As String = "         Angogestão " + "[Versão Revista " + Navegacao.VersaoRealDaApp_ClickOnce + "]"

        ' Appends the environment, the fixed [VD] tag, the company name and the version string to
        ' the designer caption.
        Me.Text = Me.Text + " [Ambiente: " + Navegacao.cyvatix.Ambiente80 + "] [VD]          " + "[" + Navegacao.NomeEmpresa + "]" + versao

        CARREGAR_DADOS_INICIAIS()
        IR_PARA_INICIO_DE_FACTURACAO()
        contentorSalaEsquerda.Enabled = True

        ' RunWorkerAsync throws if the worker is already busy; Load runs once per form instance,
        ' so it starts only once here.
        trabalhadorDoFundo.RunWorkerAsync()

    End Sub
    Private Sub botaFacturas_Click(sender As Object, e As EventArgs) Handles botaFacturas.Click
        IR_PARA_LISTAR_VENDAS()
    End Sub

    Private Sub MinhasVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinhasVendasToolStripMenuItem.Click
        ' Report menu items call PREVISUALIZAR_LISTA for the logged user with different document
        ' codes: "FT" here, "FTNC" and "PP" further down.
        ModuloRelatorioVendas.PREVISUALIZAR_LISTA(Navegacao.UsernameLogado, "FT")
    End Sub

    Private Sub botaoPaginaInical_Click(sender As Object, e As EventArgs) Handles botaoPaginaInical.Click
        IR_PARA_INICIO_DE_FACTURACAO()
    End Sub

    ''' <summary>
    ''' Opens a new shift for today with the flashback flag off, reruns the initial checks, then
    ''' shows the start screen.
    ''' </summary>
    Private Sub botaoAbrirCaixaIndividual_Click(sender As Object, e As EventArgs) Handles botaoAbrirCaixaIndividual.Click

        Dim hoje1 As Date = Now.Date
        Dim DATA_DO_FLASHBACK As Boolean = False
        '  Abre nova caixa.
        ControladorDeCaixa.ABRIR_NOVO_TURNO_AGORA1(Navegacao.UsernameLogado, hoje1, DATA_DO_FLASHBACK)
        ' Carrega dados iniciais.
        CARREGAR_DADOS_INICIAIS()

        IR_PARA_INICIO_DE_FACTURACAO()

    End Sub

    Private Sub botaoSairDaAplicacao_Click(sender As Object, e As EventArgs) Handles botaoSairDaAplicacao.Click
        ControladorDeCaixa.SAIR_DO_APLICATIVO()
    End Sub

    Private Sub botaoFecharCaixaIndividual_Click(sender As Object, e As EventArgs) Handles botaoFecharCaixaIndividual.Click
        ' Closes today's cash register, then resets the central panel to the start screen.
        ModuloCAIXA.IR_FECHAR_A_CAIXA_DE_HOJE()
        IR_PARA_INICIO_DE_FACTURACAO()
    End Sub

    ''' <summary>
    ''' Reachable only by ADMIN, since Load enables this button for that user alone.
    ''' </summary>
    Private Sub botaoPainelDeControlo_Click(sender As Object, e As EventArgs) Handles botaoPainelDeControlo.Click

        Dim newFormulario As New FrmPainelCONTROLO
        newFormulario.ShowDialog()

    End Sub

    Private Sub VerUsuáriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerUsuáriosToolStripMenuItem.Click
        Dim menu_TESTES As New FrmMenuTESTES
        menu_TESTES.ShowDialog()

    End Sub

    Private Sub FEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FEToolStripMenuItem.Click
    End Sub

    Private Sub subMenuClientes_Click(sender As Object, e As EventArgs) Handles subMenuClientes.Click
        IR_PARA_GERIR_CLIENTES()
    End Sub

    Private Sub subMenuProduto_Click(sender As Object, e As EventArgs) Handles subMenuProduto.Click
        IR_PARA_GERIR_PRODUTOS()
    End Sub

    Private Sub AbrirTiketToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirTiketToolStripMenuItem.Click
        Dim newTicket As New FrmNovoTICKET
        newTicket.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        IR_PARA_LISTAR_proformas()
    End Sub

    Private Sub VoltarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoltarToolStripMenuItem.Click
        Dim newMenuInterior As New FrmMenuFacturacaoMEGA
        ' After the dialog closes this form is closed too.
        Me.Hide()
        newMenuInterior.ShowDialog()
        ' ShowDialog does not dispose its form when it closes, so it is disposed explicitly before
        ' this form closes.
        newMenuInterior.Dispose()
        Me.Close()

    End Sub

    Private Sub VerMeusTicketToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerMeusTicketToolStripMenuItem.Click
        ' Passes the company NIF so the ticket page opens for this company.
        agora.ABRIR_NAVEGADOR_MEUS_TICKET(Navegacao.NifDaEmpresa)
    End Sub

    Private Sub GestãoDeDocumentosDaFEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestãoDeDocumentosDaFEToolStripMenuItem.Click
        IR_PARA_LISTAR_GESTAO_FE()

    End Sub


    Private Sub OAplicativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OAplicativoToolStripMenuItem.Click
        Dim sobreOAplicativo As New FrmSobre
        sobreOAplicativo.ShowDialog()
    End Sub

    Private Sub ReabrirCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReabrirCaixaToolStripMenuItem.Click
        ' Only navigates to the start screen; no cash register call is made from this item.
        IR_PARA_INICIO_DE_FACTURACAO()
    End Sub

    Private Sub subMenuPortalAGT_Click(sender As Object, e As EventArgs) Handles subMenuPortalAGT.Click
        ' Opens the same FE management screen as GestãoDeDocumentosDaFEToolStripMenuItem.
        IR_PARA_LISTAR_GESTAO_FE()
    End Sub

    Private Sub botaoCambiarSenha_Click(sender As Object, e As EventArgs) Handles botaoCambiarSenha.Click
        Dim mudarSenha As New Torvalor.JalviZa.FrmCambioDeSenha
        mudarSenha.rodaoeNomeDeUsuario.Text = Navegacao.UsernameLogado
        mudarSenha.rodapeStringDeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ' The dialog is filled with the logged user, the connection string and the text "False"
        ' for rodapeEhRecuperacao before it is shown.
        mudarSenha.rodapeEhRecuperacao.Text = "False"
        mudarSenha.ShowDialog()
    End Sub

    Private Sub botaoRecibos_Click(sender As Object, e As EventArgs) Handles botaoRecibos.Click
        IR_PARA_MENU_RECIBOS2()
    End Sub

    Private Sub BOTAOfORNECEDORES_Click(sender As Object, e As EventArgs) Handles BOTAOfORNECEDORES.Click
        IR_PARA_GERIR_FORNECEDORES()
    End Sub

    Private Sub TodosDocumentosComerciaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosDocumentosComerciaisToolStripMenuItem.Click
        ModuloRelatorioVendas.PREVISUALIZAR_LISTA(Navegacao.UsernameLogado, "FTNC")
    End Sub

    Private Sub ListagemDePróFormasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListagemDePróFormasToolStripMenuItem.Click
        ModuloRelatorioVendas.PREVISUALIZAR_LISTA(Navegacao.UsernameLogado, "PP")
    End Sub

    Private Sub ActualizarTempoDeActividadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarTempoDeActividadeToolStripMenuItem.Click
        Controlo.ACTUALIZAR_TEMPO_DE_ACTIVIDADE_NA_NUVEM()
    End Sub

    Private Sub ReiniciarAplicaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReiniciarAplicaçãoToolStripMenuItem.Click
        ControladorDeCaixa.REINICIAR_DO_APLICATIVO()
    End Sub

    Private Sub MinhaLicençaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinhaLicençaToolStripMenuItem.Click
        Dim detalhesDaLicenca As New FrmLicencaDETALHES
        detalhesDaLicenca.ShowDialog()
    End Sub

    Private Sub TstarConexãoComAInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TstarConexãoComAInternetToolStripMenuItem.Click
        ' Same presence call as the background worker, but on the UI thread, so the window waits
        ' until it returns.
        Controlo.ASSINAR_PRESENCA_NA_BD_AG_ONLINE("VD")
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread, so anything reached from here must not touch this form's
    ''' controls directly.
    ''' </summary>
    Private Sub trabalhadorDoFundo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles trabalhadorDoFundo.DoWork
        Controlo.ASSINAR_PRESENCA_NA_BD_AG_ONLINE("VD")
    End Sub
End Class
