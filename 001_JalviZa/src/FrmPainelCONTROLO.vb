' Runs a control panel form made of three areas: an information side panel, a left menu bar, and a
' central panel whose content is swapped on demand. Handlers either replace the central content or
' open a modal dialog. Central views go through LIMPAR_SALA_CENTRAL first, then a new user control
' is docked with Fill and added. Dialogs receive their inputs, mostly the result of
' BUSCAR_STRING_DE_CONEXAO plus logged-in user and logo paths, as Text on their rodape labels
' before ShowDialog. These shared values are read again on every click, and on Load the
' information panel is built once.
Imports Torvalor.EmpresaGERAL
Imports Torvalor.JalviZa
Imports Torvalor.ACCESS


Public Class FrmPainelCONTROLO

    ''' <summary>
    ''' Rebuilds the side information panel from shared values and sets the two FE buttons to match
    ''' EstamosNaFE. Clear detaches the previous FrmDistintivoDeFE without disposing it, unlike
    ''' LIMPAR_SALA_CENTRAL for the central panel.
    ''' </summary>
    Private Sub IR_PARA_INFORMACAO_AGT()

        panelInformacaoAGT.Controls.Clear()
        Dim painel As New Torvalor.EmpresaGERAL.FrmDistintivoDeFE

        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeLoAGT.Text = CaminhoCompletoLogoAGT80
        painel.rodapeAmbiente.Text = cyvatix.Ambiente80
        painel.rodapeNomeEmpresa.Text = NomeEmpresa
        painel.rodapeTipoFacturacao.Text = cyvatix.TipoFacturacao80

        painel.Dock = DockStyle.Fill
        panelInformacaoAGT.Controls.Add(painel)

        ' Exactly one of the two buttons ends up enabled: with EstamosNaFE True, joining is
        ' disabled and key management enabled, and with False it is the reverse.
        botaoAderirNaFe.Enabled = Not (EstamosNaFE)
        botaoGerirChavesDaFe.Enabled = EstamosNaFE

    End Sub


    ''' <summary>
    ''' Detaches and disposes every control in the central panel so each view switch releases the
    ''' old view's resources instead of only hiding them.
    ''' </summary>
    Private Sub LIMPAR_SALA_CENTRAL()

        ' The array bound is Count - 1, so three controls give indices 0 to 2; with no controls
        ' the bound is -1, the array is empty and the loop below does nothing.
        Dim antigos(panelSalaCentral.Controls.Count - 1) As Control
        ' The copy is taken because disposing a child removes it from its parent's collection, so
        ' walking the live collection while disposing would skip items.
        panelSalaCentral.Controls.CopyTo(antigos, 0)
        panelSalaCentral.Controls.Clear()
        For Each antigo As Control In antigos
            antigo.Dispose()
        Next

    End Sub


    ''' <summary>
    ''' Every central view follows the same order: clear and dispose the old content, create the
    ''' control, set its rodape inputs, dock it with Fill, then add it. Adding before clearing would
    ''' leave both views stacked in the panel.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_GESTAO_FE()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New FzMenuVendasGestaoFE

        ' The item letter reaches the control only through this label; this view gets "T", while
        ' IR_PARA_LISTAR_COMPRAS_NA_AG passes "P" and IR_PARA_LISTAR_VENDAS_PRE_FE passes "S".
        painel.rodapeTipoItem.Text = "T"
        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub


    Private Sub IR_PARA_DEFINICOES_DE_FACTURAS()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New FzDefinicoesDefacturas

        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub

    ''' <summary>
    ''' Shared by both inventory menu items. The inventory control gets the connection, the
    ''' logged-in username, the user's full name and the company logo path.
    ''' </summary>
    Private Sub IR_PARA_INVENTARIO_DE_PRODUTOS()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New Torvalor.EmpresaGERAL.Fz01Inventario

        painel.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeusername.Text = UsernameLogado
        painel.rodapeNomeCompletoDoutilizador.Text = NomeFuncionarioLogado
        painel.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80

        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub


    ''' <summary>
    ''' Besides the connection, logged-in user and logo, the clients view receives the NIF lookup
    ''' path and the portal user and password values from cyvatix.
    ''' </summary>
    Private Sub IR_PARA_GERIR_CLIENTES()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New FzMenuClientes

        painel.rodapeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeaPInif.Text = cyvatix.Caminho_ConsultaDeNIF
        painel.rodapeUsernamePortal.Text = cyvatix.User80
        painel.rodapeSenha.Text = cyvatix.Senha80
        painel.rodapeUsernameLogado.Text = UsernameLogado
        painel.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80

        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub

    ''' <summary>
    ''' The information panel is filled before the form is shown. The left container is then set to
    ''' the menu bar's width so it fits the bar exactly.
    ''' </summary>
    Private Sub FrmPainelCONTROLO_Load(sender As Object, e As EventArgs) Handles Me.Load

        IR_PARA_INFORMACAO_AGT()
        contentorSalaEsquerda.Width = barradeMenuEsquerdo.Width

    End Sub

    Private Sub botaoVoltar_Click(sender As Object, e As EventArgs) Handles botaoVoltar.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Writes the retention report to aa.pdf in the application's startup folder. Start and end are
    ''' both Now.Date, today with the time at midnight, so the report covers the current day only.
    ''' </summary>
    Private Sub RelatórioDeRetençãoDeFonteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDeRetençãoDeFonteToolStripMenuItem.Click

        Dim onde_salvar_O_Pdf As String = Application.StartupPath & "/aa.pdf"
        PdfRelatorioRetencoes.GERAR_RELATORIO_RETENCOES(onde_salvar_O_Pdf, Now.Date, Now.Date)

    End Sub

    Private Sub SériesDeDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SériesDeDocumentosToolStripMenuItem.Click

        Dim painel As New FrmSerieDocsAGT
        painel.ShowDialog()

    End Sub


    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

        IR_PARA_GERIR_CLIENTES()

    End Sub

    Private Sub ExportarProdutosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ExportarProdutosToolStripMenuItem1.Click

        ' Calls the same services JSON routine as ExportarServiçosToolStripMenuItem_Click, but
        ' shows no confirmation afterwards.
        Dim CaminhoDeConexao = BUSCAR_STRING_DE_CONEXAO()
        Torvalor.ACCESS.ProdutoTransferencia.LISTAR_TODOS_SERVICOS_E_GERAR_JSON(CaminhoDeConexao)

    End Sub

    Private Sub ImportarProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarProdutosToolStripMenuItem.Click


        ' The import dialog gets the local connection string through the label named for the
        ' remote Access connection; ImportarProdutosToolStripMenuItem2_Click does the same.
        Dim painelI As New Torvalor.ACCESS.FrmProdutoIMPORTAR

        painelI.rodapeStringDeConexaoRemotaAccess.Text = BUSCAR_STRING_DE_CONEXAO()
        painelI.ShowDialog()


    End Sub

    Private Sub GerirTiposDeRetençãoNaFonteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GerirTiposDeRetençãoNaFonteToolStripMenuItem.Click


        Dim painelRetencao As New Torvalor.UniversalForms.FrmMenuRetencao

        painelRetencao.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painelRetencao.ShowDialog()


    End Sub

    Private Sub ExportarServiçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarServiçosToolStripMenuItem.Click

        Dim CaminhoDeConexao = BUSCAR_STRING_DE_CONEXAO()
        Torvalor.ACCESS.ProdutoTransferencia.LISTAR_TODOS_SERVICOS_E_GERAR_JSON(CaminhoDeConexao)
        MessageBox.Show("Sucesso")

    End Sub

    Private Sub ImportarProdutosToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ImportarProdutosToolStripMenuItem2.Click

        Dim painelI As New Torvalor.ACCESS.FrmProdutoIMPORTAR

        painelI.rodapeStringDeConexaoRemotaAccess.Text = BUSCAR_STRING_DE_CONEXAO()
        painelI.ShowDialog()

    End Sub


    Private Sub DestalhesDaFElectrónicaExclusivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DestalhesDaFElectrónicaExclusivoToolStripMenuItem.Click

        ' Opens the FE parameters dialog only when the typed text equals SenhaDoDesenvolvedor as
        ' stored or its LCase form; any other input only shows an error message.
        Dim SENHA_DIGITADA = InputBox("Digite a senha do desenvolvedor:", "Entrando do painel de detalhes")

        ' Or is not short-circuiting, so both comparisons are always evaluated; the outcome is the
        ' same as with OrElse.
        If SENHA_DIGITADA = My.Settings.SenhaDoDesenvolvedor Or SENHA_DIGITADA = LCase(My.Settings.SenhaDoDesenvolvedor) Then

            Dim painel As New FrmParametrosDaFe
            painel.ShowDialog()

        Else

            MessageBox.Show("Senha incorrecta!")

        End If

    End Sub

    Private Sub botaoGerirPaises_Click(sender As Object, e As EventArgs) Handles botaoGerirPaises.Click

        Dim painel As New Torvalor.JalviZa.FrmPaises19
        painel.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()


    End Sub

    ''' <summary>
    ''' Only this handler disposes its dialog after ShowDialog returns. A form shown modally is not
    ''' disposed when closed, so the other dialogs here are left to the garbage collector.
    ''' </summary>
    Private Sub botaoGerirProvincias_Click(sender As Object, e As EventArgs) Handles botaoGerirProvincias.Click

        Dim painel As New Torvalor.JalviZa.FrmProvincias19

        painel.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()
        painel.Dispose()

    End Sub


    ''' <summary>
    ''' Same pattern as IR_PARA_LISTAR_GESTAO_FE, with item letter "P" handed to FzMenuVendasOnLine.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_COMPRAS_NA_AG()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New FzMenuVendasOnLine

        painel.rodapeTipoItem.Text = "P"
        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub


    ''' <summary>
    ''' Same pattern, with item letter "S" handed to FzMenuVendasPreFE.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_VENDAS_PRE_FE()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New FzMenuVendasPreFE

        painel.rodapeTipoItem.Text = "S"
        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub

    ''' <summary>
    ''' Central view with no inputs; FzClientesPorProvincia gets nothing beyond docking.
    ''' </summary>
    Private Sub IR_PARA_ESTATISTICA()

        LIMPAR_SALA_CENTRAL()
        Dim painel As New FzClientesPorProvincia
        painel.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(painel)

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        IR_PARA_ESTATISTICA()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click

        IR_PARA_LISTAR_VENDAS_PRE_FE()

    End Sub

    Private Sub VendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VendasToolStripMenuItem.Click

        Dim painel As New WeltaFen.FrmAdocVendasDoCAIXA
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeUsername.Text = UsernameLogado
        painel.rodapeUsernamePesquisa.Text = "Todos"
        painel.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        painel.ShowDialog()


    End Sub

    Private Sub VendasDeMercadoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VendasDeMercadoriaToolStripMenuItem.Click

        Dim painel As New WeltaFen.FrmAdocVendasDoCAIXA
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeUsername.Text = UsernameLogado
        painel.rodapeUsernamePesquisa.Text = "Todos"
        painel.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        painel.ShowDialog()

    End Sub

    Private Sub RetençãoNaFonteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetençãoNaFonteToolStripMenuItem.Click

        ' Like the sales dialog but without a search username: only connection, logged-in user and
        ' logo path.
        Dim painel As New WeltaFen.FrmAdocRetencaoNaFONTE
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeUsername.Text = UsernameLogado
        painel.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        painel.ShowDialog()

    End Sub

    Private Sub MonitorDeVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonitorDeVendasToolStripMenuItem.Click

        Dim painel As New FrmMonitorFACTURACAO
        painel.ShowDialog()

    End Sub

    Private Sub MonitorDeVendasTesteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonitorDeVendasTesteToolStripMenuItem.Click

        Dim painel As New FrmPainelSERVIDOR
        painel.ShowDialog()

    End Sub

    Private Sub ExportarProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarProdutosToolStripMenuItem.Click

    End Sub

    Private Sub MinhasMoedasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinhasMoedasToolStripMenuItem.Click


        Dim painel As New ValteRix.FrmMoedas
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()

    End Sub

    ''' <summary>
    ''' The series adjustment runs at once with no confirmation, and its return value is shown as
    ''' text through CStr.
    ''' </summary>
    Private Sub AcertoDeSériesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcertoDeSériesToolStripMenuItem.Click

        Dim resultado = UrgenteSerie.ALTERAR_TAMANHO_SERIE_APLICACAO_PERSONALIZADO(BUSCAR_STRING_DE_CONEXAO())

        MessageBox.Show(CStr(resultado))

    End Sub

    Private Sub UtilizadoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UtilizadoresToolStripMenuItem.Click

        Dim painel As New Torvalor.UniversalForms.FrmUtilizadores
        painel.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()

    End Sub

    ''' <summary>
    ''' This dialog receives CaminhoWindows80 rather than a connection string.
    ''' </summary>
    Private Sub botaoConcluirActualizacao1_Click(sender As Object, e As EventArgs) Handles botaoConcluirActualizacao1.Click

        Dim painel As New FrmAfterUpDATE
        painel.rodapeCaminho.Text = CaminhoWindows80
        painel.ShowDialog()

    End Sub

    Private Sub ConfigurarEmpresaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurarEmpresaToolStripMenuItem.Click

        Dim painel As New F00Empresa1
        painel.ShowDialog()

    End Sub

    Private Sub ListarSériesDaAGTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListarSériesDaAGTToolStripMenuItem.Click

        Dim Painel As New FrmSerieDocsAgtOnline
        Painel.ShowDialog()

    End Sub

    Private Sub GestãoDeDocumentosFEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestãoDeDocumentosFEToolStripMenuItem.Click

        IR_PARA_LISTAR_GESTAO_FE()

    End Sub

    Private Sub AnosFiscaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnosFiscaisToolStripMenuItem.Click

        Dim painel As New Torvalor.JalviZa.FrmAnoFiscal27
        painel.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()

    End Sub

    Private Sub EnviarFacturasPendentesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarFacturasPendentesToolStripMenuItem.Click


        Dim painel As New FrmEnviaDocumentoNaFE

        painel.ShowDialog()

    End Sub

    Private Sub SobreOAplicativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SobreOAplicativoToolStripMenuItem.Click

        Dim painel As New FrmSobre
        painel.ShowDialog()

    End Sub

    ''' <summary>
    ''' Date.Now keeps the time of day; at 14:30 this shows 14:30, while
    ''' DataActualToolStripMenuItem1_Click uses Now.Date and shows the same day at 00:00:00.
    ''' </summary>
    Private Sub DataActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataActualToolStripMenuItem.Click

        MessageBox.Show("Data actual: " & Date.Now)

    End Sub

    Private Sub DataActualToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DataActualToolStripMenuItem1.Click

        MessageBox.Show("Data actual: " & Now.Date)


    End Sub

    Private Sub VoltarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoltarToolStripMenuItem.Click

        Me.Close()


    End Sub

    Private Sub botaoDefinicoesDefacturas_Click(sender As Object, e As EventArgs) Handles botaoDefinicoesDefacturas.Click

        IR_PARA_DEFINICOES_DE_FACTURAS()

    End Sub

    Private Sub botaoConsultarSerie_Click(sender As Object, e As EventArgs) Handles botaoConsultarSerie.Click

        Dim Painel As New FrmSerieDocsAgtOnline
        Painel.ShowDialog()

    End Sub

    Private Sub botaoGerirSeries_Click(sender As Object, e As EventArgs) Handles botaoGerirSeries.Click

        Dim painel As New FrmSerieDocsAGT
        painel.ShowDialog()

    End Sub

    Private Sub ExcluirLogótipoDaEmpresaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirLogótipoDaEmpresaToolStripMenuItem.Click

        ' The result of EXCLUIR_UM_FICHEIRO is tested as a Boolean: True shows the information
        ' message, anything else shows the error message.
        Dim logo = CaminhoCompletoDoLogotipo80
        Dim resultado = Torvalor.JalviZa.Ficheiro.EXCLUIR_UM_FICHEIRO(logo)

        If (resultado) Then

            Dim menssagem = "a Logo da empresa foi excluída!" & vbNewLine & "Agora, poderá definir outra Logo."
            MessageBox.Show(menssagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim menssagem = "Falha ao excluir a Logo da empresa!" & vbNewLine & "Reinicie a aplicação e tente novamente."
            MessageBox.Show(menssagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    Private Sub botaoFazermanutencaoDeDocumentos_Click(sender As Object, e As EventArgs) Handles botaoFazermanutencaoDeDocumentos.Click

        ' The number of records returned is placed in parentheses, so 12 gives "(12) REGISTOS
        ' FORMAM VERIFICADOS".
        Dim nRegistoAlterados = ProdutosInconsistentes.CORRIGIR_TODO_IMPOSTOS(BUSCAR_STRING_DE_CONEXAO())
        Dim menssagem = "(" & nRegistoAlterados & ") REGISTOS FORMAM VERIFICADOS"
        MessageBox.Show(menssagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub botaoRegistar_Click(sender As Object, e As EventArgs) Handles botaoRegistar.Click


        Dim painel As New FrmLicencaPreActivacao
        painel.ShowDialog()

    End Sub

    Private Sub IventarioDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IventarioDeProdutosToolStripMenuItem.Click
        IR_PARA_INVENTARIO_DE_PRODUTOS()
    End Sub

    Private Sub InventárioDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventárioDeProdutosToolStripMenuItem.Click

        IR_PARA_INVENTARIO_DE_PRODUTOS()

    End Sub

    Private Sub CompararTextosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompararTextosToolStripMenuItem.Click

        Dim Painel As New FrmCompararTEXTOS

        Painel.ShowDialog()

    End Sub

    Private Sub botaoMultiEmpresas_Click(sender As Object, e As EventArgs) Handles botaoMultiEmpresas.Click

        Dim painel As New FrmInstalacaoMulti
        ' Unlike every other dialog here, this one gets its connection from
        ' BUSCAR_STRING_DE_CONEXAO_multi_empresas.
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO_multi_empresas()
        painel.ShowDialog()


    End Sub

    ''' <summary>
    ''' This button is enabled only while EstamosNaFE is False, as set in IR_PARA_INFORMACAO_AGT.
    ''' The producer key dialog gets the connection and the logo path through legendaCaminhoDaLogo.
    ''' </summary>
    Private Sub botaoAderirNaFe_Click(sender As Object, e As EventArgs) Handles botaoAderirNaFe.Click

        Dim painel As New Torvalor.AGT.FrmConfigChavePRODUTOR
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.legendaCaminhoDaLogo.Text = CaminhoCompletoLogoAGT80
        painel.ShowDialog()


    End Sub

    ''' <summary>
    ''' This button is enabled only while EstamosNaFE is True. rodapeEhNovaAdesao is passed as the
    ''' text "False", not a Boolean, so the dialog opens for existing keys rather than a new
    ''' adhesion.
    ''' </summary>
    Private Sub botaoGerirChavesDaFe_Click(sender As Object, e As EventArgs) Handles botaoGerirChavesDaFe.Click

        Dim painel As New FacturacaoElectronica.FrmAdrirFE
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.rodapeCominhoLogoAGT.Text = CaminhoCompletoLogoAGT80
        painel.rodapeEhNovaAdesao.Text = "False"
        painel.ShowDialog()

    End Sub

    Private Sub FormasDePagamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormasDePagamentoToolStripMenuItem.Click

        ' The payment forms dialog needs only the connection string.
        Dim painel As New Torvalor.EmpresaGERAL.FrmFormasPgmto
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()

    End Sub

    Private Sub subMenuFacturasAngogestao_Click(sender As Object, e As EventArgs) Handles subMenuFacturasAngogestao.Click

        IR_PARA_LISTAR_COMPRAS_NA_AG()

    End Sub

    Private Sub GestãoDeMoedasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestãoDeMoedasToolStripMenuItem.Click

        ' Same dialog and inputs as MinhasMoedasToolStripMenuItem_Click, reached from a second
        ' menu entry.
        Dim painel As New ValteRix.FrmMoedas
        painel.rodapeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        painel.ShowDialog()


    End Sub
End Class
