' Drives the electronic invoicing screen: each button or menu item reads configuration from
' Navegacao.cyvatix, cryptographic keys from the form's text boxes or MinhasChaves, and the
' current date, then passes them to a FacturacaoElectronica builder or service call. Results are
' written into TextoFicheiro or shown in message boxes. The Load handler has to run first, because
' it loads the login variables and the connection string, builds the AGT information panel and
' fills the key text boxes. The payload and signing handlers later read those keys back from the
' boxes, so any key text edited by hand is what gets used.
Imports System.Runtime.CompilerServices
Imports System.Security.Policy
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports Torvalor
Imports Torvalor.EmpresaGERAL

''' <summary>
''' The form's text boxes act as shared state between handlers: the key boxes are inputs to every
''' payload builder, and TextoFicheiro holds whichever result was produced last.
''' </summary>
Public Class AM0000000000_FACTURACAO_ELECTRONICA


    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '----- FACTURACAO ELECTRONICA 27 -------------------------------------------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    '--- OBTER PAYLOAD  DE SOLICITAR SERIE-------
    Private Sub IR_PARA_CRIAR_PAYLOAD_DE_SOLICITAR_SERIE()

        ' A fixed certification number is sent in every series request from this method; Button11
        ' uses a different literal, so the two paths never share a certificate number.
        Dim NumeroCertFE As String = "5000413178"
        ' Both keys come from the text boxes filled at Load by
        ' BUSCAR_TODAS_CHAVES_DE_CRIPROGRAFIA, not straight from MinhasChaves, so edits typed into
        ' those boxes reach the request.
        Dim ChavePrivadaProgramadorPEM1 As String = textoChavePrivadaProgramador.Text
        Dim ChavePRIVADACliente As String = textoChavePrivadaCliente.Text

        'Código com valor inteiro definido até 9999 (Número de Certificação da FE que corresponde ao certificado do produtor
        'utilizado para gerar a assinatura presente no ficheiro SAF-T. A lista dos códigos de certificação da FE 
        'estão disponíveis no Portal das Finanças)

        Dim Data_de_hoje_extensa = Date.Now
        Dim Data_de_hoje_extensa_min As String
        Dim HoraAtual As Integer = Date.Now.Hour
        Dim MinutosAtuais As Integer = Date.Now.Minute
        Dim SegundosAtuais As Integer = Date.Now.Second

        ' The timestamp is assembled from the midnight date plus separate hour, minute and second
        ' values, giving second precision with no time zone; at 14:05:09 the converter receives
        ' 14, 5 and 9.
        Data_de_hoje_extensa_min = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Data_de_hoje_extensa.Date, HoraAtual, MinutosAtuais, SegundosAtuais)
        Dim Data_Inicio_Data_Requisicao_min As Date = Date.Now.Date.AddDays(-20)
        Dim Data_Fim_Data_Requisicao_min As Date = Date.Now.Date.AddDays(+1)

        Dim TipoDeVenda11 As String = "FT"
        ' The series year follows the clock and is converted to four-digit text, unlike the
        ' listing methods, which fix it at "2026".
        Dim AnoSerie27 As String = Date.Now.Year
        Dim NumeracaoControlada36 As String = "N"
        Dim CapicuaNome_MatrizFilial As String = "SEDE" 'Sede = SEDE, Filial
        ' ----------------------------------------------------------
        Dim CaminhoDoServico27 As String = Navegacao.cyvatix.Caminho_SolicitarSerie
        ' The AGT credentials come from the cyvatix configuration loaded by
        ' CARREGAR_VARIAVEIS_COM_LOGIN2, so they are empty or stale if Load has not run.
        Dim UtilizadorAGT33 As String = Navegacao.cyvatix.User80
        Dim SenhaAGT80 As String = Navegacao.cyvatix.Senha80
        ' ----------------------------------------------------------
        ' ----------------------------------------------------------
        Dim TextoJson As String = FacturacaoElectronica.SolicitarSerie.SOLICITAR_SERIE_DESTE_TIPO_DE_DOCUMENTO1(
          Navegacao.EstamosEmTeste, NumeroCertFE, AnoSerie27, TipoDeVenda11, CapicuaNome_MatrizFilial, NumeracaoControlada36, CaminhoDoServico27, UtilizadorAGT33, SenhaAGT80, ChavePrivadaProgramadorPEM1, ChavePRIVADACliente, Navegacao.EstamosEmModoDiagnostico)

        ' Overwrites whatever the output box held before, whether that was a signature, an invoice
        ' file or an earlier payload.
        TextoFicheiro.Text = TextoJson


    End Sub
    '--- OBTER PAYLOAD  DE  LISTAR SERIE-------
    Private Sub IR_PARA_CRIAR_PAYLOAD_DE_LISTAR_SERIE()
        ' ----------------------------------------------------------
        Dim CaminhoDoServico27 As String = Navegacao.cyvatix.Caminho_SolicitarSerie
        Dim UtilizadorAGT33 As String = Navegacao.cyvatix.User80
        Dim SenhaAGT80 As String = Navegacao.cyvatix.Senha80
        Dim NifEmpresa As String = Navegacao.NifDaEmpresa

        Dim ChavePrivadaProgramadorPEM1 As String = textoChavePrivadaProgramador.Text
        Dim ChavePRIVADACliente As String = textoChavePrivadaCliente.Text

        Dim Data_de_hoje_extensa = Date.Now
        Dim Data_de_hoje_extensa_min As String
        Dim HoraAtual As Integer = Date.Now.Hour
        Dim MinutosAtuais As Integer = Date.Now.Minute
        Dim SegundosAtuais As Integer = Date.Now.Second

        Data_de_hoje_extensa_min = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Data_de_hoje_extensa.Date, HoraAtual, MinutosAtuais, SegundosAtuais)
        Dim Data_Inicio_Data_Requisicao_min As Date = Date.Now.Date.AddDays(-20)
        Dim Data_Fim_Data_Requisicao_min As Date = Date.Now.Date.AddDays(+1)
        ' ----------------------------------------------------------
        Dim Abreviatura8 As String = "FT"
        ' The Integer literal 2026 is implicitly converted to the string "2026", so the listing
        ' always asks for that year no matter what the clock says.
        Dim AnoSerie4 As String = 2026
        Dim Serie4 As String = "2026"
        Dim NumeracaoControlada36 As String = "N"
        Dim CapicuaNome_MatrizFilial As String = "SEDE"
        Dim Anulado44 As String = "N"

        ' No service path or credentials reach this builder, so this method only composes the
        ' JSON; LISTAR_SERIES_MESMO passes the same arguments plus the listing path and
        ' credentials.
        Dim TextoJson As String = FacturacaoElectronica.SerieListagem27.CRIAR_JSON_DE_LISTAR_SERIES271(NifEmpresa, Data_de_hoje_extensa_min, AnoSerie4, Abreviatura8, CapicuaNome_MatrizFilial, ChavePrivadaProgramadorPEM1, ChavePRIVADACliente, NumeracaoControlada36, Navegacao.EstamosEmTeste, Navegacao.EstamosEmModoDiagnostico)

        TextoFicheiro.Text = TextoJson

    End Sub
    '--- PAYLOAD  DE  LISTAR SERIE-------
    Private Sub LISTAR_SERIES_MESMO()

        ' ----------------------------------------------------------
        Dim CaminhoDoServico27 As String = Navegacao.cyvatix.Caminho_ListarSeries
        Dim UtilizadorAGT33 As String = Navegacao.cyvatix.User80
        Dim SenhaAGT80 As String = Navegacao.cyvatix.Senha80
        Dim NifEmpresa As String = Navegacao.NifDaEmpresa

        Dim ChavePrivadaProgramadorPEM1 As String = textoChavePrivadaProgramador.Text
        Dim ChavePRIVADACliente As String = textoChavePrivadaCliente.Text

        Dim Data_de_hoje_extensa = Date.Now
        Dim Data_de_hoje_extensa_min As String
        Dim HoraAtual As Integer = Date.Now.Hour
        Dim MinutosAtuais As Integer = Date.Now.Minute
        Dim SegundosAtuais As Integer = Date.Now.Second

        Data_de_hoje_extensa_min = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Data_de_hoje_extensa.Date, HoraAtual, MinutosAtuais, SegundosAtuais)
        Dim Data_Inicio_Data_Requisicao_min As Date = Date.Now.Date.AddDays(-20)
        Dim Data_Fim_Data_Requisicao_min As Date = Date.Now.Date.AddDays(+1)
        ' ----------------------------------------------------------
        Dim Abreviatura8 As String = "FT"
        Dim AnoSerie4 As String = 2026
        Dim Serie4 As String = "2026"
        Dim NumeracaoControlada36 As String = "N"
        Dim CapicuaNome_MatrizFilial As String = "SEDE"
        Dim Anulado44 As String = "N"

        ' Takes the same field values as the payload-only builder, plus Caminho_ListarSeries and
        ' the AGT user and password, so the text shown is whatever the listing call returns.
        Dim TextoJson As String = FacturacaoElectronica.SerieListagem27.LISTAR_SERIES_DESTE_TIPO_DE_DOCUMENTO1(NifEmpresa, Data_de_hoje_extensa_min, AnoSerie4, Abreviatura8, CapicuaNome_MatrizFilial, ChavePrivadaProgramadorPEM1, ChavePRIVADACliente, NumeracaoControlada36, CaminhoDoServico27, UtilizadorAGT33, SenhaAGT80, Navegacao.EstamosEmTeste, Navegacao.EstamosEmModoDiagnostico)

        TextoFicheiro.Text = TextoJson

    End Sub

    '----PARA ABRIR FACTURACAO ELECTRONICA --------
    Private Sub IR_PARA_INFORMACAO_AGT()
        ' The same module code is used both for the licence lookup and as the text shown in the
        ' badge footer.
        Dim ModuloAGT As String = "VD"
        ' The SAF-T XML private key is handed to the licence lookup together with the connection
        ' string and module code.
        Dim ChavePrivadaPEMcurto As String = Navegacao.BUSCAR_CHAVE_PRIVADA_XML_SAFT()
        Dim AgtServer As New LicencaControladorACC()
        ' The freshly constructed instance is discarded and replaced by the lookup result, whose
        ' Tempo_Restante fills the days-remaining footer below.
        AgtServer = LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), ModuloAGT, ChavePrivadaPEMcurto)
        ' The panel is cleared first so that repeated calls replace the badge rather than stacking
        ' several docked forms.
        panelINFOFE.Controls.Clear()
        Dim form2 As New FrmDistintivoDeFE
        form2.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        form2.rodapeLoAGT.Text = Navegacao.CaminhoCompletoLogoAGT80
        form2.rodapeAmbiente.Text = Navegacao.cyvatix.Ambiente80
        form2.rodapeTipoFacturacao.Text = Navegacao.cyvatix.TipoFacturacao80
        form2.rodapeNomeEmpresa.Text = Navegacao.NomeEmpresa
        form2.rodapeCodigoModuloJalnevan.Text = ModuloAGT
        form2.rodapediasRestantes.Text = AgtServer.Tempo_Restante
        ' Fill docking makes the embedded form take the whole panel.
        form2.Dock = DockStyle.Fill
        panelINFOFE.Controls.Add(form2)

    End Sub

    '----PARA ABRIR OS DADOS DA SESSAO ----------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Dim datadehoje = Date.Now.Date
        ' Only the company tax number is shown; the date is read but not displayed.
        legendaNidDaEmpresa.Text = Navegacao.NifDaEmpresa
    End Sub

    '---GERAL CARREGAR BASE DE DADOS LOAD  -------------------------------------------------------------------------------------------------------------------------------------------
    '--- INICIA SE O PROGRAMA -----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub AM000_FACTURACAO_ELECTRONICA_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' The box is cleared here and refilled at the end of Load by
        ' BUSCAR_TODAS_CHAVES_DE_CRIPROGRAFIA, so its final value comes from MinhasChaves, not
        ' from the designer.
        textoChavePrivadaCliente.Text = ""
        ' ----------------------------------------------------------
        Dim caminhoSystem32_ou_System33 = "System32"
        Dim CaminhoDoServidor678 = caminhoSystem32_ou_System33
        ' The server path is set before login variables are loaded, then set again to the same
        ' "System32" value after the connection string is read.
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR(CaminhoDoServidor678)
        '    ' ----------------------------------------------------------
        Dim EstadoDaRequisicao77 = Navegacao.NOS_ESTAMOS_EM_TESTES()
        ' Loads the cyvatix configuration and connection data for user "admin" and the selected
        ' Windows path; IR_PARA_INFORMACAO_AGT below depends on these values being present.
        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(EstadoDaRequisicao77, "admin", comboCaminhoWindows.Text)
        Dim StringDeConec As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR("System32")
        ' ---------------------------------------------------------- marcando o ambiente -----------------
        IR_PARA_INFORMACAO_AGT()
        Dim AmbienteFE As String = comboAmbiente.Text
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        ' This is the last step, so the key boxes are filled only after the environment and AGT
        ' panel are ready; payload handlers read these boxes.
        BUSCAR_TODAS_CHAVES_DE_CRIPROGRAFIA()
        '------------------------------------------------------

    End Sub
    ''' <summary>
    ''' Opens the sales menu modally; this screen waits until it closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim FORM2 = New FrmMenuFacturacaoVD
        FORM2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the invoice file for one sale ID and, when EnviarTambem50 is True, sends that same
    ''' text to the invoice registration service. Button5 only builds, while Button12 builds and
    ''' sends.
    ''' </summary>
    Private Sub CRIAR_FICHEIRO_COMPLETO(ByVal IdVendaAGT50 As String, ByVal EnviarTambem50 As Boolean)


        ' ----------------------------------------------------------
        Dim CaminhoServicoRegistarFactura As String = Navegacao.cyvatix.Caminho_RegistarFactura
        ' These keys are read directly from MinhasChaves, so unlike the payload methods, edits
        ' made in the key text boxes have no effect here.
        Dim ChavePrivadaProgramadorPEM As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE
        Dim ChavePublicaProgramadorPEM As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE
        Dim ChavePrivadaCliente As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
        Dim ChavePublicaCliente As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE
        ' ----------------------------------------------------------
        Dim NumeroCertFE = textoChavePrivadaProgramador.Text
        Dim NifEmpresa = Navegacao.NifDaEmpresa
        Dim StringDeConec = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Dim EstamosEmModoDiagnostico As Boolean = False
        '-----------------------------------------------------------------------------------------------------------
        Dim ListaDeIdVenda As New List(Of String)
        ' The file builder takes a list of sale IDs, so the single ID is wrapped in a one-element
        ' list.
        ListaDeIdVenda.Add(IdVendaAGT50)
        Dim TextoFE = FacturacaoElectronica.FicheiroFE.CRIAR_JSON_FICHEIRO1(Navegacao.EstamosEmTeste, StringDeConec, NifEmpresa, ListaDeIdVenda, NumeroCertFE, ChavePrivadaCliente, EstamosEmModoDiagnostico, Navegacao.EstamosEmModoDiagnostico)

        ' The dialog blocks until dismissed, so the text box is updated and any send happens only
        ' afterwards.
        MessageBox.Show(TextoFE)
        TextoFicheiro.Text = TextoFE


        ' ----------------------------------------------------------
        'envio de facturas
        If EnviarTambem50 Then
            ' The exact text just generated is posted to Caminho_RegistarFactura with the cyvatix
            ' credentials, and the raw response is shown to the user.
            Dim RespostaJson11 As String = FacturacaoElectronica.SolicitarSerie.ENVIAR_FACTURAS_NA_AGT(TextoFE, CaminhoServicoRegistarFactura, Navegacao.cyvatix.User80, Navegacao.cyvatix.Senha80)
            MessageBox.Show(RespostaJson11)
        End If

    End Sub

    Private Sub botaoCopiarFicheiroFE_Click(sender As Object, e As EventArgs) Handles botaoCopiarFicheiroFE.Click
        ' An empty box is skipped because Clipboard.SetText throws on an empty string; otherwise
        ' the full output text is copied.
        If TextoFicheiro.Text = "" Then

        Else
            Clipboard.SetText(TextoFicheiro.Text)


        End If
    End Sub
    '----- BOTAO FACTURA normal -------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The sale ID is taken as typed, and False means the file is built and displayed but not
        ' sent.
        Dim IdVendaAGT50 = textoCodgoVendaAGT.Text
        CRIAR_FICHEIRO_COMPLETO(IdVendaAGT50, False)

    End Sub
    ''' <summary>
    ''' Copies the four PEM keys from MinhasChaves into their text boxes; of these, only the two
    ''' private-key boxes are read later by the payload handlers.
    ''' </summary>
    Private Sub BUSCAR_TODAS_CHAVES_DE_CRIPROGRAFIA()

        Dim ChavePrivadaProgramadorPEM As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE
        Dim ChavePublicaProgramadorPEM As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE
        Dim ChavePrivadaCliente As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
        Dim ChavePublicaCliente As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE
        textoChavePrivadaProgramador.Text = ChavePrivadaProgramadorPEM
        textoChavePublicaProgramador.Text = ChavePublicaProgramadorPEM
        textoChavePrivadaCliente.Text = ChavePrivadaCliente
        textoChavePublicaCliente.Text = ChavePublicaCliente
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub

    Private Sub comboAmbiente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboAmbiente.SelectedIndexChanged

        ' Any exception from reloading is discarded, so changing the environment never shows an
        ' error dialog.
        Try
            ' ----------------------------------------------------------

            Dim EstadoDaRequisicao77 = Navegacao.NOS_ESTAMOS_EM_TESTES()
            ' Reloads the login variables with the current test state and Windows path; the
            ' selected environment text itself is not passed.
            Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(EstadoDaRequisicao77, "admin", comboCaminhoWindows.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        ' Builds a document-state query: version, application name and certificate number come
        ' from cyvatix, and the request number comes from the text box.
        Dim VersaoDaApiDaFE30 As String = Navegacao.cyvatix.VersaoDaApiDaFE
        Dim RequisicaoFactura30 As String = textoRequisicaoFactura.Text
        Dim NumeroCertFE As String = "5000413178"
        Dim NomeAppConcentradorFE35 As String = Navegacao.cyvatix.Nome_do_AplicativoFE
        Dim VersaoAppConcentradorFE20 As String = Navegacao.cyvatix.VersaoDoAplicativoTEXTOFE
        Dim NumeroCertificadoFE13 As String = Navegacao.cyvatix.NumCertificadoFE
        ' ----------------------------------------------------------
        Dim ChavePrivadaProgramadorPEM = textoChavePrivadaProgramador.Text
        Dim ChavePRIVADACliente As String = textoChavePrivadaCliente.Text
        ' ----------------------------------------------------------
        Dim TextoAssinaturaDocumento As String = FacturacaoElectronica.AssinaturaDigitalFE.ASSINAR_SOFTWARE(Navegacao.EstamosEmTeste, ChavePrivadaProgramadorPEM, Navegacao.EstamosEmModoDiagnostico)
        textoAssinatura1.Text = TextoAssinaturaDocumento
        textoAssinatura2.Text = TextoAssinaturaDocumento
        TextoFicheiro.Text = TextoAssinaturaDocumento
        ' A new random UUID v4 is drawn on every click, so two clicks with the same request number
        ' yield different JSON.
        Dim UUID_V4_Aleatorio As String = CriptografiaGeral.GERAR_UUID_V4
        Dim DATA11 As String = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Date.Now.Date, Date.Now.Hour, Date.Now.Minute, Date.Now.Second)
        ' ----------------------------------------------------------
        Dim TextoJson As String = FacturacaoElectronica.ConsultarFactura27.CRIAR_JSON_OBTER_ESTADO_SEM_W_SIGNATURE11(VersaoDaApiDaFE30, UUID_V4_Aleatorio, NumeroCertFE, DATA11, NomeAppConcentradorFE35, VersaoAppConcentradorFE20, NumeroCertificadoFE13, TextoAssinaturaDocumento, RequisicaoFactura30)
        ' The query JSON replaces the signature shown a few lines earlier in the output box.
        TextoFicheiro.Text = TextoJson

    End Sub

    Private Sub IR_PARA_FORMULARIO_DE_SOLICITAR_SERIE()
        Dim form2 = New SerieSolicitaPROCESSA
        ' Presets the series form for document type "FR" with its matching title before showing it
        ' modally.
        form2.rodapeCodigoTipoDocumento.Text = "FR"
        form2.Label2.Text = "FACTURA RECIBO"
        form2.ShowDialog()
    End Sub
    Private Sub IR_PARA_CONSULTAR_NIF()

        Dim User80 As String = Navegacao.cyvatix.User80
        Dim Senha80 As String = Navegacao.cyvatix.Senha80
        Dim CampoTipo As String = "NIF"
        ' The NIF queried is the configured number from cyvatix, not anything typed on this
        ' screen.
        Dim CampoValor As String = Navegacao.cyvatix.Numero80
        Dim CaminhoDoServicoNIF As String = Navegacao.cyvatix.Caminho_ConsultaDeNIF

        ' The raw service response is shown first, then parsed into fields for a second, formatted
        ' message.
        Dim Resposta = FacturacaoElectronica.ConsultaDeNif.ConsultarNIF(CaminhoDoServicoNIF, CampoTipo, CampoValor, User80, Senha80)
        MessageBox.Show(Resposta)

        Dim dadoNIF = New FacturacaoElectronica.ConsultaDeNif
        ' The new instance is replaced by the parsed result, so only the converted fields are used
        ' below.
        dadoNIF = FacturacaoElectronica.ConsultaDeNif.CONVERTER_JSON_PARA_CONSULTA_NIF(Resposta)

        ' Chr(13) & Chr(10) is a CR LF line break, so the message reads "NIF: …", "NOME: …",
        ' "ESTADO: …", a blank line, then "OBS: …".
        Dim NidNomeNIF393 As String = "NIF: " & dadoNIF.numeroNIF & Chr(13) & Chr(10) & "NOME: " & dadoNIF.nome & Chr(13) & Chr(10)
        '-----------https://actm.gov.ao/pt/consulta-de-nif-usuario/-------------
        Dim EstadoConta0018 As String = "ESTADO: " & dadoNIF.estadoContribuinte & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "OBS: " & dadoNIF.mensagem '----Contribuinte Activo ou Contribuinte inválido----
        Dim InformacaoFinal = NidNomeNIF393 & EstadoConta0018

        MessageBox.Show(InformacaoFinal)

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' ----------------------------------------------------------
        Dim NumCertFE As String = "5000554626"
        Dim ChavePrivadaProgramadorPEM1 As String = textoChavePrivadaProgramador.Text
        Dim ChavePRIVADACliente As String = textoChavePrivadaCliente.Text


        Dim Data_de_hoje_extensa = Date.Now
        Dim Data_de_hoje_extensa_min As String
        Dim HoraAtual As Integer = Date.Now.Hour
        Dim MinutosAtuais As Integer = Date.Now.Minute
        Dim SegundosAtuais As Integer = Date.Now.Second

        Data_de_hoje_extensa_min = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Data_de_hoje_extensa.Date, HoraAtual, MinutosAtuais, SegundosAtuais)
        Dim Data_Inicio_Data_Requisicao_min As Date = Date.Now.Date.AddDays(-20)
        Dim Data_Fim_Data_Requisicao_min As Date = Date.Now.Date.AddDays(+1)
        ' ----------------------------------------------------------
        Dim Abreviatura8 As String = "FT"
        Dim AnoSerie4 As String = 2026
        Dim NumeracaoControlada36 As String = "N"
        Dim CapicuaNome_MatrizFilial As String = "SEDE"
        ' ----------------------------------------------------------
        Dim CaminhoDoServico27 As String = Navegacao.cyvatix.Caminho_SolicitarSerie
        Dim UtilizadorAGT33 As String = Navegacao.cyvatix.User80
        Dim SenhaAGT80 As String = Navegacao.cyvatix.Senha80
        ' ----------------------------------------------------------
        ' ----------------------------------------------------------
        Dim TextoJson As String = FacturacaoElectronica.SolicitarSerie.CRIAR_JSON_DE_SOLICITACAO271(Navegacao.EstamosEmTeste, NumCertFE, Data_de_hoje_extensa_min, ChavePrivadaProgramadorPEM1, ChavePRIVADACliente, AnoSerie4, Abreviatura8, CapicuaNome_MatrizFilial, NumeracaoControlada36, Navegacao.EstamosEmModoDiagnostico)
        TextoFicheiro.Text = TextoJson


    End Sub

    Private Sub ConsultarNIFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultarNIFToolStripMenuItem.Click

        IR_PARA_CONSULTAR_NIF()
    End Sub

    '----------------------- payload cria
    Private Sub SolicitarSérieToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SolicitarSérieToolStripMenuItem1.Click

        ' This menu item produces a series request through
        ' SOLICITAR_SERIE_DESTE_TIPO_DE_DOCUMENTO1, with the path and credentials passed in.
        IR_PARA_CRIAR_PAYLOAD_DE_SOLICITAR_SERIE()


    End Sub
    Private Sub SolicitarSérieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarSérieToolStripMenuItem.Click
        ' This opens the "FR" series form instead of building a payload on this screen.
        IR_PARA_FORMULARIO_DE_SOLICITAR_SERIE()
    End Sub

    Private Sub ConfigurarParâmetrosDaFEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurarParâmetrosDaFEToolStripMenuItem.Click
        Dim form2 = New FrmParametrosDaFe
        form2.ShowDialog()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim form2 = New FrmTelaVenda
        ' Opens the sales screen preset with client code "Cli8" and document type "FT".
        form2.rodapeCodigoCliente.Text = "Cli8"
        form2.rodapeCodigoTipoDocumento.Text = "FT"
        form2.ShowDialog()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        Dim form2 = New FrmSerieDocsAGT
        form2.ShowDialog()

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim palavra1 = textoAssinatura1.Text
        Dim palavra2 = textoAssinatura2.Text
        ' Compares after trimming, case-sensitively and byte-for-byte: " abc" and "abc " give
        ' True, while "abc" and "ABC" give False; the Boolean is shown as text.
        Dim RESPOSTA = String.Equals(palavra1.Trim, palavra2.Trim, StringComparison.Ordinal)
        MessageBox.Show(RESPOSTA)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Reads the client private key again from MinhasChaves and compares it, trimmed and
        ' ordinal, with the client key box; it is True unless the box was edited since Load.
        Dim ChavePrivadaProgramadorPEM As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
        Dim palavra1 = textoChavePrivadaCliente.Text
        Dim RESPOSTA = String.Equals(palavra1.Trim, ChavePrivadaProgramadorPEM.Trim, StringComparison.Ordinal)
        MessageBox.Show(RESPOSTA)
    End Sub

    '---------- esta opção cria payload de listar! ------------
    Private Sub SériesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SériesToolStripMenuItem.Click

        ' Builds the listing JSON only, with no service call.
        IR_PARA_CRIAR_PAYLOAD_DE_LISTAR_SERIE()

    End Sub
    '---------- esta opção lista! ------------
    Private Sub LToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LToolStripMenuItem.Click

        ' Calls the listing with the path and credentials.
        LISTAR_SERIES_MESMO()

    End Sub

    Private Sub ListarSériesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListarSériesToolStripMenuItem.Click
        Dim form2 As New FrmSerieDocsAgtOnline
        form2.ShowDialog()

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim form2 = New FrmObterEstadoDaFT
        ' The same request number fills both the sale code and the request code footers of the
        ' state form.
        form2.rodapeCodigovenda.Text = textoRequisicaoFactura.Text
        form2.rodapeCodigoRequisicao.Text = textoRequisicaoFactura.Text
        form2.ShowDialog()
    End Sub

    Private Sub SolicitarEstadoDeDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarEstadoDeDocumentosToolStripMenuItem.Click
        Dim form2 = New FrmObterEstadoDaFT
        ' Same setup as Button7, so the menu item and the button open identical state forms.
        form2.rodapeCodigovenda.Text = textoRequisicaoFactura.Text
        form2.rodapeCodigoRequisicao.Text = textoRequisicaoFactura.Text
        form2.ShowDialog()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click


        Dim IdVendaAGT50 = textoCodgoVendaAGT.Text
        ' True makes CRIAR_FICHEIRO_COMPLETO also send the generated file to the registration
        ' service.
        CRIAR_FICHEIRO_COMPLETO(IdVendaAGT50, True)

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim form2 = New FrmPainelCONTROLO
        form2.ShowDialog()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim VendasEmEspera As New List(Of VendaSoftwareEnvio)

        ' The sending form opens only when the count of unsent invoices is above zero; zero shows
        ' nothing at all.
        Dim Quantianos = VendaSoftwareEnvio.QUANTAS_FACTURAS_NAO_FORAM_ENVIADAS()

        If Quantianos > 0 Then
            Dim form2 = New FrmEnviaDocumentoNaFE
            form2.ShowDialog()
        End If
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Opens the registration-response form modally, passing nothing from this screen.
        Dim form2 = New FrmRespostaREGISTO
        form2.ShowDialog()
    End Sub
End Class
