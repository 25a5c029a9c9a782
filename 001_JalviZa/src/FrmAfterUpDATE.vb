''' <summary>
''' Runs the database upgrade that follows an application update and shows its progress on this
''' form. Load records the server path and calls EXECUTAR, which switches the form to a busy state
''' and starts the BackgroundWorker trabalhadorEscondido. DoWork then runs the steps in a fixed
''' order: add columns, change column types, create the MAC table, the Provisorio step, store the
''' version, resize series, and add configuration variables. Each step that reports failure shows
''' its own warning box and lets the later steps continue. RunWorkerCompleted sets the final state,
''' where botaoConcluir closes the form and botaoCancelar ends the application.
''' </summary>
Public Class FrmAfterUpDATE
    ''' <summary>
    ''' Adds columns through NovoAtributo.ADICIONAR, which returns True on success, and shows one
    ''' warning if any of them failed. Each call is its own statement, so a failure never skips the
    ''' columns after it.
    ''' </summary>
    Private Sub IR_ADICIONAR_NOVOS_ATRIBUTOS()
        Dim adicionado1 As Boolean
        Dim adicionado2 As Boolean
        Dim adicionado3 As Boolean
        Dim adicionado4 As Boolean
        Dim adicionado5 As Boolean
        Dim adicionado6 As Boolean
        Dim adicionado7 As Boolean
        Dim adicionado8 As Boolean
        Dim adicionado9 As Boolean


        Dim adicionadoTotal1 As Boolean
        '-----------------------

        Dim adicionado10 As Boolean
        Dim adicionado11 As Boolean
        Dim adicionado12 As Boolean
        Dim adicionado13 As Boolean
        Dim adicionado14 As Boolean
        Dim adicionado15 As Boolean
        Dim adicionado16 As Boolean

        '----------------------

        Dim adicionado17 As Boolean
        Dim adicionado18 As Boolean


        '******************************************************
        Dim adicionado18_1, adicionado18_2, adicionado18_3, adicionadoTotal4 As Boolean
        '******************************************************


        Dim adicionadoTotal5 As Boolean
        Dim adicionado19_1, adicionado19_2, adicionado19_3 As Boolean

        ' These columns go into tb03VendasMercadoria, except adicionado12, which goes into
        ' tb03LoteProdutos.
        adicionado1 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "CodigoKilapiDado", "VARCHAR(25)")
        adicionado2 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "DocumentoJsonNoAngogestao", "TEXT")
        adicionado3 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "FoiEnviadoNoAngogestao", "BIT")
        adicionado4 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "EstadoDocumentoNoAngogestao", "VARCHAR(50)")
        adicionado5 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "CodigoDocumentoNoAngogestao", "VARCHAR(100)")
        adicionado6 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "AgtDescricaoMotivoEstado", "TEXT")
        adicionado7 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "FeCodigoReRequisicao", "VARCHAR(100)")
        adicionado8 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "FoiEfectivadaPP", "BIT")
        adicionado9 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "MotivoDaEmissao", "VARCHAR(50)")
        adicionado10 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "TipoDeNotaDeCredito", "VARCHAR(25)")
        adicionado11 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "AgtDescricaoMotivoEstadoPayload", "TEXT")
        adicionado12 = NovoAtributo.ADICIONAR("tb03LoteProdutos", "DataFabricacao", "DATETIME")

        adicionado18_1 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "NomeRetencaoNaFonte", "VARCHAR(50)")
        adicionado18_2 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "CodigoTipoRetencaoAGT", "VARCHAR(25)")
        adicionado18_3 = NovoAtributo.ADICIONAR("tb03VendasMercadoria", "DescricaoRetencaoAGT", "VARCHAR(200)")
        ' The three withholding columns are combined first, and their result joins the first total
        ' through adicionadoTotal4.
        adicionadoTotal4 = adicionado18_1 And adicionado18_2 And adicionado18_3

        ' The results are already computed, so And here only combines them. A single False, for
        ' example adicionado7, makes adicionadoTotal1 False.
        adicionadoTotal1 = adicionado1 And adicionado2 And adicionado3 And adicionado4 And adicionado5 And
                           adicionado6 And adicionado11 And adicionado12 And adicionado7 And adicionado8 And adicionado9 And adicionado10 And adicionadoTotal4

        ' These columns go into the SAF-T documents, sale detail lines, payment receipts and
        ' inventory products tables, and are checked as a separate total.
        adicionado13 = NovoAtributo.ADICIONAR("tb100DocumentosSaft", "FeCodigoReRequisicao", "VARCHAR(100)")
        adicionado14 = NovoAtributo.ADICIONAR("tb03DetalheVendaMercadorias", "CodigoContraVenda", "VARCHAR(25)")
        adicionado15 = NovoAtributo.ADICIONAR("tb03DetalheVendaMercadorias", "QuantidadeContravendida", "DOUBLE")
        adicionado16 = NovoAtributo.ADICIONAR("tb03DetalheVendaMercadorias", "MotivoDaEmissao", "VARCHAR(50)")
        adicionado17 = NovoAtributo.ADICIONAR("tb100DocumentosSaft", "AgtDescricaoMotivoEstado", "TEXT")
        adicionado18 = NovoAtributo.ADICIONAR("tb100DocumentosSaft", "AgtDescricaoMotivoEstadoPayload", "TEXT")
        adicionado19_1 = NovoAtributo.ADICIONAR("tb100RecibosDePagamento", "RequisicaoNaFe", "VARCHAR(50)")
        adicionado19_2 = NovoAtributo.ADICIONAR("tb100RecibosDePagamento", "AgtCodigoRequisicaoNaFE", "VARCHAR(50)")
        adicionado19_3 = NovoAtributo.ADICIONAR("tb03ProdutosDoInventario", "CodigoManual", "VARCHAR(30)")


        adicionadoTotal5 = adicionado13 And adicionado14 And adicionado15 And adicionado16 And adicionado17 And adicionado18 And adicionado19_1 And adicionado19_2 And adicionado19_3


        ' The success branch is empty. Only the failure branch does anything, showing one message
        ' for both groups.
        If adicionadoTotal1 And adicionadoTotal5 Then

        Else
            Dim mensagem18 As String = "Não foi possível actualizar a estrutura da BD (Novos campos)."
            MessageBox.Show(mensagem18, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Creates the MAC address table with the current connection string and warns if
    ''' CRIAR_TABELA_DE_ENDERECOS_MAC returns anything other than True.
    ''' </summary>
    Private Sub ADICIONAR_TABELA_DE_MAC()
        Dim adicionadoTotal1 As Boolean = Torvalor.JalviZa.TabelaDoAccess.CRIAR_TABELA_DE_ENDERECOS_MAC(Navegacao.BUSCAR_STRING_DE_CONEXAO)

        If adicionadoTotal1 = True Then

        Else
            Dim mensagem19 As String = "Não foi possível actualizar toda estrutura da BD (Tipo de dados)."
            MessageBox.Show(mensagem19, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Changes column types through NovoAtributo.ALTERAR_TIPO_CAMPO and shows one warning if any of
    ''' the four changes failed.
    ''' </summary>
    Private Sub IR_PARA_ALTERAR_TIPO_DE_DADOS()


        Dim alterado1, alterado2, alterado3, alterado4, alteradoTotal1 As Boolean


        '*****************************************************
        alterado1 = NovoAtributo.ALTERAR_TIPO_CAMPO("tb03VendasMercadoria", "NomeDeContactoNaEmpresa", "VARCHAR(200)")
        alterado2 = NovoAtributo.ALTERAR_TIPO_CAMPO("tb01Clientes", "NomeDeContactoNaEmpresa", "VARCHAR(200)")
        alterado3 = NovoAtributo.ALTERAR_TIPO_CAMPO("tb01Fornecedores", "NomeDeContactoNaEmpresa", "VARCHAR(200)")
        ' DoWork runs this step after IR_ADICIONAR_NOVOS_ATRIBUTOS, so CodigoKilapiDado, which
        ' that step adds with this type, is already in the table when it is changed here.
        alterado4 = NovoAtributo.ALTERAR_TIPO_CAMPO("tb03VendasMercadoria", "CodigoKilapiDado", "VARCHAR(25)")
        alteradoTotal1 = alterado1 And alterado2 And alterado3 And alterado4


        If alteradoTotal1 = True Then

        Else
            Dim mensagem20 As String = "Não foi possível actualizar toda estrutura da BD (Tipo de dados)."
            MessageBox.Show(mensagem20, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Adds configuration variables with default values to tbConfVariveisBoleanas through
    ''' Variavel.ADICIONAR11, all with the same connection string read once.
    ''' </summary>
    Private Sub IR_ADICIONAR_NOVAS_VARIAVEIS()
        Dim adicionado1, adicionado2, adicionado3, adicionado4, adicionado5, adicionado6, adicionado7, adicionado8, adicionadoTotal1 As Boolean
        Dim adicionado9 As Boolean

        Dim adicionado10 As Boolean
        Dim CAMIHNO As String = Navegacao.BUSCAR_STRING_DE_CONEXAO

        adicionado1 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "EstamosEmContingencia", "False")
        adicionado2 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "EstamosEmManutencao", "False")
        ' This slot is fixed at True, so it can never cause the warning.
        adicionado3 = True

        adicionado4 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "EnderecoMacFoiRegistado", "False")
        adicionado5 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "PcNameID", "Vazio")
        adicionado6 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "CpuID", "Vazio")
        adicionado7 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "BiosID", "Vazio")
        adicionado8 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "HdID", "Vazio")
        '*******************************************
        adicionado9 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "UUID", "Vazio")
        adicionado10 = Variavel.ADICIONAR11(CAMIHNO, "tbConfVariveisBoleanas", "MotherBoardID", "Vazio")
        '*******************************************
        adicionadoTotal1 = adicionado4 And
                           adicionado5 And adicionado6 And adicionado7 And adicionado8 And adicionado9 And adicionado10

        If adicionado1 = True And
            adicionado2 = True And adicionado3 = True And
            adicionadoTotal1 = True Then

        Else
            Dim mensagem19 As String = "Não foi possível actualizar a estrutura da BD (Variáveis)."
            MessageBox.Show(mensagem19, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


    End Sub

    ''' <summary>
    ''' Stores the ClickOnce version under the preference JALNEVAN_Versao.
    ''' </summary>
    Private Sub IR_ACTUALIZAR_VALORES()
        Dim actualizar1 As Boolean
        ' An exception here is caught and dropped. It shows no message and does not reach e.Error
        ' in RunWorkerCompleted.
        Try

            Dim CAMIHNO As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
            Dim valor As String = Torvalor.Programador.VERSAO_DO_CLICKONCE()
            actualizar1 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(CAMIHNO, "JALNEVAN_Versao", valor)

            If actualizar1 = True Then

            Else
                Dim mensagem22 As String = "Não foi possível actualizar a estrutura da BD."
                MessageBox.Show(mensagem22, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns no result and catches nothing, so an exception thrown here ends DoWork early. The
    ''' variables step is then skipped and the error arrives in RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub IR_ACTUALIZAR_SERIES()

        UrgenteSerie.ALTERAR_TAMANHO_SERIE_APLICACAO_PERSONALIZADO(Navegacao.BUSCAR_STRING_DE_CONEXAO)

    End Sub

    ''' <summary>
    ''' This button is visible while the worker runs and after a failure. It still reports
    ''' completion and ends the whole application.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Dim mensagem15 As String = "A ACTUALIZAÇÃO FOI COMPLETADA!  O Sistema será Encerrado."
        MessageBox.Show(mensagem15, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Runs Provisorio.ESTUALIZAR_ESTADO_DE_ANULACAO. Its Boolean result is not checked, and any
    ''' exception is dropped.
    ''' </summary>
    Private Sub PROVISORIOMESMO()

        Try

            Dim actualizar1 As Boolean = Provisorio.ESTUALIZAR_ESTADO_DE_ANULACAO
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Swaps the buttons, starts the marquee and launches the worker. RunWorkerAsync throws
    ''' InvalidOperationException if the worker is already busy, and Load calls this only once.
    ''' </summary>
    Private Sub EXECUTAR()
        botaoConcluir.Visible = False
        botaoCancelar.Visible = True
        ProgressBar1.Visible = True
        ProgressBar1.Style = ProgressBarStyle.Marquee
        ProgressBar1.MarqueeAnimationSpeed = 30
        Me.Label4.Text = "PREPARANDO A BASE DE DADOS"
        Me.Label4.ForeColor = Color.Black
        trabalhadorEscondido.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Shows the installed ClickOnce version, normalises the server path from the footer label and
    ''' starts the upgrade.
    ''' </summary>
    Private Sub FrmAfterUpDATE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CAMINHO_DO_SERVIDOR2 As String = Torvalor.Programador.VERSAO_DO_CLICKONCE()
        Dim mensagem7 As String = "PARABÉNS, O APLICATIVO FOI ACTUALIZADO PARA A VERSÃO [" & CAMINHO_DO_SERVIDOR2 & "]"
        legendaMensagem.Text = mensagem7
        Dim CAMINHO_DO_SERVIDOR As String
        CAMINHO_DO_SERVIDOR = rodapeCaminho.Text

        '**********************************************************************************
        Dim verifica As String = UCase(CAMINHO_DO_SERVIDOR)

        ' The check is not case sensitive, because the text was upper-cased. A footer of
        ' "C:\Dados", for example, becomes "System32", while "c:\windows\system32" is kept as it
        ' is.
        If verifica.Contains("SYSTEM3") = False Then
            CAMINHO_DO_SERVIDOR = "System32"
        End If
        '**********************************************************************************

        rodapeCaminho.Text = CAMINHO_DO_SERVIDOR
        ' The path is set here, before EXECUTAR, so it is in place before the worker's steps ask
        ' Navegacao for the connection string.
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR(CAMINHO_DO_SERVIDOR)

        EXECUTAR()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so the steps run one after another without blocking the form's UI
    ''' thread.
    ''' </summary>
    Private Sub trabalhadorEscondido_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles trabalhadorEscondido.DoWork

        ' Column additions come before type changes, which alter a column added here.
        IR_ADICIONAR_NOVOS_ATRIBUTOS()
        IR_PARA_ALTERAR_TIPO_DE_DADOS()
        ADICIONAR_TABELA_DE_MAC()
        PROVISORIOMESMO()
        IR_ACTUALIZAR_VALORES()
        IR_ACTUALIZAR_SERIES()
        IR_ADICIONAR_NOVAS_VARIAVEIS()
        ' Always True when the steps return, whatever they reported. A step that throws reaches
        ' the failure branch in RunWorkerCompleted through e.Error.
        e.Result = True
    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this event on the thread that started it, so the controls can be
    ''' updated directly.
    ''' </summary>
    Private Sub trabalhadorEscondido_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles trabalhadorEscondido.RunWorkerCompleted
        ' Marquee ignores Value, so the style must change before Value is set to 100.
        ProgressBar1.Style = ProgressBarStyle.Blocks
        ' Success requires both no exception and a True result. AndAlso keeps CBool from reading
        ' e.Result when e.Error is set.
        If e.Error Is Nothing AndAlso CBool(e.Result) Then
            ProgressBar1.Value = 100
            Me.Label4.ForeColor = Color.Green
            Me.Label4.Text = "ACTUALIZAÇÃO CONCLUÍDA COM ÊXITO"

            botaoConcluir.Visible = True
            botaoCancelar.Visible = False
        Else
            ' On failure the bar is reset and hidden, and only botaoCancelar stays available.
            ProgressBar1.Value = 0
            Me.Label4.Text = "ERRO AO CONCLUIR A ACTUALIZAÇÃO"
            Me.Label4.ForeColor = Color.Red
            ProgressBar1.Visible = False

            botaoConcluir.Visible = False
            botaoCancelar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closes only this form, while botaoCancelar ends the whole application.
    ''' </summary>
    Private Sub botaoConcluir_Click(sender As Object, e As EventArgs) Handles botaoConcluir.Click
        Me.Close()
    End Sub
End Class
