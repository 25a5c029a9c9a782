' Acts as the main menu window: clicking a button either swaps a child view into panelSalaCentral
' or opens a modal form. Values are handed to each view or form by writing them into its rodape
' labels before it is shown. The Load handler must run first: it sets the server path, loads the
' session variables and caches the connection string in St80, then shows the product list.
' Embedded views replace one another through LIMPAR_PAINEL_CENTRAL, while dialogs block this
' window until they close.
Imports Torvalor.JalviZa
Imports Torvalor.EmpresaGERAL

Public Class AM000_ENTIDADES_ENTIDADES_ENTIDADES
    ''' <summary>
    ''' Holds the connection string cached by Load. Until Load assigns it, any view that reads it
    ''' shows "Vazio" in its footer; only the product and service lists use it, and the other views
    ''' call BUSCAR_STRING_DE_CONEXAO each time.
    ''' </summary>
    Dim St80 As String = "Vazio"
    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Dim Data As Date = Now.Date

        ' Runs the same session loader as Load. The text boxes below are filled only after it
        ' returns, so they show the shared values as the loader left them.
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES, "admin", comboCaminhoWindows.Text)
        '
        textoCodigoDiario.Text = CodigoDiario
        textoCodigoCaixaGeral.Text = CodigocaixaGaeral
        CodigoCaixaIndividual.Text = Navegacao.CodigocaixaIndividual
        legendaUsername.Text = UsernameLogado
        textoEstadoCaixaIndividual.Text = EstadoDaCaixaEN
        textoEstadoPT.Text() = EstadoDaMinhaCaixaPT

    End Sub

    Private Sub LIMPAR_PAINEL_CENTRAL()
        ' Copies the controls into an array before clearing. Disposing a child control removes it
        ' from its parent's Controls, so disposing while looping over the live collection would
        ' change it mid-loop. With an empty panel, Count - 1 is -1, which gives a zero-length
        ' array, and the loop does nothing.
        Dim Anteriores(panelSalaCentral.Controls.Count - 1) As Control
        panelSalaCentral.Controls.CopyTo(Anteriores, 0)
        ' Clear only detaches the controls, so each old view is disposed afterwards to free its
        ' window handle and resources.
        panelSalaCentral.Controls.Clear()
        For Each Anterior As Control In Anteriores
            Anterior.Dispose()
        Next
    End Sub

    Private Sub IR_PARA_LISTAR_PRODUTOS()
        LIMPAR_PAINEL_CENTRAL()
        Dim [Interface] As New FzMenuProdutoVDRG
        [Interface].Dock = DockStyle.Fill
        ' Uses the cached St80, so the footer only holds a real connection string if Load has
        ' already run.
        [Interface].rodapeConexaoPrincipal.Text = St80
        panelSalaCentral.Controls.Add([Interface])
    End Sub
    Private Sub IR_PARA_LISTAR_SERVICOS()
        LIMPAR_PAINEL_CENTRAL()
        Dim [Interface] As New FzMenuProdutoPSRG
        [Interface].Dock = DockStyle.Fill
        [Interface].rodapeConexaoPrincipal.Text = St80
        panelSalaCentral.Controls.Add([Interface])
    End Sub
    ''' <summary>
    ''' Builds the same service view as IR_PARA_LISTAR_SERVICOS but asks for a fresh connection
    ''' string instead of using St80.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_SERIVICOS_EXTERNOS()
        LIMPAR_PAINEL_CENTRAL()
        Dim [Interface] As New FzMenuProdutoPSRG
        [Interface].rodapeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO()
        [Interface].Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add([Interface])
    End Sub
    Private Sub IR_PARA_INVENTARIO_DE_PRODUTOS()
        LIMPAR_PAINEL_CENTRAL()
        ' Unlike the other panel views, this one also receives the user name, full name and logo
        ' path through its footer labels.
        Dim Formulario As New Fz01Inventario
        Formulario.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeusername.Text = UsernameLogado
        Formulario.rodapeNomeCompletoDoutilizador.Text = NomeFuncionarioLogado
        Formulario.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        Formulario.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(Formulario)
    End Sub
    Private Sub IR_PARA_LISTAR_CLIENTES()
        LIMPAR_PAINEL_CENTRAL()
        Dim [Interface] As New FzMenuClientes
        [Interface].rodapeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO()

        ' The cyvatix values and the session data are written into the labels before the view is
        ' added to the panel, so they are already in place when it loads.
        [Interface].rodapeaPInif.Text = cyvatix.Caminho_ConsultaDeNIF
        [Interface].rodapeUsernamePortal.Text = cyvatix.User80
        [Interface].rodapeSenha.Text = cyvatix.Senha80
        [Interface].rodapeUsernameLogado.Text() = UsernameLogado
        [Interface].rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        [Interface].Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add([Interface])
    End Sub

    Private Sub IR_PARA_LISTAR_fornecedores()
        LIMPAR_PAINEL_CENTRAL()
        Dim [Interface] As New FzMenuFornecedores
        [Interface].rodapeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO()

        ' The supplier view gets fewer cyvatix values than the client view: it receives no portal
        ' user name, logged-in user name or logo path.
        [Interface].rodapeaPInif.Text = cyvatix.Caminho_ConsultaDeNIF
        [Interface].rodapeSenha.Text = cyvatix.Senha80
        [Interface].Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add([Interface])
    End Sub

    ''' <summary>
    ''' Opens the client statement form as a modal dialog for the fixed client code "Cli6".
    ''' TipoDoc50 and Modelo50 are passed through as given, for example ("Movimento", "02") from
    ''' Button30.
    ''' </summary>
    Private Sub VER_EXTRATO_DE_CLIENTE(TipoDoc50 As String, Modelo50 As String)
        Dim cod As String = "Cli6"
        Dim Formulario As New FrtContaCorrenteCliente
        Formulario.rodapeCodigoCliente.Text = cod
        Formulario.rodapeModelo.Text = Modelo50
        Formulario.rodapeTipoDocumento.Text = TipoDoc50
        Formulario.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeUsername.Text = UsernameLogado
        Formulario.rodapecaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        Formulario.rodapeNomeCompletoUtilizador.Text = NomeFuncionarioLogado
        Formulario.ShowDialog()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Formulario As New FrmMenuFacturacaoVD
        Formulario.ShowDialog()
    End Sub
    ''' <summary>
    ''' Order matters here. The server path is set before the session is loaded, St80 is filled
    ''' before IR_PARA_LISTAR_PRODUTOS reads it, and the product list becomes the view shown at
    ''' start-up.
    ''' </summary>
    Private Sub AM000_ENTIDADES_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim CaminhoDoServidor As String = "System32"
        textoCaminhoServidorPadrao.Text = CaminhoDoServidor
        DEFINIR_CAMINHO_DO_SERVIDOR(CaminhoDoServidor)
        ' Passes the current text of comboCaminhoWindows, so whatever the designer left in that
        ' combo at load time is what the loader receives.
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES, "admin", comboCaminhoWindows.Text)

        '
        Dim Usuario As String
        Usuario = textoUsername.Text
        '
        St80 = BUSCAR_STRING_DE_CONEXAO()
        '
        IR_PARA_LISTAR_PRODUTOS()
        '
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        IR_PARA_LISTAR_PRODUTOS()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        IR_PARA_LISTAR_SERIVICOS_EXTERNOS()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        IR_PARA_LISTAR_SERVICOS()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        IR_PARA_LISTAR_CLIENTES()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim StringDeConexao As String = BUSCAR_STRING_DE_CONEXAO()

        ' The success message appears whenever this call returns without throwing. No result from
        ' the call is checked.
        ProdutoTransferencia27.LISTAR_TODOS_SERVICOS_E_GERAR_JSON(StringDeConexao)
        MessageBox.Show("Sucesso")

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim Formulario As New FrmProdutoIMPORTAR27
        Formulario.rodapeStringDeConexaoRemotaAccess.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim Formulario As New FrmExportaProduto28
        Formulario.ShowDialog()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Both footer fields get the same main connection string.
        Dim Formulario As New Torvalor.JalviZa.FrmPaises19
        Formulario.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeStringDeConexaoBDPais.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim Formulario As New Torvalor.JalviZa.FrmProvincias19

        Formulario.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim Formulario As New ValteRix.FrmMoedas
        Formulario.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim Formulario As New Torvalor.UniversalForms.FrmUtilizadores
        Formulario.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim Formulario As New FrmNovoTICKET
        Formulario.ShowDialog()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim Formulario As New FrmSobre
        Formulario.ShowDialog()

    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim Formulario As New FrmMenuFacturacaoMEGA
        Formulario.ShowDialog()
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Dim Formulario As New FrmPainelCONTROLO
        Formulario.ShowDialog()
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ' Both province-related buttons build the same municipality form. They differ only in the
        ' province code written to rodapeCodigoProvinciaEmGestao: "UIG" here and "Todas" in
        ' Button23.
        Dim Provi2019 As New Torvalor.JalviZa.Provincia27(BUSCAR_STRING_DE_CONEXAO)
        Dim Formulario As New Torvalor.JalviZa.FrmMunicipios

        Formulario.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeCodigoProvinciaEmGestao.Text = "UIG"
        Formulario.ShowDialog()
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim Provi2019 As New Torvalor.JalviZa.Provincia27(BUSCAR_STRING_DE_CONEXAO)
        Dim Formulario As New Torvalor.JalviZa.FrmMunicipios
        Formulario.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeCodigoProvinciaEmGestao.Text = "Todas"
        Formulario.ShowDialog()
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim Formulario As New Torvalor.JalviZa.FrmCambioDeSenha

        Formulario.rodaoeNomeDeUsuario.Text = UsernameLogado
        Formulario.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        ' The flag is passed as the text "False". The form receives it as a string, not a Boolean.
        Formulario.rodapeEhRecuperacao.Text = "False"
        Formulario.ShowDialog()
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        IR_PARA_INVENTARIO_DE_PRODUTOS()
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        IR_PARA_LISTAR_fornecedores()
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Dim Formulario As New FrmCategoriaFORNECEDOR
        Formulario.ShowDialog()
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        Dim Formulario As New FrmCategoriaCLIENTE
        Formulario.ShowDialog()

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        ' Buttons 29 to 35 differ only in the document type and model they pass: Movimento with
        ' models 01, 02 and 03, then Ficha 01, Relacionamento 01 and Extrato 01.
        VER_EXTRATO_DE_CLIENTE("Movimento", "01")
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        VER_EXTRATO_DE_CLIENTE("Movimento", "02")

    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        VER_EXTRATO_DE_CLIENTE("Movimento", "03")

    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        VER_EXTRATO_DE_CLIENTE("Ficha", "01")
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        VER_EXTRATO_DE_CLIENTE("Relacionamento", "01")

    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        VER_EXTRATO_DE_CLIENTE("Extrato", "01")
    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        Dim Formulario As New FrtBaixaEstoque
        Formulario.rodapeUsername.Text = UsernameLogado
        Formulario.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        ' Buttons 36 and 37 open the same stock form for product code "0186". The only difference
        ' is the model, "01" here and "02" there.
        Formulario.rodapeModelo.Text = "01"
        Formulario.rodapeCodigoProduto.Text = "0186"
        Formulario.ShowDialog()

    End Sub

    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Dim Formulario As New FrtBaixaEstoque
        Formulario.rodapeUsername.Text = UsernameLogado
        Formulario.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        Formulario.rodapeModelo.Text = "02"
        Formulario.rodapeCodigoProduto.Text = "0186"
        Formulario.ShowDialog()
    End Sub

    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        Dim Formulario As New FrmInstalacaoMulti
        ' This is the only form that receives the multi-company connection string instead of the
        ' main one.
        Formulario.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO_multi_empresas()
        Formulario.ShowDialog()

    End Sub

    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click

        ' The value from Caminhos.gravaractivacaodelicenca is passed as the second argument to
        ' MunicipioUniversal.GRAvar. Whatever message the call returns is shown to the user.
        Dim Alterar As String = Caminhos.gravaractivacaodelicenca

        Dim Resposta As New MunicipioUniversalResposta
        Resposta = MunicipioUniversal.GRAvar(BUSCAR_STRING_DE_CONEXAO(), Alterar, "BGO", "Bengo")
        MessageBox.Show(Resposta.Mensagem)

    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Controlo.VERIFICAR_PRODUTO_EXPIRADO()
    End Sub

    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        Dim Formulario As New FrmProdutoVDRG

        ' The product code is set to the text "Novo" rather than an existing code.
        Formulario.rodapeCodigoProduto.Text = "Novo"
        Formulario.rodapeStringDeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub

    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        ' Opens the same currency form with the same connection string as Button17.
        Dim Formulario As New ValteRix.FrmMoedas
        Formulario.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Formulario.ShowDialog()
    End Sub
End Class
