' Asks the electronic-invoicing service for the status of the documents tied to a request ID and
' turns the reply into objects. OBTER_ESTADO1 gathers application data from ChaveLocal and a
' software signature from AssinaturaDigitalFE. It builds the body with
' CRIAR_JSON_OBTER_ESTADO_SEM_W_SIGNATURE11, posts it and hands back the raw reply text.
' CONVERTER_DE_JSON_PARA_OBJETO then parses that text into ConsultarFactura27, whose document and
' error lists use ConsultarFacturaDOCUMENTO27 and ConsultarFacturaErro27. The two shared functions
' on ConsultarFacturaErro27 render those error lists as readable lines.
Imports Torvalor
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net

Public Class ConsultarFactura27
    Public Property requestID As String
    Public Property resultCode As String
    Public Property taxRegistrationNumber As String
    ''' <summary>
    ''' Holds the per-document status entries from the reply. After CONVERTER_DE_JSON_PARA_OBJETO it
    ''' keeps only entries that have a documentNo.
    ''' </summary>
    Public Property documentStatusList As List(Of ConsultarFacturaDOCUMENTO27)
    Public Property requestErrorList As List(Of ConsultarFacturaErro27)
    Public Property successRequestID As String

    ''' <summary>
    ''' Returns the service's reply body as a string whether the call succeeded or failed with an
    ''' HTTP error status, so the caller must parse it to learn the outcome. Only when no reply
    ''' arrived at all does it return the exception message, which is plain text rather than JSON.
    ''' </summary>
    Public Shared Function OBTER_ESTADO1(ByVal EstamosEmTexte50 As Boolean,
                                         ByVal vERSAOdOeSQUEMA50 As String,
                                         ByVal UUDD80 As String,
                                         ByVal IdRequest80 As String,
                                         ByVal NifEmpresa50 As String,
                                         ByVal Ano80 As Integer,
                                         ByVal IdTipoDoc50 As String,
                                         ByVal Estabelecimento80 As String,
                                         ByVal Congest80 As String,
                                         ByVal Url50 As String,
                                         ByVal User50 As String,
                                         ByVal Senha50 As String,
                                         ByVal ChaveProdutor50 As String,
                                         ByVal ChaveEmpresa50 As String,
                                         ByVal EmDiagnostico50 As Boolean) As String

        Dim TT As String
        Dim Agora As DateTime = Now
        ' The submission time stamp comes from the local clock. It is truncated to whole seconds,
        ' because only the date, hour, minute and second are passed on.
        Dim FusoHorarioTT = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Agora.Date, Agora.Hour, Agora.Minute, Agora.Second)
        Dim ObjCLV As New ChaveLocal
        ' Product id, version and validation number are read from the ChaveLocal record selected
        ' by EstamosEmTexte50.
        ObjCLV = ChaveLocal.SELECCIONAR_DADOS_DA_FE1(EstamosEmTexte50)
        Dim ProductId50 As String = ObjCLV.NomeDoAplicativo
        Dim ProductVersion50 As String = ObjCLV.VersaoDoAplicativo
        Dim SoftwareValidationNumber50 As String = ObjCLV.NumeroCertificado

        Dim JwsSoftwareSignature50 As String = AssinaturaDigitalFE.ASSINAR_SOFTWARE(EstamosEmTexte50, ChaveProdutor50, EmDiagnostico50)

        ' The request fields come from the arguments and from the values gathered above.
        ' IdRequest80 becomes requestID and UUDD80 becomes submissionUUID.
        Dim JsonEnviar As String = CRIAR_JSON_OBTER_ESTADO_SEM_W_SIGNATURE11(vERSAOdOeSQUEMA50,
                                                                       UUDD80,
                                                                       NifEmpresa50,
                                                                       FusoHorarioTT,
                                                                       ProductId50,
                                                                       ProductVersion50,
                                                                       SoftwareValidationNumber50,
                                                                       JwsSoftwareSignature50,
                                                                       IdRequest80)




        Dim request As HttpWebRequest = DirectCast(System.Net.WebRequest.Create(Url50), Net.HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Accept = "application/json"

        'añadimos el usuario y la senha en la header de la solicitacao
        Dim authInfo As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(User50 & ":" & Senha50))
        ' Uses Basic authentication. For user "a" and password "b", the UTF-8 bytes of "a:b"
        ' encode to "YTpi", giving the header "Basic YTpi".
        request.Headers(Net.HttpRequestHeader.Authorization) = "Basic " & authInfo
        Dim postBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(JsonEnviar)
        ' ContentLength is the UTF-8 byte count, not the character count, so an accented character
        ' such as "ç" counts as two bytes.
        request.ContentLength = postBytes.Length

        'Enviamos para o webservice
        Using stream As Stream = request.GetRequestStream()
            stream.Write(postBytes, 0, postBytes.Length)
        End Using

        Try
            'Recebemos a resposta
            Using response As HttpWebResponse = DirectCast(request.GetResponse(), Net.HttpWebResponse)
                'vemos se a resposta da solicitacao
                Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                    TT = reader.ReadToEnd()
                    Return TT
                End Using
            End Using
        Catch ex As WebException
            'Se retorna error mostramos o error
            If ex.Response IsNot Nothing Then
                ' An HTTP error status raises WebException but still carries the service's
                ' response body, which is returned the same way as a normal reply.
                Using reader As New StreamReader(ex.Response.GetResponseStream())
                    TT = reader.ReadToEnd()
                    Return TT
                End Using
            Else
                Return ex.Message
            End If
        End Try

    End Function
    ''' <summary>
    ''' Produces indented JSON with schemaVersion, submissionUUID, taxRegistrationNumber,
    ''' submissionTimeStamp, a softwareInfo object and requestID. The softwareInfo object holds
    ''' softwareInfoDetail and jwsSoftwareSignature.
    ''' </summary>
    Public Shared Function CRIAR_JSON_OBTER_ESTADO_SEM_W_SIGNATURE11(ByVal SchemaVersion50 As String,
                                                  ByVal SubmissionUUID50 As String,
                                                  ByVal TaxRegistrationNumber50 As String,
                                                  ByVal SubmissionTimeStamp50 As String,
                                                  ByVal ProductId50 As String,
                                                  ByVal ProductVersion50 As String,
                                                  ByVal SoftwareValidationNumber50 As String,
                                                  ByVal JwsSoftwareSignature50 As String,
                                                  ByVal RequestID50 As String) As String

        Dim SchemaVersion60 As String = SchemaVersion50
        Dim SubmissionUUID60 As String = SubmissionUUID50
        Dim TaxRegistrationNumber60 As String = TaxRegistrationNumber50
        Dim SubmissionTimeStamp60 As String = SubmissionTimeStamp50
        Dim ProductId60 As String = ProductId50
        Dim ProductVersion60 As String = ProductVersion50
        Dim SoftwareValidationNumber60 As String = SoftwareValidationNumber50
        Dim JwsSoftwareSignature60 As String = JwsSoftwareSignature50
        Dim RequestID60 As String = RequestID50

        Dim Json60 As New JObject(New JProperty("schemaVersion", SchemaVersion60),
                                New JProperty("submissionUUID", SubmissionUUID60),
                                New JProperty("taxRegistrationNumber", TaxRegistrationNumber60),
                                New JProperty("submissionTimeStamp", SubmissionTimeStamp60),
                                New JProperty("softwareInfo", New JObject(New JProperty("softwareInfoDetail", New JObject(
                                                                          New JProperty("productId", ProductId60),
                                                                          New JProperty("productVersion", ProductVersion60),
                                                                          New JProperty("softwareValidationNumber", SoftwareValidationNumber60))),
                                                                          New JProperty("jwsSoftwareSignature", JwsSoftwareSignature60))),
                                New JProperty("requestID", RequestID60))

        ' Adds the same signature to the root object after requestID, so it appears both at the
        ' top level and inside softwareInfo.
        Json60.Add("jwsSoftwareSignature", JwsSoftwareSignature60)

        Dim OBJT_JSON As String = Json60.ToString(Formatting.Indented).ToString

        Return OBJT_JSON

    End Function
    Public Shared Function CONVERTER_DE_JSON_PARA_OBJETO(ByVal Json50 As String) As ConsultarFactura27
        ' Input that is empty or only whitespace returns Nothing without any parsing.
        If String.IsNullOrWhiteSpace(Json50) Then Return Nothing

        ' An array holding a single empty string, [""], is rewritten as [] before parsing. This
        ' gives list properties such as requestErrorList no elements rather than a string element.
        Dim limpJson As String = Json50.Replace("[""""]", "[]")
        Dim objT As ConsultarFactura27 = JsonConvert.DeserializeObject(Of ConsultarFactura27)(limpJson)

        ' Isola apenas os documentos que realmente existem (com documentNo preenchido)
        If objT IsNot Nothing AndAlso objT.documentStatusList IsNot Nothing Then
            ' Drops null entries and entries without a documentNo, so each remaining element names
            ' a document.
            objT.documentStatusList = objT.documentStatusList.
            Where(Function(x) x IsNot Nothing AndAlso Not String.IsNullOrEmpty(x.documentNo)).ToList()
        End If

        Return objT
    End Function

End Class

Public Class ConsultarFacturaDOCUMENTO27
    Public Property documentNo As String
    Public Property documentStatus As String
    Public Property errorList As List(Of ConsultarFacturaErro27)

End Class
Public Class ConsultarFacturaErro27
    Public Property idError As String
    Public Property descriptionError As String

    ''' <summary>
    ''' Formats each non-null error as "[id] - description". A Nothing list gives an empty list,
    ''' never Nothing.
    ''' </summary>
    Public Shared Function CONVERTER_LISTA_ERROS_EM_LISTA_DE_STRING(ByVal Erros50 As List(Of ConsultarFacturaErro27)) As List(Of String)
        Dim LS As New List(Of String)

        If Erros50 Is Nothing Then Return LS

        For Each erro In Erros50
            If erro IsNot Nothing Then
                Dim err As String = "[" & erro.idError & "] - " & erro.descriptionError
                LS.Add(err)
            End If
        Next

        Return LS
    End Function

    ''' <summary>
    ''' Builds one text block from an error list, with three outcomes. Nothing gives a fixed
    ''' two-line message, and an empty list gives "Aprovado". Otherwise a header line is followed by
    ''' one "[Erro id] - description" line for each non-null entry.
    ''' </summary>
    Public Shared Function CONVERTER_LISTA_ERROS_EM_TEXTO27(ByVal Erros50 As List(Of ConsultarFacturaErro27)) As String

        Dim ERRO_FINAL As String = "Solicitação sem resposta!"

        If Erros50 Is Nothing Then
            Return "A solicitação não retornou dados!" & vbNewLine &
                   "A AGT não retornou detalhes sobre o problema."
        End If


        ERRO_FINAL = "A SOLICITAÇÃO NÃO RETORNOU VALORES. A AGT DIZ:"
        For Each erro In Erros50
            If erro IsNot Nothing Then
                Dim e As String = "[Erro " & erro.idError & "] - " & erro.descriptionError
                ERRO_FINAL = ERRO_FINAL & Environment.NewLine & e
            End If
        Next

        ' This check counts every entry, including null ones. A list holding only Nothing entries
        ' therefore returns the header with no error lines.
        If Erros50.Count > 0 Then
        Else
            ERRO_FINAL = "Aprovado"
        End If

        Return ERRO_FINAL


    End Function
End Class
