' Builds the JSON request bodies sent to a remote service with Newtonsoft.Json. The first builder
' gathers configuration from ChaveLocal and signs the software and the store through
' AssinaturaDigitalFE, then assembles a JObject. It puts a fresh UUID in each request and adds
' optional series fields only when they have a value. The two status builders do no signing of
' their own: they serialize values the caller already holds into the same header layout, with or
' without the store signature.
Imports Newtonsoft.Json.Linq

Public Class ValidarDocumento

    ''' <summary>
    ''' Configuration is read first and both signatures are computed before the object is built,
    ''' because the header needs the API and application data and the body carries both signatures.
    ''' </summary>
    Public Shared Function CRIAR_JSON_DE_SOLICITACAO271(EstamosEmTexte50 As Boolean, NifDaLoja50 As String, DataFormatoFE50 As String, ChaveprivadaProgramador50 As Object, ChaveprivadaLoja50 As String, seriesYear As String, documentType As String, establishmentNumber As String, seriesContingencyIndicator As String, EmDiagnostico50 As Boolean) As String
        ' Instanciar a classe ChaveLocal
        Dim Local As New ChaveLocal()


        ' Seleciona os dados da FE
        Local = ChaveLocal.SELECCIONAR_DADOS_DA_FE1(EstamosEmTexte50)

        ' Assinatura do software
        Dim AssinaturaSoftware As String = AssinaturaDigitalFE.ASSINAR_SOFTWARE(EstamosEmTexte50, CStr(ChaveprivadaProgramador50), EmDiagnostico50)
        ' Gerar JSON com indentação
        Dim JsonObjt = AssinaturaDigitalFE.ASSINATURA_DO_CLIENTE(NifDaLoja50, seriesYear, documentType, establishmentNumber, seriesContingencyIndicator, ChaveprivadaLoja50, EmDiagnostico50)
        ' The header is fixed and always present. submissionUUID is a new GUID on every call, so
        ' two calls with the same arguments never produce the same body.
        Dim jsonObject As New JObject(
    New JProperty("schemaVersion", Local.VersaoDaAPI),
    New JProperty("submissionUUID", Guid.NewGuid.ToString()),
    New JProperty("taxRegistrationNumber", NifDaLoja50),
    New JProperty("submissionTimeStamp", DataFormatoFE50),
    New JProperty("softwareInfo",
     New JObject(
        New JProperty("softwareInfoDetail",
            New JObject(
                New JProperty("productId", Local.NomeDoAplicativo),
                New JProperty("productVersion", Local.VersaoDoAplicativo),
                New JProperty("softwareValidationNumber", Local.NumeroCertificado)
            )
        ),
    New JProperty("jwsSoftwareSignature", AssinaturaSoftware)
)
)
        )

        ' Adicionar propriedades apenas se não estiverem vazias
        If Not String.IsNullOrEmpty(seriesYear) Then
            ' JObject keeps properties in insertion order, so the output reads seriesYear,
            ' documentType, establishmentNumber, jwsSignature, seriesContingencyIndicator, with
            ' each empty or null optional field left out.
            jsonObject.Add("seriesYear", seriesYear)
        End If

        If Not String.IsNullOrEmpty(documentType) Then
            jsonObject.Add("documentType", documentType)
        End If
        If Not String.IsNullOrEmpty(establishmentNumber) Then
            jsonObject.Add("establishmentNumber", establishmentNumber)
        End If
        ' The store signature is always added, whether or not the optional series fields around it
        ' were.
        jsonObject.Add("jwsSignature", JsonObjt)
        If Not String.IsNullOrEmpty(seriesContingencyIndicator) Then
            jsonObject.Add("seriesContingencyIndicator", seriesContingencyIndicator)
        End If
        ' Retorne o JSON formatado
        Return jsonObject.ToString(Newtonsoft.Json.Formatting.Indented)

    End Function


    ''' <summary>
    ''' Anonymous-type members are serialized under their exact names and in declaration order,
    ''' giving the same header layout as the submission builder with requestID last; a null argument
    ''' is written as a JSON null, which is Newtonsoft's default.
    ''' </summary>
    Public Shared Function CRIAR_JSON_OBTER_ESTADO_SEM_W_SIGNATURE(SchemaVersion50 As String, SubmissionUUID50 As String, TaxRegistrationNumber50 As String, SubmissionTimeStamp50 As String, ProductId50 As String, ProductVersion50 As String, SoftwareValidationNumber50 As String, JwsSoftwareSignature50 As String, RequestID50 As String) As String
        ' Criar a estrutura do DTO
        Dim dto = New With {
        .schemaVersion = SchemaVersion50,
        .submissionUUID = SubmissionUUID50,
        .taxRegistrationNumber = TaxRegistrationNumber50,
        .submissionTimeStamp = SubmissionTimeStamp50,
        .softwareInfo = New With {
            .softwareInfoDetail = New With {
                .productId = ProductId50,
                .productVersion = ProductVersion50,
                .softwareValidationNumber = SoftwareValidationNumber50
            },
            .jwsSoftwareSignature = JwsSoftwareSignature50
        },
        .requestID = RequestID50
    }
        ' Serializar o DTO para JSON com indentação
        Return Newtonsoft.Json.JsonConvert.SerializeObject(dto, Newtonsoft.Json.Formatting.Indented)
    End Function

    Public Shared Function CriarJSONFatura(requestID As String, NifDaLoja50 As String, DataFormatoFE50 As String, documentNo As String, action As String, deductibleVATPercentage As String, nonDeductibleAmount As String, Chaveprivada50 As Object, ChaveprivadaLoja50 As String) As String


    End Function

    ''' <summary>
    ''' Same body as the unsigned status request, plus jwsSignature placed before requestID; the
    ''' store signature is written as a plain JSON string.
    ''' </summary>
    Public Shared Function CRIAR_JSON_OBTER_ESTADO_COM_W_SIGNATURE(SchemaVersion50 As String, SubmissionUUID50 As String, TaxRegistrationNumber50 As String, SubmissionTimeStamp50 As String, ProductId50 As String, ProductVersion50 As String, SoftwareValidationNumber50 As String, JwsSoftwareSignature50 As String, RequestID50 As String, AssinaturaLoja50 As String) As String
        ' Criar a estrutura do DTO
        Dim dto = New With {
        .schemaVersion = SchemaVersion50,
        .submissionUUID = SubmissionUUID50,
        .taxRegistrationNumber = TaxRegistrationNumber50,
        .submissionTimeStamp = SubmissionTimeStamp50,
        .softwareInfo = New With {
            .softwareInfoDetail = New With {
                .productId = ProductId50,
                .productVersion = ProductVersion50,
                .softwareValidationNumber = SoftwareValidationNumber50
            },
            .jwsSoftwareSignature = JwsSoftwareSignature50
        },
        .jwsSignature = AssinaturaLoja50,
        .requestID = RequestID50
    }
        ' Serializar o DTO para JSON com indentação
        Return Newtonsoft.Json.JsonConvert.SerializeObject(dto, Newtonsoft.Json.Formatting.Indented)
    End Function

End Class
