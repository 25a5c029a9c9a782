''' <summary>
''' Obtains a document series for the type code in rodapeCodigoTipoDocumento and registers it. On
''' load, a series is created locally for the types the service does not issue. For other types the
''' user presses Buscar, which sends the company NIF, the current year, the type code, a location
''' letter from ComboBox1, the login values and two PEM keys to SolicitarSerie, then shows the
''' converted reply in the labels. Gravar becomes enabled after a successful reply or a local
''' series, and it saves whatever series is shown.
''' </summary>
Public Class SerieSolicitaPROCESSA
    Private Sub BUSCAR_E_ESCREVER_SERIE()
        'BAsta escrver isto... 
        Dim VartuorDaChavePrivadaPemDoProgramador As String = CStr(MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE())
        Dim VartuorDaChavePrivadaPemDoCliente As String = CStr(MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE())
        Dim VartuorDoCamnhoBase = "SEDE"
        ' Only the first character of the ComboBox1 text becomes the local path, so an entry "A -
        ' ..." gives "A", and an empty selection gives an empty string.
        Dim VartuorDoCamnhoLocal = Microsoft.VisualBasic.Left(ComboBox1.Text, 1)
        Dim VartuorDoLogin = Navegacao.cyvatix.User80
        Dim VartuorDoSenha = Navegacao.cyvatix.Senha80
        Dim VartuorDoNif = NifDaEmpresa
        Dim VartuorDoCodifo = rodapeCodigoTipoDocumento.Text
        Dim VartuorDoNumeroFatura = Navegacao.cyvatix.Numero80
        Dim VartuorDoCaminhoDaChave = Navegacao.cyvatix.Caminho_SolicitarSerie
        ' The year comes from the machine clock, so the request is always for the current calendar
        ' year; the test and diagnostic flags are passed through unchanged.
        Dim solicitarSerie = FacturacaoElectronica.SolicitarSerie.SOLICITAR_SERIE_DESTE_TIPO_DE_DOCUMENTO1(EstamosEmTeste, VartuorDoNif, Date.Now.Year, VartuorDoCodifo, VartuorDoCamnhoBase, VartuorDoCamnhoLocal, VartuorDoCaminhoDaChave, VartuorDoLogin, VartuorDoSenha, VartuorDaChavePrivadaPemDoProgramador, VartuorDaChavePrivadaPemDoCliente, EstamosEmModoDiagnostico)

        'Agora escrever nas legendas 

        Dim DadosDaSerie As New FacturacaoElectronica.SeriesFEResultPT

        ' The converted reply replaces the object created on the previous line.
        DadosDaSerie = FacturacaoElectronica.ApiRespostaFE.CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN(solicitarSerie)
        legendaResposta.Text = DadosDaSerie.EstadoDaSolicitacao
        legendaSerie.Text = DadosDaSerie.CodigoSerie
        legendaCapacidade.Text = DadosDaSerie.QuantidadeAutorizada
        observacao.Text = DadosDaSerie.MensagemDaSolicitacao
        ' Only a result code of 1 counts as success. Any other code turns the label red, disables
        ' Gravar so a failed reply cannot be saved, and leaves Buscar enabled for another attempt.
        If DadosDaSerie.CodigoResultado = 1 Then
            legendaResposta.ForeColor = Color.Green
            botaoGravar.Enabled = True
            botaoBuscar.Enabled = False
        Else
            legendaResposta.ForeColor = Color.Red
            botaoGravar.Enabled = False
            botaoBuscar.Enabled = True
        End If


    End Sub

    Private Sub BUSCAR_E_ESCREVER_SERIE_manualmente()
        'Estes tipos de docuemtnos não são ctiados pela AGT
        '1. Pagamentos  (PP)
        '2. Notas de Encomenda (NE)
        '3. Guia Remessa (GR)
        '4. Orçamentos (OR)
        Dim CodigoDoDocumento = rodapeCodigoTipoDocumento.Text
        ' Only PP, NE, GR and OR get a local series here; every other code leaves the form waiting for
        ' Buscar to ask the service.
        If CodigoDoDocumento = "PP" Or CodigoDoDocumento = "NE" Or CodigoDoDocumento = "GR" Or CodigoDoDocumento = "OR" Then
            'Vamos criar a serie
            Dim serieManual = Serie.criar_serie_manual(NifDaEmpresa, CodigoDoDocumento)
            Label2.Text = CodigoDoDocumento
            legendaResposta.Text = "Manualmente"
            legendaSerie.Text = serieManual
            ' This capacity is only displayed; Gravar sends just the type code, the series and the
            ' location letter.
            legendaCapacidade.Text = "99999999"
            observacao.Text = "Esta série foi gerada pela aplicação (A AGT não cria séries deste tipo de documento.)"
            observacao.ForeColor = Color.Green
            legendaResposta.ForeColor = Color.Green
            'Agora a gravar
            botaoGravar.Enabled = True
            ' Hiding Buscar and the combo stops a service request for a locally created series,
            ' but Gravar still reads the hidden combo's current text for the location letter.
            botaoBuscar.Visible = False
            ComboBox1.Visible = False
            Label7.Visible = False
        End If
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        'Adicionr a este tipo de serie esta serie e esta capoacidade
        Dim Codigo = rodapeCodigoTipoDocumento.Text
        Dim codigoSerier = legendaSerie.Text
        ' Uses the same first-character rule as the request, so the saved location matches the one
        ' Buscar used.
        Dim localDaSerie = Microsoft.VisualBasic.Left(ComboBox1.Text, 1)
        Dim Resposta = Serie.ADICIONAR33(Codigo, codigoSerier, localDaSerie)

        ' On failure the form stays open with its values intact, so the user can press Gravar
        ' again.
        If Resposta = True Then
            Dim ms = "A SÉRIE FOI REGISTADA COM SUCESSO E JÁ ESTÁ DISPONÍVEL!"
            MessageBox.Show(ms, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()

        Else
            Dim ms = "Lamentamos, mas não foi possível gravar a série!" + vbCrLf + "Tente novamente."
            MessageBox.Show(ms, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoBuscar_Click(sender As Object, e As EventArgs) Handles botaoBuscar.Click
        BUSCAR_E_ESCREVER_SERIE()
    End Sub
    Private Sub SerieSolicitaPROCESSA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Load runs only the local path; for other codes nothing is requested until Buscar is
        ' clicked.
        BUSCAR_E_ESCREVER_SERIE_manualmente()
    End Sub
End Class
