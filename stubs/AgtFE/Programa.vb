' Stand-in for the tax authority's e-invoicing API (the hosts in 002 Chave.vb), for tests and tries
' on this machine only. It serves, on 127.0.0.1, the five endpoints the program calls, with Basic
' authentication: consultarNIF/v5/obter (from contribuintes.txt), fe/v1/solicitarSerie,
' fe/v1/listarSeries, fe/v1/registarFactura and fe/v1/obterEstado. It checks each request's fields
' and the form of its RS256 compact JWS signatures (not the keys), keeps in memory the series it
' grants (type, year, order and the N or C asked for, as FT202601N) and the documents it receives,
' and answers their state: V, or E (rejected) with the errors found.
' Use: mono AgtFE.exe [port]   (or the AGT_FE_PORTA environment variable; default 8381).
' AGT_FE_UTILIZADOR and AGT_FE_SENHA, when set, are the only credentials accepted.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

Module Programa
    Private ReadOnly Series As New List(Of JObject)
    Private ReadOnly Pedidos As New Dictionary(Of String, JObject)
    Private ReadOnly Contribuintes As New Dictionary(Of String, String())

    Sub Main(args As String())
        Dim Porta As String = If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("AGT_FE_PORTA"), "8381"))
        For Each Linha In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "contribuintes.txt"))
            If Linha.Length > 0 AndAlso Not Linha.StartsWith("#") Then Contribuintes(Linha.Split(";"c)(0)) = Linha.Split(";"c)
        Next
        Dim Servidor As New HttpListener
        Servidor.Prefixes.Add("http://127.0.0.1:" & Porta & "/")
        Servidor.Prefixes.Add("http://localhost:" & Porta & "/")
        Servidor.Start()
        Console.WriteLine("AgtFE em http://127.0.0.1:" & Porta & "/sigt/")
        While True
            Dim Contexto = Servidor.GetContext()
            Try
                ATENDER(Contexto)
            Catch ex As Exception
                RESPONDER(Contexto, 500, New JObject(New JProperty("errorList", New JArray(ERRO("E99", ex.Message)))))
            End Try
        End While
    End Sub

    Private Sub ATENDER(Contexto As HttpListenerContext)
        If Not AUTENTICADO(Contexto.Request.Headers("Authorization")) Then
            RESPONDER(Contexto, 401, New JObject(New JProperty("errorList", New JArray(ERRO("E401", "Autenticação Basic inválida")))))
            Return
        End If
        Dim Caminho = Contexto.Request.Url.AbsolutePath
        If Caminho = "/sigt/contribuinte/consultarNIF/v5/obter" Then
            CONSULTAR_NIF(Contexto)
            Return
        End If
        Dim Pedido As JObject
        Try
            Using Leitor As New StreamReader(Contexto.Request.InputStream, Encoding.UTF8)
                Pedido = JObject.Load(New Newtonsoft.Json.JsonTextReader(Leitor) With {.DateParseHandling = Newtonsoft.Json.DateParseHandling.None})
            End Using
        Catch ex As Exception
            RESPONDER(Contexto, 400, New JObject(New JProperty("errorList", New JArray(ERRO("E00", "JSON inválido: " & ex.Message)))))
            Return
        End Try
        Select Case Caminho
            Case "/sigt/fe/v1/solicitarSerie" : RESPONDER(Contexto, 200, SOLICITAR_SERIE(Pedido))
            Case "/sigt/fe/v1/listarSeries" : RESPONDER(Contexto, 200, LISTAR_SERIES(Pedido))
            Case "/sigt/fe/v1/registarFactura" : RESPONDER(Contexto, 200, REGISTAR_FACTURA(Pedido))
            Case "/sigt/fe/v1/obterEstado" : RESPONDER(Contexto, 200, OBTER_ESTADO(Pedido))
            Case Else : RESPONDER(Contexto, 404, New JObject(New JProperty("errorList", New JArray(ERRO("E404", "Recurso não encontrado: " & Caminho)))))
        End Select
    End Sub

    Private Function AUTENTICADO(Cabecalho As String) As Boolean
        If Cabecalho Is Nothing OrElse Not Cabecalho.StartsWith("Basic ") Then Return False
        Dim Partes As String()
        Try
            Partes = Encoding.UTF8.GetString(Convert.FromBase64String(Cabecalho.Substring(6))).Split(New Char() {":"c}, 2)
        Catch ex As FormatException
            Return False
        End Try
        If Partes.Length < 2 OrElse Partes(0) = "" OrElse Partes(1) = "" Then Return False
        Dim Utilizador = Environment.GetEnvironmentVariable("AGT_FE_UTILIZADOR")
        Dim Senha = Environment.GetEnvironmentVariable("AGT_FE_SENHA")
        Return (Utilizador Is Nothing OrElse Utilizador = Partes(0)) AndAlso (Senha Is Nothing OrElse Senha = Partes(1))
    End Function

    Private Sub CONSULTAR_NIF(Contexto As HttpListenerContext)
        Dim Nif = Contexto.Request.QueryString("numeroDocumento")
        If Contexto.Request.QueryString("tipoDocumento") <> "NIF" OrElse Nif Is Nothing OrElse Not Contribuintes.ContainsKey(Nif) Then
            RESPONDER(Contexto, 404, New JObject(New JProperty("ObterContribuinte", New JObject(New JProperty("mensagem", "Contribuinte não encontrado")))))
            Return
        End If
        Dim C = Contribuintes(Nif)
        Dim Contribuinte As New JObject(New JProperty("numeroNIF", C(0)), New JProperty("nome", C(1)), New JProperty("tipoContribuinte", C(2)),
                                        New JProperty("estadoContribuinte", C(3)), New JProperty("regimeIva", C(4)), New JProperty("indicadorNaoResidente", C(5)))
        RESPONDER(Contexto, 200, New JObject(New JProperty("ObterContribuinte", New JObject(New JProperty("mensagem", "Contribuinte encontrado"), New JProperty("contribuinte", Contribuinte)))))
    End Sub

    Private Function SOLICITAR_SERIE(Pedido As JObject) As JObject
        Dim Erros = ERROS_COMUNS(Pedido, True)
        OBRIGATORIO(Pedido, Erros, "seriesYear", "^\d{4}$")
        OBRIGATORIO(Pedido, Erros, "documentType", "^[A-Z]{2}$")
        OBRIGATORIO(Pedido, Erros, "establishmentNumber", ".")
        OBRIGATORIO(Pedido, Erros, "seriesContingencyIndicator", "^[NC]$")
        VERIFICAR_JWS(Pedido, Erros, "jwsSignature", "taxRegistrationNumber", "seriesYear", "documentType")
        If Erros.Count > 0 Then Return New JObject(New JProperty("resultCode", 0), New JProperty("errorList", Erros))
        Dim Nif = CStr(Pedido("taxRegistrationNumber"))
        Dim Ano = CStr(Pedido("seriesYear"))
        Dim Tipo = CStr(Pedido("documentType"))
        Dim Ordem = Series.Where(Function(s) CStr(s("nif")) = Nif AndAlso CStr(s("seriesYear")) = Ano AndAlso CStr(s("documentType")) = Tipo).Count() + 1
        Dim Serie As New JObject(New JProperty("id", CStr(Series.Count + 1)), New JProperty("seriesCode", Tipo & Ano & Ordem.ToString("00") & CStr(Pedido("seriesContingencyIndicator"))),
                                 New JProperty("seriesYear", Ano), New JProperty("seriesStatus", "A"), New JProperty("documentType", Tipo),
                                 New JProperty("establishmentNumber", CStr(Pedido("establishmentNumber"))),
                                 New JProperty("seriesCreationDate", Now.ToString("yyyy-MM-dd")), New JProperty("firstDocumentCreated", ""),
                                 New JProperty("lastDocumentCreated", ""), New JProperty("firstDocumentNumber", "1"), New JProperty("invoicingMethod", "FESF"),
                                 New JProperty("nif", Nif), New JProperty("nome", If(Contribuintes.ContainsKey(Nif), Contribuintes(Nif)(1), "")),
                                 New JProperty("dataAdesao", Now.ToString("yyyy-MM-dd")), New JProperty("tipoAdesao", "FE"))
        Series.Add(Serie)
        Dim Resultado As New JObject(New JProperty("seriesCode", Serie("seriesCode")), New JProperty("authorizedQuantity", "10000"),
                                     New JProperty("firstDocumentNo", "1"), New JProperty("lastDocumentNo", "10000"))
        Return New JObject(New JProperty("resultCode", 1), New JProperty("errorList", New JArray()), New JProperty("seriesFEResult", Resultado))
    End Function

    Private Function LISTAR_SERIES(Pedido As JObject) As JObject
        Dim Erros = ERROS_COMUNS(Pedido, False)
        VERIFICAR_JWS(Pedido, Erros, "jwsSignature", "taxRegistrationNumber")
        If Erros.Count > 0 Then Return New JObject(New JProperty("resultCode", "0"), New JProperty("errorList", Erros))
        Dim Lista = Series.Where(Function(s) CStr(s("nif")) = CStr(Pedido("taxRegistrationNumber")) AndAlso
                                     (Pedido("seriesYear") Is Nothing OrElse CStr(s("seriesYear")) = CStr(Pedido("seriesYear"))) AndAlso
                                     (Pedido("documentType") Is Nothing OrElse CStr(s("documentType")) = CStr(Pedido("documentType")))).ToList()
        Return New JObject(New JProperty("resultCode", "1"), New JProperty("seriesResultCount", CStr(Lista.Count)), New JProperty("seriesInfo", New JArray(Lista)))
    End Function

    Private Function REGISTAR_FACTURA(Pedido As JObject) As JObject
        Dim Erros = ERROS_COMUNS(Pedido, True)
        Dim Documentos = TryCast(Pedido("documents"), JArray)
        If Documentos Is Nothing OrElse Documentos.Count = 0 Then
            Erros.Add(ERRO("E01", "documents: é obrigatório"))
        ElseIf CStr(Pedido("numberOfEntries")) <> CStr(Documentos.Count) Then
            Erros.Add(ERRO("E02", "numberOfEntries: difere do número de documentos (" & Documentos.Count & ")"))
        End If
        If Erros.Count > 0 Then Return New JObject(New JProperty("errorList", Erros))
        Dim Nif = CStr(Pedido("taxRegistrationNumber"))
        Dim Estados As New JArray
        For Each Documento As JObject In Documentos
            Dim ErrosDoc As New JArray
            OBRIGATORIO(Documento, ErrosDoc, "documentNo", ".")
            OBRIGATORIO(Documento, ErrosDoc, "documentType", "^[A-Z]{2}$")
            OBRIGATORIO(Documento, ErrosDoc, "buyerTaxRegistrationNumber", ".")
            VERIFICAR_JWS(Documento, ErrosDoc, "jwsDocumentSignature")
            Dim Numero = CStr(Documento("documentNo"))
            If Numero IsNot Nothing AndAlso Not Series.Any(Function(s) CStr(s("nif")) = Nif AndAlso Numero.Contains(CStr(s("seriesCode")))) Then
                ErrosDoc.Add(ERRO("E08", "documentNo: a série não foi atribuída a este contribuinte"))
            End If
            Dim Linhas = TryCast(Documento("lines"), JArray)
            If Linhas Is Nothing OrElse Linhas.Count = 0 Then ErrosDoc.Add(ERRO("E01", "lines: é obrigatório"))
            For Each Linha As JObject In If(Linhas, New JArray())
                If Linha("productCode") Is Nothing OrElse Linha("quantity") Is Nothing OrElse Linha("unitPrice") Is Nothing Then
                    ErrosDoc.Add(ERRO("E01", "lines[" & CStr(Linha("lineNumber")) & "]: productCode, quantity e unitPrice são obrigatórios"))
                End If
            Next
            For Each E As JObject In ErrosDoc
                E("documentNo") = Numero
            Next
            Estados.Add(New JObject(New JProperty("documentNo", Numero), New JProperty("documentStatus", If(ErrosDoc.Count = 0, "V", "E")),
                                    New JProperty("errorList", ErrosDoc), New JProperty("document", Documento)))
        Next
        ' A request number of 17 digits, as the portal's (the time and the order of the request).
        Dim IdPedido = Now.ToString("yyMMddHHmmss") & (Pedidos.Count + 1).ToString("D5")
        Pedidos(IdPedido) = New JObject(New JProperty("nif", Nif), New JProperty("documents", Estados))
        Return New JObject(New JProperty("requestID", IdPedido), New JProperty("errorList", New JArray()))
    End Function

    Private Function OBTER_ESTADO(Pedido As JObject) As JObject
        Dim Erros = ERROS_COMUNS(Pedido, True)
        Dim IdPedido = CStr(Pedido("requestID"))
        If IdPedido Is Nothing OrElse Not Pedidos.ContainsKey(IdPedido) OrElse CStr(Pedidos(IdPedido)("nif")) <> CStr(Pedido("taxRegistrationNumber")) Then
            Erros.Add(ERRO("E10", "requestID: pedido desconhecido para este contribuinte"))
        End If
        If Erros.Count > 0 Then Return New JObject(New JProperty("requestID", IdPedido), New JProperty("requestErrorList", Erros))
        Dim Lista As New JArray
        For Each Estado As JObject In Pedidos(IdPedido)("documents")
            Lista.Add(New JObject(New JProperty("documentNo", Estado("documentNo")), New JProperty("documentStatus", Estado("documentStatus")), New JProperty("errorList", Estado("errorList"))))
        Next
        Dim Invalidos = Lista.Any(Function(d) CStr(d("documentStatus")) <> "V")
        Return New JObject(New JProperty("requestID", IdPedido), New JProperty("resultCode", If(Invalidos, "1", "0")),
                           New JProperty("documentStatusList", Lista), New JProperty("requestErrorList", New JArray()), New JProperty("successRequestID", IdPedido))
    End Function

    ''' <summary>The fields every request carries, and the software's signature.</summary>
    Private Function ERROS_COMUNS(Pedido As JObject, ComUUID As Boolean) As JArray
        Dim Erros As New JArray
        OBRIGATORIO(Pedido, Erros, "schemaVersion", ".")
        If ComUUID Then OBRIGATORIO(Pedido, Erros, "submissionUUID", ".")
        OBRIGATORIO(Pedido, Erros, "taxRegistrationNumber", "^[0-9A-Z]{9,14}$")
        OBRIGATORIO(Pedido, Erros, "submissionTimeStamp", "^\d{4}-\d{2}-\d{2}T\d{2}:\d{2}:\d{2}")
        Dim Software = TryCast(Pedido.SelectToken("softwareInfo"), JObject)
        If Software Is Nothing Then
            Erros.Add(ERRO("E01", "softwareInfo: é obrigatório"))
        Else
            For Each Campo In {"productId", "productVersion", "softwareValidationNumber"}
                If String.IsNullOrEmpty(CStr(Software.SelectToken("softwareInfoDetail." & Campo))) Then Erros.Add(ERRO("E01", "softwareInfoDetail." & Campo & ": é obrigatório"))
            Next
            VERIFICAR_JWS(Software, Erros, "jwsSoftwareSignature", "productId", "productVersion", "softwareValidationNumber")
        End If
        Return Erros
    End Function

    Private Sub OBRIGATORIO(Objecto As JObject, Erros As JArray, Campo As String, Padrao As String)
        Dim Valor = CStr(Objecto(Campo))
        If String.IsNullOrEmpty(Valor) Then
            Erros.Add(ERRO("E01", Campo & ": é obrigatório"))
        ElseIf Not Regex.IsMatch(Valor, Padrao) Then
            Erros.Add(ERRO("E03", Campo & ": formato inválido (" & Valor & ")"))
        End If
    End Sub

    ''' <summary>
    ''' A compact JWS: three base64url parts, a header with alg RS256, a JSON payload holding the
    ''' given claims, and a signature of at least 1024 bits. The key is not checked.
    ''' </summary>
    Private Sub VERIFICAR_JWS(Objecto As JObject, Erros As JArray, Campo As String, ParamArray Claims As String())
        Dim Jws = CStr(Objecto(Campo))
        Dim Partes = If(Jws, "").Split("."c)
        Try
            If Partes.Length <> 3 Then Throw New FormatException("não tem três partes")
            Dim Cabecalho = JObject.Parse(Encoding.UTF8.GetString(BASE64URL(Partes(0))))
            If CStr(Cabecalho("alg")) <> "RS256" Then Throw New FormatException("alg não é RS256")
            Dim Payload = JObject.Parse(Encoding.UTF8.GetString(BASE64URL(Partes(1))))
            For Each Claim In Claims
                If Payload(Claim) Is Nothing Then Throw New FormatException("falta " & Claim & " no payload")
            Next
            If BASE64URL(Partes(2)).Length < 128 Then Throw New FormatException("assinatura curta")
        Catch ex As Exception
            Erros.Add(ERRO("E05", Campo & ": JWS inválido (" & ex.Message & ")"))
        End Try
    End Sub

    Private Function BASE64URL(Texto As String) As Byte()
        If Not Regex.IsMatch(Texto, "^[A-Za-z0-9_-]+$") Then Throw New FormatException("não é base64url")
        Dim B64 = Texto.Replace("-"c, "+"c).Replace("_"c, "/"c)
        Return Convert.FromBase64String(B64.PadRight(B64.Length + (4 - B64.Length Mod 4) Mod 4, "="c))
    End Function

    Private Function ERRO(Id As String, Descricao As String) As JObject
        Return New JObject(New JProperty("idError", Id), New JProperty("descriptionError", Descricao))
    End Function

    Private Sub RESPONDER(Contexto As HttpListenerContext, Estado As Integer, Corpo As JObject)
        Dim Bytes = Encoding.UTF8.GetBytes(Corpo.ToString())
        Contexto.Response.StatusCode = Estado
        Contexto.Response.ContentType = "application/json; charset=utf-8"
        Contexto.Response.ContentLength64 = Bytes.Length
        Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Contexto.Response.Close()
    End Sub
End Module
