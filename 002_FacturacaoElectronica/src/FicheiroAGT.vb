Public Class FicheiroAGT
    '###Classe usada para direccionar a API da AGT (Serve para validar o ficheiro e ver se passa ou não passa)###
    '###Essa classe tem que servir de espelho ao ficheiro que a API ja dada da AGT espera como input 
    '### Ela permite receber documentos com anexo de ficheiro e validalo, essa requisição tem que ser 
    '### mesmo via HTTP Multipart

    Public Property schemaVersion As String
    Public Property submissionUUID As String
    Public Property taxRegistrationNumber As String
    Public Property submissionTimeStamp As String
    Public Property productId As String
    Public Property productVersion As String
    Public Property softwareValidationNumber As String
    Public Property jwsSoftwareSignature As String
    ''' <summary>
    ''' Text here, unlike the Integer count in Ficheiro, so it needs converting when copied.
    ''' </summary>
    Public Property numberOfEntries As String
    ''' <summary>
    ''' Documents go as one already serialized string, not as a list.
    ''' </summary>
    Public Property documentsJSON As String
End Class
