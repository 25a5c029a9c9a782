Imports System.Data.OleDb
Imports System.Net
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json
Imports System.Threading
Imports Torvalor
Imports Torvalor.ClienteServidor
Imports Torvalor.EmpresaGERAL
Imports Torvalor.Produto.ACCESS
Imports Torvalor.ACCESS
Imports Torvalor.Acesso.Produto
Imports Torvalor.UniversalForms
Imports Torvalor.RenletecRelatorios.RelatoriosVendas


''' <summary>
''' Windows Forms screen that runs a small JSON server over HTTP on port 8080. iniciar starts an
''' HttpListener and a background thread that runs EscutarRequisicoes. That loop maps each request
''' path to a handler and writes one UTF-8 reply per request. The sale routes go through
''' INICIAR_UMA_VENDA, ADICIONAR_NOVO_ITEM_NA_VENDA, FINALIZAR_UMA_VENDA and BUSCAR_FACTURA. Log
''' lines written from the worker thread reach lstLog through Invoke.
''' </summary>
Public Class FrmMonitorFACTURACAO

    ''' <summary>
    ''' Shared by the UI thread (start and stop buttons) and the worker thread; the worker loop ends
    ''' once IsListening is false or GetContext throws after Stop.
    ''' </summary>
    Private listener As HttpListener
    Private listenerThread As Thread
    Private CaminhoBD80 As String = "C:\Caminho\SeuBanco.accdb"
    ''' <summary>
    ''' Evaluated once when the form is constructed and used by ObterClientesJSON; the request loop
    ''' and the sale helpers fetch their own string from Navegacao instead.
    ''' </summary>
    Private ConnectionString80 As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()


    ''' <summary>
    ''' Returns at once while a listener is already listening, so the Load handler and the start
    ''' button can both call it without binding the port twice; after a stop, a fresh listener and
    ''' thread replace the stopped ones.
    ''' </summary>
    Private Sub iniciar()
        If listener IsNot Nothing AndAlso listener.IsListening Then Return

        listener = New HttpListener()
        ' The "+" wildcard accepts any host name on port 8080; on Windows, registering such a
        ' prefix without the needed rights makes Start throw HttpListenerException.
        listener.Prefixes.Add("http://+:8080/")
        listener.Start()

        listenerThread = New Thread(AddressOf EscutarRequisicoes)
        ' A background thread does not keep the process alive after Application.Exit.
        listenerThread.IsBackground = True
        listenerThread.Start()

        lstLog.Items.Add("Servidor iniciado em http://+:8080/")
    End Sub


    ''' <summary>
    ''' Serves requests one at a time on the worker thread, so a slow database call on one route
    ''' delays every other client until its reply has been written.
    ''' </summary>
    Private Sub EscutarRequisicoes()
        ' Read once per thread start, so a changed connection setting takes effect only after the
        ' server is stopped and started again.
        Dim STRINGdECONEXAO As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        While listener IsNot Nothing AndAlso listener.IsListening
            Dim context As HttpListenerContext
            Try
                ' Blocks until a request arrives; stopping the listener from the UI makes this
                ' throw, which is how the loop normally ends.
                context = listener.GetContext()
            Catch ex As HttpListenerException
                Exit While
            Catch ex As InvalidOperationException
                Exit While
            End Try
            Dim request = context.Request
            Dim response = context.Response
            ' Read before the response closes: under Mono the closed connection no longer has it.
            Dim remoto = request.RemoteEndPoint

            ' Matching ignores case and a trailing slash, so "/Ping/" becomes "/ping"; the query
            ' string is not part of AbsolutePath and never affects the route.
            Dim rota = request.Url.AbsolutePath.ToLower().TrimEnd("/"c)

            Dim resposta As String = ""

            ' Captura JSON se for POST
            Dim json As String = ""
            ' Only POST bodies are read, decoded with the charset the client declares; for GET,
            ' json stays "" and any route that deserializes it receives an empty string.
            If request.HttpMethod = "POST" Then
                Using reader As New StreamReader(request.InputStream, request.ContentEncoding)
                    json = reader.ReadToEnd()
                End Using
            End If


            ' Catches failures in routes that have no handler of their own (client, payment form
            ' and user lookups, and the sale helpers) and turns them into the same {"erro":...}
            ' shape, so one bad request does not end the loop.
            Try
            Select Case rota

                Case "/listarprodutos"

                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        Dim ListaDeProdutos = ClienteServidor.CriaJson.CRIAR_LISTA_DE_PRODUTOS(STRINGdECONEXAO)
                        resposta = ListaDeProdutos
                    Catch ex As Exception
                        ' Double quotes in the message become single quotes so the hand-built JSON
                        ' string stays well formed; the error travels in the body while the status
                        ' keeps its default.
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try


                Case "/ping"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        ' Fixed reply that lets clients check the server is reachable without
                        ' touching the database.
                        resposta = "{""online"":true,""mensagem"":""Servidor activo""}"
                    Catch ex As Exception
                        Dim msg = "No servidor: " & ex.Message.Replace("""", "'")
                        resposta = "{""online"":false,""mensagem"":""" & msg & """}"
                    End Try
                Case "/conectar"

                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        ' The handshake reply is a Resposta with "Sucesso" in both fields,
                        ' serialized by the shared class.
                        Dim sms As New ClienteServidor.Resposta
                        sms.Codigo = "Sucesso"
                        sms.Resposta = "Sucesso"
                        Dim payload = ClienteServidor.Resposta.CONVERTER_CLASSE_PARA_JSON(sms)
                        resposta = payload

                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try


                Case "/listarprodutosdavenda"

                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If
                    Try
                        Dim obj As New ClienteServidor.DadosListarProdutosDoCexto

                        ' The instance created with New is replaced by the deserialized one; its
                        ' CodigoVenda selects which sale's lines are listed.
                        obj = ClienteServidor.DadosListarProdutosDoCexto.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(json)

                        Dim ProdutosDafacura = ClienteServidor.CriaJson.CRIAR_LISTA_DE_DETALHES(STRINGdECONEXAO, obj.CodigoVenda)
                        resposta = ProdutosDafacura

                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try

                Case "/adicionaritemdevenda"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try

                        Dim obj As New ClienteServidor.BalcaoDetalheVenda
                        obj = ClienteServidor.BalcaoDetalheVenda.CONVERTER_JSON_PARA_OBJETO(json)
                        ' The first two characters of the sale code are passed on as the
                        ' document-type argument: a code "FR123" gives "FR", and a code shorter
                        ' than two characters is passed whole.
                        Dim _Pfixo As String = Microsoft.VisualBasic.Left(obj.CodigoVenda, 2)


                        ' CInt rounds the quantity to a whole number, so a fractional quantity is
                        ' not kept; text that is not numeric throws and comes back as erro.
                        Dim result As String = ADICIONAR_NOVO_ITEM_NA_VENDA(obj.TipoItem, _Pfixo, obj.CodigoVenda, obj.CodigoProduto, obj.NomeProduto, CInt(obj.Quantidade))
                        resposta = result

                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try


                Case "/listarnomesdeclientes"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        Dim ListaDeNomesDeClientes = ClienteServidor.CriaJson.CRIAR_JSON_DE_LISTA_DE_NOMES_DE_CLIENTES(STRINGdECONEXAO)
                        resposta = ListaDeNomesDeClientes
                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try

                Case "/listarnomesdeformasdepagamento"

                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        Dim ListaDeNomesDeformas = ClienteServidor.CriaJson.CRIAR_JSON_DE_LISTA_DE_NOMES_DE_formas(STRINGdECONEXAO)
                        resposta = ListaDeNomesDeformas
                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try

                Case "/listartodosclientes"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        Dim ListaDeNomesDeformas = ClienteServidor.CriaJson.LISTAR_CLIENTES27(STRINGdECONEXAO)
                        resposta = ListaDeNomesDeformas
                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try

                Case "/actualizarclientenavenda"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        ' The raw body is passed on unchanged; ACTUALIZAR_CLIENTE_NA_VENDA parses
                        ' it itself.
                        Dim Resultado = ClienteServidor.CriaJson.ACTUALIZAR_CLIENTE_NA_VENDA(STRINGdECONEXAO, json)
                        resposta = Resultado
                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try

                Case "/buscarumcliente"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    ' No inner Try here: a malformed body or a failed lookup falls through to the
                    ' outer handler.
                    Dim obj As New ClienteServidor.EnvioPadrao

                    obj = ClienteServidor.EnvioPadrao.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(json)

                    Dim resultado = ClienteServidor.CriaJson.BUSCAR_UM_CLIENTE(STRINGdECONEXAO, obj.CodigoEntidade)

                    resposta = resultado
                Case "/buscarumaformadepagamento"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Dim obj As New ClienteServidor.EnvioPadrao

                    obj = ClienteServidor.EnvioPadrao.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(json)

                    Dim resultado = ClienteServidor.CriaJson.BUSCAR_UMA_FORMA_DE_PAGAMENTO(STRINGdECONEXAO, obj.CodigoEntidade)

                    resposta = resultado


                Case "/autenticarse"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Dim obj As New ClienteServidor.EnvioPadrao

                    ' The same generic envelope is reused for login; CodigoEntidade and
                    ' NomeEntidade both go to BUSCAR_UM_UTILIZADOR, whose result is returned as it
                    ' stands.
                    obj = ClienteServidor.EnvioPadrao.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(json)

                    Dim resultado = ClienteServidor.CriaJson.BUSCAR_UM_UTILIZADOR(STRINGdECONEXAO, obj.CodigoEntidade, obj.NomeEntidade)

                    resposta = resultado
                Case "/finalizarvenda"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If
                    ' The body is either the sale's invoice JSON or the plain text "Vazio" when
                    ' confirmation fails.
                    resposta = FINALIZAR_UMA_VENDA(json)

                Case "/inicializarvenda"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    resposta = INICIAR_UMA_VENDA(json)

                Case "/buscarfacturajson"
                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    resposta = BUSCAR_FACTURA(json)

                Case "/listartodasvendas"

                    If request.HttpMethod = "POST" AndAlso json <> "" Then
                        Invoke(Sub() lstLog.Items.Add("JSON Recebido: " & json))
                    End If

                    Try
                        Dim ListaDeVendas As String = CStr(BalcaoVendaParaMenu.CRIAR_LISTA_JSON(json))
                        resposta = ListaDeVendas
                    Catch ex As Exception
                        resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
                    End Try

                Case Else
                    ' Only unknown paths set a status here; known routes keep the default status
                    ' even when their body carries erro.
                    response.StatusCode = 404
                    resposta = "{""erro"":""Rota não encontrada""}"

            End Select
            Catch ex As Exception
                resposta = "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
            End Try

            ' Resposta
            Try
                ' ContentLength64 must be the byte count, not the character count: "ação" has 4
                ' characters but 6 UTF-8 bytes.
                Dim buffer As Byte() = Encoding.UTF8.GetBytes(resposta)
                response.ContentType = "application/json"
                response.ContentEncoding = Encoding.UTF8
                response.ContentLength64 = buffer.Length
                ' StatusCode starts at 200 on HttpListenerResponse, so the 404 set above is kept
                ' and other replies keep 200.
                If response.StatusCode = 0 Then response.StatusCode = 200
                response.OutputStream.Write(buffer, 0, buffer.Length)
                ' Closing the output stream completes the response; a failed write, for example to
                ' a client that has gone, is swallowed so the loop moves on to the next request.
                response.OutputStream.Close()
            Catch ex As Exception
            End Try

            ' Log no servidor
            Invoke(Sub()
                       ' Runs on the UI thread, and Invoke blocks the worker until the list is
                       ' updated; remoto was captured before the response was closed, and TopIndex
                       ' scrolls to the newest entry.
                       lstLog.Items.Add($"[{DateTime.Now}] {remoto} -> {rota} | Método: {request.HttpMethod}")
                       lstLog.TopIndex = lstLog.Items.Count - 1
                   End Sub)
        End While
    End Sub


    ''' <summary>
    ''' The untyped parameter arrives as Object and is converted with CStr; the body's CodigoVenda
    ''' selects the stored invoice JSON, and any error reaches the router's outer handler.
    ''' </summary>
    Private Function BUSCAR_FACTURA(ByVal JsonBuscaFactura) As String
        Dim obj As New BalcaoBuscaVenda
        obj = BalcaoBuscaVenda.JSON_PARA_OBJECTO(CStr(JsonBuscaFactura))

        Dim Resultado As String = Venda.BUSCAR_FACTURA_JSON_DESTA_VENDA(obj.CodigoVenda)
        Return Resultado
    End Function
    ''' <summary>
    ''' Builds a one-entry list that puts the whole amount under a single payment form numbered 1,
    ''' with the form's code found by its name; Valor is stored as text through CStr, so it follows
    ''' the current culture (150.5 may become "150,5").
    ''' </summary>
    Private Function CRIAR_LISTA_DE_PAGAMENTOS(ByVal NomeForma50 As String, ByVal vALORpAGO50 As Double) As List(Of Pagamentos)
        Dim _NomeForma50 As String = NomeForma50
        Dim formaLOCAL As New FormasDepagamentoLocal
        formaLOCAL = FormasDepagamentoLocal.BUSCAR_UMA_FORMA_POR_NOME(_NomeForma50)

        Dim ListADepagamentos As New List(Of Pagamentos)
        Dim pAG As New Pagamentos
        With pAG
            .CodigoFormaPagamento = formaLOCAL.CodigoForma
            .NomeForma = _NomeForma50
            .Valor = CStr(vALORpAGO50)
            .Numeracao = CStr(1)
        End With
        ListADepagamentos.Add(pAG)
        Return ListADepagamentos
    End Function
    ''' <summary>
    ''' Deserializes the request, builds a ConcluirVenda, confirms it with the financial discount
    ''' through Venda.CONFIRMAR_VENDA_ACTUALIZANDO_A, and, when the confirmation returns a code
    ''' other than "Vazio", returns the sale's invoice JSON; otherwise it returns "Vazio".
    ''' </summary>
    Private Function FINALIZAR_UMA_VENDA(ByVal JSonRecebido50 As String) As String
        Dim ResposTasObj As New ConcluirVendaAPI
        ResposTasObj = ConcluirVendaAPI.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(JSonRecebido50)
        Dim _NomeDaFORMAdepag As String = ResposTasObj.NomeFormapagamento
        Dim _CodigoDaFORMAdepag As String = FormasDepagamentoLocal.BUSCAR_CODIGO_POR_NOME(_NomeDaFORMAdepag)
        Dim CodigoVenda50 As String = ResposTasObj.CodigoVenda
        ' CDate parses DataEnvio with the current culture; text it cannot parse throws
        ' InvalidCastException, which the router reports as erro.
        Dim DATA_ENVIO50 As Date = CDate(ResposTasObj.DataEnvio)
        Dim _D As Date = DateAndTime.Now.Date
        Dim _DateOUT As Date = DateAndTime.Now
        Dim Concluirvenda2 As New ConcluirVenda
        With Concluirvenda2
            .CodigoVendaSIGE = CodigoVenda50
            .CodigoTipoDocumento = ResposTasObj.CodigoTipoDocumento
            ' Text fields the request does not carry are filled with the literal "Vazio".
            .FormaDepagamentoXML = "Vazio"
            .MoedaXML = "Vazio"
            .OrderReferencesXML50 = "Vazio"
            .AcordosXMLXML = "Vazio"
            .ReferencesXML50 = "Vazio"
            .LocalEntrega_Aqui_Ali = "Vazio"
            .Data_Envio = DATA_ENVIO50
            Dim totalEmMercadoria As Double = 0
            ' As the sales screen's CALCULAR_VALORES_PAGO: an FR is paid now, the amount handed over
            ' going to its payment form's account; any other type leaves it all for later.
            Dim ValorEntregue As Double = CDbl(ResposTasObj.ValorEntregue)
            ' Example: type "FR", ValorEntregue 1000, a form whose Conta is "caixa", gives
            ' ValorCaixa 1000, ValorBanco 0 and ValorPrazo 0. Type "FT" gives 0, 0 and 1000. An FR
            ' form whose Conta is neither CAIXA nor BANCO leaves all three at 0.
            Dim Conta As String = If(.CodigoTipoDocumento = "FR", UCase(FormasDepagamentoLocal.BUSCAR_UMA_FORMA_POR_NOME(_NomeDaFORMAdepag).Conta), "")
            .ValorCaixa = If(Conta = "CAIXA", ValorEntregue, 0)
            .ValorBanco = If(Conta = "BANCO", ValorEntregue, 0)
            .ValorPrazo = If(.CodigoTipoDocumento = "FR", 0, ValorEntregue)
            .ValorPagoAgoraDuranteAvenda = .ValorCaixa + .ValorBanco

            .GlobalValorLiquidadoNaFactura = .ValorCaixa + .ValorBanco
            .ValorEntreGueParaAferirtroco = .ValorCaixa + .ValorBanco
            .CodigoMoeda = ResposTasObj.CodigoMoeda
            ' The exchange rate is fixed at 1 whatever CodigoMoeda says.
            .TaxaMoeda = 1
            .DOcumentoJSON = FacturacaoElectronica.Documento.CriarDocumentoFE(CodigoVenda50)
            ' The payments JSON takes the amount settled now, so a sale that is not FR records a
            ' single payment line of 0.
            .FormasDePagamentoJSON = Pagamentos.GERAR_JSON_PAGAMENTOS(CRIAR_LISTA_DE_PAGAMENTOS(_NomeDaFORMAdepag, .GlobalValorLiquidadoNaFactura))
        End With
        ' Parsed with CDbl in the current culture and passed to the confirmation as its own
        ' argument rather than stored on Concluirvenda2.
        Dim Desconto As Double = CDbl(ResposTasObj.DescontoFinanceiro)


        Dim CodigoVendaAGTConfirmado As String = "Vazio"
        Dim obj As New VendaConformacao
        obj = Venda.CONFIRMAR_VENDA_ACTUALIZANDO_A(Concluirvenda2, Desconto, True)
        Dim CodigoVendaAGT As String = obj.CodigoVendaAGT
        ' The "Vazio" check ignores case.
        If UCase(CodigoVendaAGT) <> "VAZIO" Then
            Dim VENDA_FACTURA_JSON As String = Venda.BUSCAR_FACTURA_JSON_DESTA_VENDA(CodigoVenda50)

            CodigoVendaAGTConfirmado = VENDA_FACTURA_JSON
        Else
            Dim MSG As String = "Não foi possível Concluir a Venda!" + ""
            ' BeginInvoke lets the worker thread continue without waiting for the dialog, so the
            ' reply is sent while the message box is still open.
            BeginInvoke(Sub() MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error))
        End If
        Return CodigoVendaAGTConfirmado
    End Function

    ''' <summary>
    ''' Opens a sale for the document type, client and user sent in the body. The cash register and
    ''' activity codes come from Navegacao, the point-of-sale type is always "P" and the third-party
    ''' fields are "Vazio". Returns a Resposta JSON carrying the new sale code with "Sucesso", or
    ''' "Vazio" with "Falha".
    ''' </summary>
    Private Function INICIAR_UMA_VENDA(ByVal JSonRecebido50 As String) As String
        Dim Dados As New DadosInicializarVenda
        Dados = DadosInicializarVenda.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(JSonRecebido50)
        Dim CodigoTipoDocumento As String = Dados.CodigoTipoDocumento
        Dim CodigoCliente As String = Dados.CodigoCliente
        Dim USername As String = Dados.Username
        Dim CodigocaixaGaeral As String = Navegacao.CodigocaixaGaeral
        Dim CodigocaixaIndividual As String = Navegacao.CodigocaixaIndividual
        Dim _TipoPdv As String = "P"
        Dim CodigoActividadeEconomicaAGT As String = Navegacao.CodigoActividadeEconomicaAGT
        Dim vENDApORtERCEIRO As String = "Vazio"
        Dim ClienteTerceiro As String = "Vazio"

        Dim CodigoVenda50 As String = Venda.INICIALIZAR_VENDA1(_TipoPdv, CodigoActividadeEconomicaAGT, CodigoCliente, USername, CodigocaixaGaeral, CodigocaixaIndividual, CodigoTipoDocumento, vENDApORtERCEIRO, ClienteTerceiro)

        Dim RespostaClass As New ClienteServidor.Resposta

        ' INICIALIZAR_VENDA1 reports failure with "Vazio" in any case.
        If UCase(CodigoVenda50) <> "VAZIO" Then

            RespostaClass.Codigo = CodigoVenda50
            RespostaClass.Resposta = "Sucesso"

        Else
            RespostaClass.Codigo = "Vazio"
            RespostaClass.Resposta = "Falha"
        End If
        Dim resposta As String = ClienteServidor.Resposta.CRIAR_RESPOSTA_JSON(RespostaClass.Resposta, RespostaClass.Codigo)


        Return resposta
    End Function

    ''' <summary>
    ''' Reads every row of Clientes into a list of two-key dictionaries and serializes it with
    ''' Json.NET, giving [{"CodigoCliente":"1","NomeCliente":"X"}]; a DBNull column becomes ""
    ''' through ToString.
    ''' </summary>
    Private Function ObterClientesJSON() As String

        Dim lista As New List(Of Dictionary(Of String, String))

        Using conn As New OleDbConnection(ConnectionString80)
            conn.Open()

            Dim cmd As New OleDbCommand("SELECT CodigoCliente, NomeCliente FROM Clientes", conn)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()

            While reader.Read()
                Dim cliente As New Dictionary(Of String, String)
                cliente("CodigoCliente") = reader("CodigoCliente").ToString()
                cliente("NomeCliente") = reader("NomeCliente").ToString()

                lista.Add(cliente)
            End While
        End Using

        Return JsonConvert.SerializeObject(lista)
    End Function

    ''' <summary>
    ''' Reduces stock first, which returns the lots consumed. The cost of goods sold is computed
    ''' from those lots, and the line is recorded through DetalheDevenda.ADICIONAR1 with the same
    ''' lots. The stock step must come first because its result feeds both later steps.
    ''' </summary>
    Private Function ADICIONAR_NOVO_ITEM_NA_VENDA(ByVal TipoItem50 As String, ByVal IdTipoDoc50 As String, ByVal IdVenda50 As String, ByVal Idproduto50 As String, ByVal NomeProduto50 As String, ByVal Quantidade50 As Integer) As String

        Dim ObjLIVRE As New ClienteServidor.BalcaoDetalheVenda

        ObjLIVRE.CodigoVenda = IdVenda50
        ObjLIVRE.Quantidade = CStr(Quantidade50)
        ObjLIVRE.NomeProduto = NomeProduto50
        ObjLIVRE.CodigoProduto = Idproduto50
        ObjLIVRE.CodigoItem = "Novo"
        Dim TipoItem As String = TipoItem50
        ' Passed through CBool, so the text "False" becomes the Boolean False.
        Dim vencido As String = "False"
        Dim DataEntrada As Date = DateAndTime.Now.Date

        Dim _Estoq As New Torvalor.EmpresaGERAL.Estoque(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim TipoDeRetirada As String = "Durante a venda"
        Dim ReduzirStock As Boolean = True
        Dim SalvarAlterações As Boolean = True
        Dim UsernameLogado16 As String = Navegacao.UsernameLogado
        Dim ITEMDEtALHESLOTEAMENTO As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)
        Dim CMVDestaVenda As Double = 0
        ' Saving and stock reduction are both enabled, and the user recorded is the one logged
        ' into this desktop session, not a user named in the request.
        ITEMDEtALHESLOTEAMENTO = _Estoq.REDUZIR_PRODUTOS_NO_STOCK(Navegacao.BUSCAR_STRING_DE_CONEXAO(), TipoItem, IdTipoDoc50, ObjLIVRE.CodigoProduto, CInt(ObjLIVRE.Quantidade), UsernameLogado16, TipoDeRetirada, SalvarAlterações, ReduzirStock)


        Dim _CMVcalculado As New Torvalor.EmpresaGERAL.LoteamentoCALC(ITEMDEtALHESLOTEAMENTO)
        ' The cost is handed to ADICIONAR1 as text through CStr, so its decimal separator follows
        ' the current culture.
        CMVDestaVenda = _CMVcalculado.CMV
        Dim ErroAdicionarArtigov As String = "Vazio"

        ErroAdicionarArtigov = DetalheDevenda.ADICIONAR1(ObjLIVRE.CodigoVenda, CBool(vencido), ObjLIVRE.CodigoProduto, CDbl(ObjLIVRE.Quantidade), CStr(CMVDestaVenda), DataEntrada, ITEMDEtALHESLOTEAMENTO)

        Dim RespostaClass As New ClienteServidor.Resposta

        ' A non-"Vazio" return from ADICIONAR1 goes into Codigo with "Sucesso"; "Vazio" in any
        ' case reports "Falha".
        If UCase(ErroAdicionarArtigov) <> "VAZIO" Then

            RespostaClass.Codigo = ErroAdicionarArtigov
            RespostaClass.Resposta = "Sucesso"

        Else
            RespostaClass.Codigo = "Vazio"
            RespostaClass.Resposta = "Falha"
        End If
        Dim resposta As String = ClienteServidor.Resposta.CRIAR_RESPOSTA_JSON(RespostaClass.Resposta, RespostaClass.Codigo)


        Return resposta

    End Function

    Private Sub PREPARAR_AMBIENTE()
        ' The local IP is shown so client devices know which address to call on port 8080.
        Dim IP As String = Torvalor.JalviZa.Hardware.OBTER_IP_LOCAL()

        legendaEnderecoIP.Text = IP
    End Sub

    Private Sub FrmMonitorFACTURACAO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PREPARAR_AMBIENTE()
        ' The server starts as soon as the form loads, with no click needed.
        iniciar()
    End Sub

    Private Sub botaoSairDoAplicativo_Click(sender As Object, e As EventArgs) Handles botaoSairDoAplicativo.Click


        Dim resposta As DialogResult = MessageBox.Show("Tem certeza de que deseja sair do aplicativo?",
                                                       "Confirmação de reinício!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If resposta = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub botaoIniciarServidor1_Click(sender As Object, e As EventArgs) Handles botaoIniciarServidor1.Click
        iniciar()
    End Sub

    Private Sub botaoPararServidor1_Click(sender As Object, e As EventArgs) Handles botaoPararServidor1.Click
        If listener IsNot Nothing AndAlso listener.IsListening Then
            ' Stop makes GetContext throw on the worker thread, which ends its loop; a later start
            ' builds a new listener and thread.
            listener.Stop()
            lstLog.Items.Add("Servidor parado")
        End If
    End Sub

    ''' <summary>
    ''' Posts the JSON as UTF-8 and returns the response body as text; a status that is not a
    ''' success makes GetResponseAsync throw WebException instead of returning the body.
    ''' </summary>
    Public Async Function EnviarDadosAsync(url As String, jsonData As String) As Task(Of String)
        Dim pedido As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        pedido.Method = "POST"
        pedido.ContentType = "application/json; charset=utf-8"
        Dim dados As Byte() = Encoding.UTF8.GetBytes(jsonData)
        ' The byte count of the UTF-8 encoding is set before the request stream is opened.
        pedido.ContentLength = dados.Length

        Using fluxo As Stream = Await pedido.GetRequestStreamAsync()
            Await fluxo.WriteAsync(dados, 0, dados.Length)
        End Using

        Using respostaWeb As HttpWebResponse = CType(Await pedido.GetResponseAsync(), HttpWebResponse)
            Using leitor As New StreamReader(respostaWeb.GetResponseStream(), Encoding.UTF8)
                Return Await leitor.ReadToEndAsync()
            End Using
        End Using
    End Function


    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        ' Closes this form without the confirmation that the exit button asks for.
        Me.Close()
    End Sub
End Class
