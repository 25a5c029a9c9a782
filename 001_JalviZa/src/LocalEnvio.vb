' Asks the electronic-invoice portal for the state of one earlier request and stores the result on
' the matching local sale. LISTAR_TODAS_VENDAS reads key paths from MinhasChaves and credentials
' from Navegacao, then sends the query through ConsultarFactura27.OBTER_ESTADO1. It parses the
' JSON reply and, for result codes 0 to 2, writes the reported status through
' Venda.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD.
Imports FacturacaoElectronica

Module LocalEnvio
    ''' <summary>
    ''' Returns True once a status reply is received for IdRequest80, even when saving it locally
    ''' fails. Returns False when the reply has no result code or has a code other than 0, 1 or 2.
    ''' </summary>
    Public Function LISTAR_TODAS_VENDAS(IdRequest80 As String) As Boolean
        Dim privateKeyPath As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE()
        Dim publicKeyPath As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE()
        Dim ClientePrivateKeyPath As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE()
        Dim ClientePublicKeyPath As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE()
        Dim Versão As String = Navegacao.cyvatix.VersaoDaApiDaFE
        Dim RELATIVURL As String = Navegacao.cyvatix.Caminho_ObterEstado
        Dim UserName80 As String = Navegacao.cyvatix.User80
        Dim PassWor80 As String = Navegacao.cyvatix.Senha80
        Dim NifDoOperador As String = Navegacao.NifDaEmpresa
        Dim SignPrivateKey As String = privateKeyPath
        Dim CifPrivateKey As String = ClientePrivateKeyPath
        Dim OrigemData As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Now.Date, Now.Hour, Now.Minute, Now.Second)
        Dim DataInicio As Date = Now.Date.AddDays(-20)
        Dim DataFim As Date = Now.Date.AddDays(1)
        Dim status As String = "FT"
        Dim ano As String = Now.Year.ToString()
        Dim Loop80 As String = "N"
        Dim branchID As String = "SEDE"

        ' A fresh UUID per call identifies this query, separate from IdRequest80, which names the
        ' submission being checked.
        Dim reqId44 As String = Torvalor.CriptografiaGeral.GERAR_UUID_V4()

        Dim reposta As String

        '=======================================================================
        reposta = ConsultarFactura27.OBTER_ESTADO1(Navegacao.EstamosEmTeste, Versão, reqId44, IdRequest80, NifDoOperador, ano, status, branchID, Loop80, RELATIVURL, UserName80, PassWor80,
                                                        SignPrivateKey, CifPrivateKey, Navegacao.EstamosEmModoDiagnostico)
        '=======================================================================

        Dim respostaJSON As ConsultarFactura27 = New ConsultarFactura27
        respostaJSON = ConsultarFactura27.CONVERTER_DE_JSON_PARA_OBJETO(reposta)

        Dim historico As String
        Dim tipoDeOperador As String
        Dim DOCUMNTYPE As String
        Dim DOCUMENTNO As String
        Dim estadoGrande As String
        Dim estado As String
        Dim Codigoestado As String
        Dim TemCodigoRequisicao As Boolean
        Dim erros As String

        historico = "Sucesso"
        tipoDeOperador = "P"
        DOCUMNTYPE = "Vazio"
        estadoGrande = "Pendente"
        estado = "Pendente"

        ' An empty result code counts as a failed query: the error list is turned into text and
        ' the function returns False without touching the sale.
        If respostaJSON.resultCode = "" Then
            Dim erroTexto As String = ConsultarFacturaErro27.CONVERTER_LISTA_ERROS_EM_TEXTO27(respostaJSON.requestErrorList)
            historico = erroTexto
            estado = "Rejeitado"
            LISTAR_TODAS_VENDAS = False
            Exit Function
        End If


        If respostaJSON.resultCode = "0" Or respostaJSON.resultCode = "1" Or respostaJSON.resultCode = "2" Then

            Dim LISATAAAA As List(Of ConsultarFacturaDOCUMENTO27) = New List(Of ConsultarFacturaDOCUMENTO27)
            LISATAAAA = respostaJSON.documentStatusList

            Dim FacturaItem As New ConsultarFacturaDOCUMENTO27
            ' The loop keeps only the last document in the list; with an empty list, FacturaItem
            ' stays the new instance created above.
            For Each ITEM As ConsultarFacturaDOCUMENTO27 In LISATAAAA

                FacturaItem = ITEM

            Next

            DOCUMENTNO = FacturaItem.documentNo
            tipoDeOperador = FacturaItem.documentStatus ' Procura o estado dentro do lote de itens que foram retornados pela CONSULTA A AGT

            ' Only status V counts as valid; every other letter, including an empty one, is stored
            ' as Inválido, with the portal's error list as history.
            If tipoDeOperador = "V" Then
                estadoGrande = "DOCUMENTO APROVADO!"
                estado = "Válido!"
            Else
                estadoGrande = "DOCUMENTO INVÁLIDO!"
                estado = "Inválido"
            End If

            Dim fra22 As String = "Sem observação"
            Dim codigoDaVenda As String = Venda.BUSCAR_CODIGO_VENDA_JALNEVAN_POR_VENDA_AGT(DOCUMENTNO)

            If FacturaItem.documentStatus <> "V" Then
                erros = ConsultarFacturaErro27.CONVERTER_LISTA_ERROS_EM_TEXTO27(FacturaItem.errorList)
                historico = erros
            End If

            Dim Funciona As Boolean = Venda.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(codigoDaVenda, DOCUMENTNO, estado, tipoDeOperador, historico)

            ' A failed local update still returns True after warning the user, so callers cannot
            ' tell it apart from success by the return value.
            If Funciona Then
                LISTAR_TODAS_VENDAS = True
            Else
                MessageBox.Show("Não foi possível actualizar os dados!")
                LISTAR_TODAS_VENDAS = True
            End If
        Else
            LISTAR_TODAS_VENDAS = False
            ' The message includes the raw JSON reply exactly as returned by OBTER_ESTADO1.
            MessageBox.Show("Nenhum documento encontrado." & vbNewLine & "RESPOSTA JSON:" & vbNewLine & vbNewLine & reposta)
            Dim fff As String = "Não foi possível efectuar a solicitação."

        End If

    End Function


End Module
