' Opening the form asks the electronic invoicing service for the state of one sale and shows the
' outcome. Keys, credentials and paths come from MinhasChaves and Navegacao, and the request code
' and sale codes are read from the form's footer labels. The JSON reply is parsed into
' ConsultarFactura27 and its document status is mapped to a label text, colour and image. The
' result is then written back through Venda. The raw reply is kept in legendaPayloadCompleto,
' which both the save step and the payload viewer read later, so it must be set before either
' runs.
Imports FacturacaoElectronica

Public Class FrmMonoEnvioCompleto

    ''' <summary>
    ''' Despite its name, this makes a single state request and only handles replies with at most
    ''' one document; a reply with more documents gets an error dialog and nothing is saved.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS()

        Dim ChavePrivadaDoPROGRAMADOR_PEM As String = ""
        Dim ChavePublicaDoPROGRAMADOR_PEM As String = ""
        Dim ChavePrivadaDoCLIENTE_PEM As String = ""
        Dim ChavePublicaDocliente_PEM As String = ""

        '1. ler a chave pública
        ChavePrivadaDoPROGRAMADOR_PEM = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE
        ChavePublicaDoPROGRAMADOR_PEM = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE

        ChavePrivadaDoCLIENTE_PEM = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
        ChavePublicaDocliente_PEM = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE

        Dim EstamosEmModoDiagnostico As Boolean = True

        Dim VersaoDaApi As String = Navegacao.cyvatix.VersaoDaApiDaFE
        ' The request code is taken from the footer label, so that label must already be filled
        ' when the form loads, because Load calls this method straight away.
        Dim _CodigoDaRequisicao As String = rodapeCodigoRequisicao.Text
        Dim Caminho_ObterEstado As String = Navegacao.cyvatix.Caminho_ObterEstado
        Dim USERNAME_API_CLOUD As String = Navegacao.cyvatix.User80
        Dim SENHHA_API_CLOUD As String = Navegacao.cyvatix.Senha80
        Dim _NIFDOCLIENTE As String = Navegacao.NifDaEmpresa
        Dim _ChavePrivadaDoPROGRAMADOR As String = ChavePrivadaDoPROGRAMADOR_PEM
        Dim _ChavePublicaDocliente As String = ChavePrivadaDoCLIENTE_PEM

        ' The environment, certificate number, credentials and paths in use are passed to
        ' Diagnostico before any request is made.
        Diagnostico.MOSTRAR_EM_QUE_PORTAL_ESTAMOS(Navegacao.cyvatix.Ambiente80,
                                                     Navegacao.cyvatix.NumCertificadoFE,
                                                     Navegacao.cyvatix.User80,
                                                     Navegacao.cyvatix.Senha80,
                                                     Navegacao.cyvatix.Caminho_RegistarFactura,
                                                     Navegacao.cyvatix.Caminho_ConsultaFactura)


        'LIMITAR O INTERVALO DA DATA.
        Dim DATA_DE_HOJE = Now.Date

        Dim DATA_MOMENTO_DA_FE = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(
                                                     DATA_DE_HOJE, Now.Hour, Now.Minute, Now.Second)

        Dim DATA_INICIAL = Now.Date.AddDays(-20)
        Dim DATA_FINAL = Now.Date.AddDays(+1)

        Dim SERIE As String = "FT"
        Dim _ANO As String = CStr(2026)
        Dim PERIODO As String = "N"
        Dim LOJA As String = "SEDE"
        ' A new v4 UUID is generated on every call, so each request carries its own identifier.
        Dim _UUID = Torvalor.CriptografiaGeral.GERAR_UUID_V4

        ' OBTER_ESTADO1 returns the reply as raw JSON text; series, store, period and year are
        ' fixed above, and CInt turns the year string back into an integer.
        Dim Referencia_JSON_1 = ConsultarFactura27.OBTER_ESTADO1(
                                            Navegacao.EstamosEmTeste,
                                                     VersaoDaApi,
                                                     _UUID,
                                                     _CodigoDaRequisicao,
                                                     _NIFDOCLIENTE,
                                                     CInt(_ANO),
                                                     SERIE,
                                                     LOJA,
                                                     PERIODO,
                                                     Caminho_ObterEstado,
                                                     USERNAME_API_CLOUD,
                                                     SENHHA_API_CLOUD,
                                                     _ChavePrivadaDoPROGRAMADOR,
                                                     _ChavePublicaDocliente,
                                                     Navegacao.EstamosEmModoDiagnostico)

        Dim OBJETO As New ConsultarFactura27
        ' The instance created on the line above is replaced at once by whatever the parser
        ' returns.
        OBJETO = ConsultarFactura27.CONVERTER_DE_JSON_PARA_OBJETO(Referencia_JSON_1)
        ' The raw JSON is stored here before any branching, because
        ' SALVAR_DOCUMENTO_NA_BASE_DE_DADOS and the payload viewer both read it back from this
        ' label.
        legendaPayloadCompleto.Text = Referencia_JSON_1

        Panel3.Visible = True



        ' An empty resultCode is handled as a rejection of the whole request: only
        ' requestErrorList is shown in red, and nothing is saved.
        If OBJETO.resultCode = "" Then

            Dim resultado_erros As String = ConsultarFacturaErro27.CONVERTER_LISTA_ERROS_EM_TEXTO27(OBJETO.requestErrorList)
            legendaErros.Text = resultado_erros
            legendaErros.ForeColor = Color.Red

        ElseIf OBJETO.resultCode = "0" Or OBJETO.resultCode = "1" Or OBJETO.resultCode = "2" Then

            Dim lista As New List(Of ConsultarFacturaDOCUMENTO27)
            lista = OBJETO.documentStatusList
            Dim TOTAL As Integer = OBJETO.documentStatusList.Count
            legendaTotalEncontrados.Text = "Total: " & OBJETO.documentStatusList.Count

            ' For example, with 1 entry that entry is used, with 0 entries a placeholder is built,
            ' and with 3 entries a dialog reads "FORAM ENVONTRADOS 3 DOCUMENTOS" and nothing is
            ' saved.
            If TOTAL <= 1 Then
                Dim res As New ConsultarFacturaDOCUMENTO27

                If TOTAL = 1 Then
                    ' Since Count is 1 here, the loop just picks the only element.
                    For Each item In lista
                        res = item
                    Next
                ElseIf TOTAL = 0 Then

                    ' When no document comes back, a placeholder is built from the footer's sale
                    ' code, status "D" and the request-level errors, so it takes the "Em
                    ' processamento" branch below and is still saved.
                    Dim BRAÇO As New ConsultarFacturaDOCUMENTO27
                    BRAÇO.documentNo = rodapeCodigovendaAGT.Text
                    BRAÇO.documentStatus = "D"
                    BRAÇO.errorList = OBJETO.requestErrorList
                    res = BRAÇO

                Else
                    MessageBox.Show("FALHA: O TOTAL DE DOCUMENTOR RETORNOU < 0")
                End If

                Dim _documentNo = res.documentNo
                Dim _documentStatus = res.documentStatus
                Dim Resultado_do_processamento = "Pendente"
                Dim OBSERVACAO = "Pendente"

                ' Mapping: "V" gives valid, green, image 0 and hides Panel3; "I" gives invalid,
                ' red, image 1; empty or "D" gives processing, purple, image 2; anything else
                ' gives "-----" with image 3, so ImageList1 needs at least four images.
                If _documentStatus = "V" Then
                    Resultado_do_processamento = "Válido"
                    OBSERVACAO = "DOCUMENTO APROVADO!"
                    legendaResultado.ForeColor = Color.Green
                    QuadroFotoEstado.Image = ImageList1.Images.Item(0)
                    Panel3.Visible = False

                ElseIf _documentStatus = "I" Then
                    OBSERVACAO = "DOCUMENTO INVÁLIDO!"
                    Resultado_do_processamento = "Inválido"
                    legendaResultado.ForeColor = Color.Red
                    Panel3.Visible = True
                    QuadroFotoEstado.Image = ImageList1.Images.Item(1)

                ElseIf _documentStatus = "" Or _documentStatus = "D" Then
                    OBSERVACAO = "EM PROCESSAMENTO!"
                    Resultado_do_processamento = "Em processamento"
                    legendaResultado.ForeColor = Color.Purple
                    Panel3.Visible = True
                    QuadroFotoEstado.Image = ImageList1.Images.Item(2)

                Else
                    OBSERVACAO = "-----"
                    Resultado_do_processamento = "-----"
                    legendaResultado.ForeColor = Color.Red
                    Panel3.Visible = True
                    QuadroFotoEstado.Image = ImageList1.Images.Item(3)

                End If

                Dim MOTIVO_ERRO As String = "Sem observação"
                Dim BOTAO As String = "FINALIZAR"
                Dim _descricaoErro As String = "Sucesso"

                ' Error text is only built for statuses other than "V"; a document with status "I"
                ' and two errors gets both of them joined by CONVERTER_LISTA_ERROS_EM_TEXTO27,
                ' while a valid one keeps "Sucesso".
                If res.documentStatus <> "V" Then _descricaoErro = ConsultarFacturaErro27.CONVERTER_LISTA_ERROS_EM_TEXTO27(res.errorList)

                Dim _PAYLOAD = legendaPayloadCompleto.Text

                ' The save runs before the result labels are filled, and a failed save only shows
                ' a message, so the labels below are updated either way.
                SALVAR_DOCUMENTO_NA_BASE_DE_DADOS(Resultado_do_processamento, _documentStatus, _descricaoErro, _PAYLOAD)

                legendaCodigoVendaAGT.Text = res.documentNo
                legendaResultado.Text = OBSERVACAO
                legendaErros.Text = _descricaoErro
            Else

                Dim braço1 = "FORAM ENVONTRADOS " & TOTAL & " DOCUMENTOS"
                Dim braco2 = "Mas, esta opção é para consulta de apenas 1 documento."

                Dim texto = braço1 & vbNewLine & braco2
                MessageBox.Show(texto, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else

            ' Any other result code shows the raw JSON in a dialog and sets a generic failure
            ' text; nothing is saved.
            MessageBox.Show("Nenhum documento encontrado." & vbNewLine &
                        "RESPOSTA JSON:" & vbNewLine & vbNewLine &
                        Referencia_JSON_1)
            Dim RESUTADO = "Não foi possível efectuar a solicitação."
            legendaErros.Text = RESUTADO
            legendaErros.ForeColor = Color.Red

        End If


    End Sub

    ''' <summary>
    ''' Saves the given states and error text for the sale whose SIGE and AGT codes are read from
    ''' the footer labels. It first tries the update that includes the payload; if that call throws,
    ''' it retries without the payload, so the states can still be written.
    ''' </summary>
    Private Sub SALVAR_DOCUMENTO_NA_BASE_DE_DADOS(ByVal EstadoSIGGE50 As String, ByVal EstadoFE50 As String, ByVal DescricaoErro80 As String, ByVal Payload50 As String)

        Dim _CodigoDaVendaSIGE = rodapeCodigovendaSIGE.Text
        Dim _EstadoDaVendaSIGE = EstadoSIGGE50
        Dim _EstadoDaVendaFE = EstadoFE50
        Dim _CodigoDaVendaAGT = rodapeCodigovendaAGT.Text
        Dim _submeter As Boolean = False

        Try
            _submeter = Venda.ACTUALIZAR_ESTADO_FE_COM_PAYLOAD(
                            _CodigoDaVendaSIGE, _CodigoDaVendaAGT, _EstadoDaVendaSIGE, _EstadoDaVendaFE, DescricaoErro80, Payload50)
        Catch ex As Exception
            _submeter = Venda.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(
                            _CodigoDaVendaSIGE, _CodigoDaVendaAGT, _EstadoDaVendaSIGE, _EstadoDaVendaFE, DescricaoErro80)
        End Try

        ' A True result is silent; only a False result from either update call shows the failure
        ' message.
        If _submeter = True Then

        Else
            MessageBox.Show("Não foi possível actualizar os dados!")
        End If


    End Sub



    ''' <summary>
    ''' Load fires before the form is first shown, so the query and the save run while the form
    ''' opens.
    ''' </summary>
    Private Sub FrmMonoEnvioCompleto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub botaoFinalizar_Click(sender As Object, e As EventArgs) Handles botaoFinalizar.Click

        Me.Close()
    End Sub

    Private Sub VerPayloadCompletoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerPayloadCompletoToolStripMenuItem.Click

        ' The viewer gets a copy of the label text and opens modally, so this form waits until it
        ' is closed.
        Dim frm As New FrmDetalheDoEstadoPayload
        frm.textoPayload.Text = legendaPayloadCompleto.Text
        frm.ShowDialog()
    End Sub

End Class
