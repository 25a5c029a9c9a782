' Asks the tax service which document series a taxpayer already has, and maps the reply into
' objects. LISTAR_SERIES_DESTE_TIPO_DE_DOCUMENTO1 stamps the current time and has
' CRIAR_JSON_DE_LISTAR_SERIES271 build the signed request body. It then POSTs that body with Basic
' authentication and returns the raw reply text, which may be a success body, an error body or an
' exception message. CONVERTER_DE_JSON_PARA_OBJETO is called separately on that text to fill
' resultCode, seriesResultCount and the seriesInfo list.
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class SerieListagem27
    ''' <summary>
    ''' These properties are filled only by JSON deserialization; Newtonsoft turns numeric JSON
    ''' values into text for these String properties.
    ''' </summary>
    Public Property resultCode As String
    Public Property seriesResultCount As String
    Public Property seriesInfo As List(Of SerieInfoAGT)

    ''' <summary>
    ''' The result is always text for any failure reached inside the Try, so callers must inspect
    ''' the content rather than wait for an exception to detect a rejection.
    ''' </summary>
    Public Shared Function LISTAR_SERIES_DESTE_TIPO_DE_DOCUMENTO1(NifDaLoja50 As String, DataFormatoFE50 As String,
                                                                  seriesYear As String, documentType As String,
                                                                  establishmentNumber As String,
                                                                  ChaveprivadaProgramador50 As Object, ChaveprivadaLoja50 As String,
                                                                  seriesContingencyIndicator As String,
                                                                  URL50 As String, User50 As String, Senha50 As String, EstamosEmTexte50 As Boolean, EmDiagnostico50 As Boolean) As String
        ' Hour, minute and second are passed apart from the date, so milliseconds never reach the
        ' submission timestamp.
        Dim Agora As DateTime = Now
        Dim DataBoa As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Agora.Date, Agora.Hour, Agora.Minute, Agora.Second)
        Dim ChavePrivadaProdutor As String = ChaveprivadaProgramador50
        Dim ChavePrivadaLoja As String = ChaveprivadaLoja50
        Dim msgFE As String = DataBoa 'Data FE
        Dim msgDocumenType As String = documentType
        Dim msgSeriesContingencyIndicator As String = seriesContingencyIndicator
        Dim msgEstablishmentNumber As String = establishmentNumber

        ' Both keys reach the builder unchanged: the producer key signs the software block and the
        ' store key signs the taxpayer NIF.
        Dim strPedidoJSON = CRIAR_JSON_DE_LISTAR_SERIES271(NifDaLoja50, msgFE, seriesYear, msgDocumenType, msgEstablishmentNumber, ChavePrivadaProdutor, ChavePrivadaLoja, msgSeriesContingencyIndicator, EstamosEmTexte50, EmDiagnostico50)

        ' URL50 must be an http or https address, because the created request is assigned to an
        ' HttpWebRequest.
        Dim request As HttpWebRequest = WebRequest.Create(URL50)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Accept = "application/json"

        ' Credentials are the Base64 of the UTF-8 text user:password; for example, user a and
        ' password b give the header Basic YTpi.
        Dim creds As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(User50 & ":" & Senha50))
        request.Headers(HttpRequestHeader.Authorization) = "Basic " & creds

        Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(strPedidoJSON)

        ' ContentLength is the UTF-8 byte count, not the character count, and it must be set
        ' before the request stream is opened; an accented character such as ç counts as two
        ' bytes.
        request.ContentLength = byteArray.Length

        ' Opening and writing the stream sit outside the Try, so a connection failure here reaches
        ' the caller as a WebException instead of being returned as text.
        Using dataStream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
        End Using

        Dim Resposta As String
        ' GetResponse throws WebException for any non-success HTTP status, so the handler below is
        ' what returns the service's rejection details.
        Try
            Using response = DirectCast(request.GetResponse(), HttpWebResponse)
                Using reader = New StreamReader(response.GetResponseStream())
                    Resposta = reader.ReadToEnd()
                    Return Resposta
                End Using
            End Using
        Catch ex As WebException
            ' The error body is returned exactly like a success reply, so the HTTP status itself
            ' is lost to the caller.
            If ex.Response IsNot Nothing Then
                Using stream = New StreamReader(ex.Response.GetResponseStream())
                    Resposta = stream.ReadToEnd()
                    Return Resposta
                End Using
            Else
                ' Without any response, for example on a timeout while waiting for the reply, only
                ' the exception message is returned, and that text is not JSON.
                Return ex.Message
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds the indented JSON body for the listing request and makes no network call; schema,
    ''' product and certificate values come from ChaveLocal for the test or production setting
    ''' chosen by EstamosEmTexte50.
    ''' </summary>
    Public Shared Function CRIAR_JSON_DE_LISTAR_SERIES271(NifDaLoja50 As String, DataFormatoFE50 As String, seriesYear As String,
                                                          documentType As String,
                                                          establishmentNumber As String,
                                                          ChaveprivadaProgramador50 As Object,
                                                          ChaveprivadaLoja50 As String, seriesContingencyIndicator As String, EstamosEmTexte50 As Boolean, EmDiagnostico50 As Boolean) As String

        Dim DadosDaFE As New ChaveLocal
        DadosDaFE = ChaveLocal.SELECCIONAR_DADOS_DA_FE1(EstamosEmTexte50)

        Dim FESchemaVersionNo As String = DadosDaFE.VersaoDaAPI
        Dim msgFE As String = System.Guid.NewGuid().ToString 'Serve para identificar unicamente este JSON
        Dim msgTaxRegistrationNumber As String = NifDaLoja50
        Dim msgSubmissionTimeStamp As String = DataFormatoFE50
        Dim msgProductId As String = DadosDaFE.NomeDoAplicativo
        Dim msgProductVersion As String = DadosDaFE.VersaoDoAplicativo
        Dim msgSoftwareValidationNumber As String = DadosDaFE.NumeroCertificado
        ' The software signature depends only on the test flag and the producer key, not on any
        ' field of this request.
        Dim msgJwsSoftwareSignature As String = AssinaturaDigitalFE.ASSINAR_SOFTWARE(EstamosEmTexte50, ChaveprivadaProgramador50, EmDiagnostico50)
        ' The store signature covers only this hand-built compact text; NIF 123, for example,
        ' gives {"taxRegistrationNumber":"123"}. The NIF is concatenated without escaping, and the
        ' indentation of the final body does not change what was signed.
        Dim msgASSINATURA_commas_e_dois_pontos As String = "{""taxRegistrationNumber"":""" & msgTaxRegistrationNumber & """}"
        Dim msgJwsSignature As String = AssinaturaDigitalFE.ASSINATURA_GERAL1(msgASSINATURA_commas_e_dois_pontos, ChaveprivadaLoja50, EmDiagnostico50)
        If documentType.ToUpper = "TODOS" Then
            Dim LinhasDoJSON As JObject = New JObject(
                        New JProperty("schemaVersion", FESchemaVersionNo),
                        New JProperty("taxRegistrationNumber", msgTaxRegistrationNumber),
                        New JProperty("submissionTimeStamp", msgSubmissionTimeStamp),
                        New JProperty("seriesYear", seriesYear),
                        New JProperty("establishmentNumber", establishmentNumber),
                        New JProperty("jwsSignature", msgJwsSignature),
                        New JProperty("softwareInfo",
                            New JObject(New JProperty("softwareInfoDetail",
                                    New JObject(
                                    New JProperty("productId", msgProductId),
                                    New JProperty("productVersion", msgProductVersion),
                                    New JProperty("softwareValidationNumber", msgSoftwareValidationNumber))),
                                    New JProperty("jwsSoftwareSignature", msgJwsSoftwareSignature))))
            Return LinhasDoJSON.ToString(Formatting.Indented)
        Else

            ' Same body as above, with documentType placed between seriesYear and
            ' establishmentNumber; keys are serialized in the order the JProperty items are given
            ' here.
            Dim LinhasDoJSON As JObject = New JObject(
                        New JProperty("schemaVersion", FESchemaVersionNo),
                        New JProperty("taxRegistrationNumber", msgTaxRegistrationNumber),
                        New JProperty("submissionTimeStamp", msgSubmissionTimeStamp),
                        New JProperty("seriesYear", seriesYear),
                        New JProperty("documentType", documentType),
                        New JProperty("establishmentNumber", establishmentNumber),
                        New JProperty("jwsSignature", msgJwsSignature),
                        New JProperty("softwareInfo",
                            New JObject(New JProperty("softwareInfoDetail",
                                    New JObject(
                                    New JProperty("productId", msgProductId),
                                    New JProperty("productVersion", msgProductVersion),
                                    New JProperty("softwareValidationNumber", msgSoftwareValidationNumber))),
                                    New JProperty("jwsSoftwareSignature", msgJwsSoftwareSignature))))
            Return LinhasDoJSON.ToString(Formatting.Indented)
        End If
    End Function
    ''' <summary>
    ''' Any exception, such as the one raised by non-JSON text like a returned exception message,
    ''' yields a fresh instance whose properties are all Nothing, so callers should check resultCode
    ''' and seriesInfo before use.
    ''' </summary>
    Public Shared Function CONVERTER_DE_JSON_PARA_OBJETO(Json50 As String) As SerieListagem27
        Dim DadosRecebidos As New SerieListagem27
        Try
            DadosRecebidos = JsonConvert.DeserializeObject(Of SerieListagem27)(Json50)
        Catch ex As Exception
            DadosRecebidos = New SerieListagem27
        End Try
        Return DadosRecebidos
    End Function
End Class
