' Requests a new document series from the tax service and posts prepared invoice JSON to it.
' SOLICITAR_SERIE_DESTE_TIPO_DE_DOCUMENTO1 stamps the current time and has
' CRIAR_JSON_DE_SOLICITACAO271 build a body signed with both the producer key and the store key.
' It then POSTs that body with Basic authentication, and ENVIAR_FACTURAS_NA_AGT posts a body built
' elsewhere in the same way. Both return the reply as text, whether a success body, an error body
' or an exception message, so callers parse the content to learn the outcome.
Imports System
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class SolicitarSerie
    ''' <summary>
    ''' Ano80 is an Integer that travels to the builder as the seriesYear string, so even 0 becomes
    ''' "0" and seriesYear is always present in the body. ChaveProdutor50 is a String handed to an
    ''' Object parameter.
    ''' </summary>
    Public Shared Function SOLICITAR_SERIE_DESTE_TIPO_DE_DOCUMENTO1(EstamosEmTexte50 As Boolean, NifEmpresa50 As String, Ano80 As Integer,
                                                                    IdTipoDoc50 As String, Estabelecimento80 As String, Congest80 As String, Url50 As String, User50 As String,
                                                                    Senha50 As String, ChaveProdutor50 As String, ChaveEmpresa50 As String, EmDiagnostico50 As Boolean) As String

        Dim Agora As DateTime = Now
        ' Same clock-derived timestamp as the listing request, precise only to the second.
        Dim DataBoa As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Agora.Date, Agora.Hour, Agora.Minute, Agora.Second)

        ' The argument order differs from the listing builder: the test flag comes first, and the
        ' keys come before the series fields.
        Dim strPedidoJSON = CRIAR_JSON_DE_SOLICITACAO271(EstamosEmTexte50, NifEmpresa50, DataBoa, ChaveProdutor50, ChaveEmpresa50, Ano80, IdTipoDoc50, Estabelecimento80, Congest80, EmDiagnostico50)

        ' The transport matches the listing request: a POST of UTF-8 JSON with Basic credentials
        ' and a byte-count ContentLength set before the stream opens.
        Dim request As HttpWebRequest = WebRequest.Create(Url50)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Accept = "application/json"
        Dim creds As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(User50 & ":" & Senha50))
        request.Headers(HttpRequestHeader.Authorization) = "Basic " & creds

        Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(strPedidoJSON)

        request.ContentLength = byteArray.Length

        ' Errors while opening or writing this stream are outside the Try and reach the caller as
        ' a WebException.
        Using dataStream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
        End Using

        Dim Resposta As String
        Try
            Using response = DirectCast(request.GetResponse(), HttpWebResponse)
                Using reader = New StreamReader(response.GetResponseStream())
                    Resposta = reader.ReadToEnd()
                    Return Resposta
                End Using
            End Using
        Catch ex As WebException
            ' An HTTP error status still carries the service's body, which is returned as if it
            ' were a success reply.
            If ex.Response IsNot Nothing Then
                Using stream = New StreamReader(ex.Response.GetResponseStream())
                    Resposta = stream.ReadToEnd()
                    Return Resposta
                End Using
            Else
                Return ex.Message
            End If
        End Try

    End Function

    ''' <summary>
    ''' Unlike the listing body, this one carries a fresh submissionUUID on every call, so two calls
    ''' with identical arguments still produce different bodies.
    ''' </summary>
    Public Shared Function CRIAR_JSON_DE_SOLICITACAO271(EstamosEmTexte50 As Boolean, NifDaLoja50 As String, DataFormatoFE50 As String, ChaveprivadaProgramador50 As Object,
                                                        ChaveprivadaLoja50 As String, seriesYear As String, documentType As String, establishmentNumber As String, seriesContingencyIndicator As String, EmDiagnostico50 As Boolean) As String

        Dim DadosDaFE As New ChaveLocal
        DadosDaFE = ChaveLocal.SELECCIONAR_DADOS_DA_FE1(EstamosEmTexte50)

        Dim FESchemaVersionNo As String = DadosDaFE.VersaoDaAPI
        Dim msgFE As String = System.Guid.NewGuid().ToString 'Serve para identificar unicamente este JSON
        Dim msgTaxRegistrationNumber As String = NifDaLoja50
        Dim msgSubmissionTimeStamp As String = DataFormatoFE50
        Dim msgProductId As String = DadosDaFE.NomeDoAplicativo
        Dim msgProductVersion As String = DadosDaFE.VersaoDoAplicativo
        Dim msgSoftwareValidationNumber As String = DadosDaFE.NumeroCertificado
        Dim msgJwsSoftwareSignature As String = AssinaturaDigitalFE.ASSINAR_SOFTWARE(EstamosEmTexte50, ChaveprivadaProgramador50, EmDiagnostico50)
        Dim msgJwsSignature As String = ""
        ' The store signature is computed from the series fields as passed, before empty ones are
        ' dropped below, so ASSINATURA_DO_CLIENTE receives empty strings where the body will omit
        ' the key.
        msgJwsSignature = AssinaturaDigitalFE.ASSINATURA_DO_CLIENTE(msgTaxRegistrationNumber, seriesYear, documentType, establishmentNumber, seriesContingencyIndicator, ChaveprivadaLoja50, EmDiagnostico50)

        Dim LinhasDoJSON As JObject = New JObject(
                        New JProperty("schemaVersion", FESchemaVersionNo),
                        New JProperty("submissionUUID", msgFE),
                        New JProperty("taxRegistrationNumber", msgTaxRegistrationNumber),
                        New JProperty("submissionTimeStamp", msgSubmissionTimeStamp),
                        New JProperty("softwareInfo",
                            New JObject(New JProperty("softwareInfoDetail",
                                    New JObject(
                                    New JProperty("productId", msgProductId),
                                    New JProperty("productVersion", msgProductVersion),
                                    New JProperty("softwareValidationNumber", msgSoftwareValidationNumber))),
                                    New JProperty("jwsSoftwareSignature", msgJwsSoftwareSignature))))


        ' Optional keys are appended after softwareInfo only when non-empty; an empty
        ' establishmentNumber, for example, leaves that key out entirely. jwsSignature is always
        ' present and always comes before seriesContingencyIndicator.
        If Not String.IsNullOrEmpty(seriesYear) Then LinhasDoJSON.Add("seriesYear", seriesYear)
        If Not String.IsNullOrEmpty(documentType) Then LinhasDoJSON.Add("documentType", documentType)
        If Not String.IsNullOrEmpty(establishmentNumber) Then LinhasDoJSON.Add("establishmentNumber", establishmentNumber)
        LinhasDoJSON.Add("jwsSignature", msgJwsSignature)
        If Not String.IsNullOrEmpty(seriesContingencyIndicator) Then LinhasDoJSON.Add("seriesContingencyIndicator", seriesContingencyIndicator)

        Return LinhasDoJSON.ToString(Formatting.Indented)


    End Function


    ''' <summary>
    ''' Sends FichaeiroJSON50 byte for byte as given, without building or signing anything, so the
    ''' caller must supply a complete signed body.
    ''' </summary>
    Public Shared Function ENVIAR_FACTURAS_NA_AGT(FichaeiroJSON50 As String, Url50 As String, User50 As String,
                                             Senha50 As String) As String

        Dim request As HttpWebRequest = WebRequest.Create(Url50)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Accept = "application/json"

        Dim creds As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(User50 & ":" & Senha50))
        request.Headers(HttpRequestHeader.Authorization) = "Basic " & creds

        Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(FichaeiroJSON50)

        request.ContentLength = byteArray.Length

        Dim Resposta As String
        Try
            ' Here the stream write is inside the Try, so a WebException while connecting is
            ' returned as text instead of being thrown.
            Using dataStream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using
            Using response = DirectCast(request.GetResponse(), HttpWebResponse)
                Using reader = New StreamReader(response.GetResponseStream())
                    Resposta = reader.ReadToEnd()
                    Return Resposta
                End Using
            End Using
        Catch ex As WebException
            If ex.Response IsNot Nothing Then
                Using stream = New StreamReader(ex.Response.GetResponseStream())
                    Resposta = stream.ReadToEnd()
                    Return Resposta
                End Using
            Else
                ' Without a response object, only the exception message is returned, and that text
                ' is not JSON.
                Return ex.Message
            End If
        End Try

    End Function


End Class
