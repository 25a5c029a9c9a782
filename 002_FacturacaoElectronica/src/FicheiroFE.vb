' Builds the JSON text of one submission. It gets a software signature, wraps it with product
' details in SoftwareInfo, and gathers the Document list for the given sale ids. It then passes
' both, with the company tax number and the request time, to SubmissionFile.CRIAR. The signature
' has to exist first, because SoftwareInfo.CRIAR1 stores it. The result is serialized by
' Newtonsoft.Json as indented text with null properties left out.
Imports Newtonsoft.Json

Public Class FicheiroFE

    Shared Function CRIAR_JSON_FICHEIRO1(ByVal EstamosEmTeste50 As Boolean, ByVal St50 As String,
                                         ByVal NifEmpresa50 As String,
                                         ByVal ListaDeIdVendasAGT50 As List(Of String),
                                         ByVal ChavePrivadaTorvalorPEM50 As String,
                                         ByVal ChavePrivadaLoja50 As String,
                                         ByVal EhReenvio50 As Boolean,
                                         ByVal EmDiagnostico50 As Boolean) As String

        'Declaracao do Softare
        Dim SOFTWARE_ASSINATURA As String = AssinaturaDigitalFE.ASSINAR_SOFTWARE(EstamosEmTeste50, ChavePrivadaTorvalorPEM50, EmDiagnostico50)

        ' Now is read only once and split into date, hour, minute and second, so every part of the
        ' timestamp comes from the same instant; the fraction of a second is dropped.
        Dim Agora As Date = Now
        Dim DataHoraDoPedido As Date = Agora.Date
        Dim Hora As Integer = Agora.Hour
        Dim Minuto As Integer = Agora.Minute
        Dim Segundo As Integer = Agora.Second

        Dim NossoSoftware As SoftwareInfo = SoftwareInfo.CRIAR1(EstamosEmTeste50, SOFTWARE_ASSINATURA)

        'Declaracao das vendas
        Dim LISTA_DE_DOCUMENTOS As New List(Of Document)

        LISTA_DE_DOCUMENTOS = Document.CRIAR_LISTA_DE_DOCUMENTOS(St50, ListaDeIdVendasAGT50, NifEmpresa50, ChavePrivadaLoja50, EhReenvio50, EmDiagnostico50)

        Dim FICHEIRO_PRINCIPAL As SubmissionFile = SubmissionFile.CRIAR(EstamosEmTeste50, NossoSoftware, LISTA_DE_DOCUMENTOS, NifEmpresa50, DataHoraDoPedido, Hora, Minuto, Segundo)

        If FICHEIRO_PRINCIPAL Is Nothing Then
            Throw New ArgumentNullException("mm", "Objeto de submissão não pode ser Nothing.")
        End If


        ' Ignoring nulls means a property left unset, on the submission, a Document or a line, is
        ' omitted from the JSON rather than written as null.
        Dim CONFIGURACAO_DO_FICHEIRO As New JsonSerializerSettings() With {
            .NullValueHandling = NullValueHandling.Ignore,
            .Formatting = Formatting.Indented
        }
        Dim infoJson As String = JsonConvert.SerializeObject(FICHEIRO_PRINCIPAL, CONFIGURACAO_DO_FICHEIRO)

        Return infoJson

    End Function

End Class
