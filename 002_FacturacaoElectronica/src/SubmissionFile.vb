' Assembles the top-level object that FicheiroFE serializes. It holds the schema version from
' ChaveLocal, a fresh UUID, the company tax number, and a timestamp built from separate date and
' time parts. It also holds the software block and the document list together with its count.
Imports Newtonsoft.Json

Public Class SubmissionFile
    Public Property schemaVersion As String
    Public Property submissionUUID As String
    Public Property taxRegistrationNumber As String
    Public Property submissionTimeStamp As String
    Public Property softwareInfo As SoftwareInfo
    Public Property numberOfEntries As String
    Public Property documents As List(Of Document)

    Public Shared Function CRIAR(ByVal EstamosEmTeste50 As Boolean, ByVal softwareInfo50 As SoftwareInfo,
                                  ByVal documents50 As List(Of Document), ByVal NifDaEmpresa50 As String,
                                  ByVal DataHoraDoPedido50 As Date, ByVal Hora50 As Integer,
                                  ByVal Minuto50 As Integer, ByVal Seundo50 As Integer) As SubmissionFile
        Dim myfile As New SubmissionFile

        myfile.schemaVersion = ChaveLocal.SELECCIONAR_VERSAO_DE_CERTIFICADO()
        ' A new UUID is generated on every call, so sending the same documents again produces a
        ' different submissionUUID.
        myfile.submissionUUID = Torvalor.CriptografiaGeral.GERAR_UUID_V4
        myfile.taxRegistrationNumber = NifDaEmpresa50

        ' The date argument supplies only year, month and day here; FicheiroFE passes Now.Date,
        ' with hour, minute and second given separately.
        myfile.submissionTimeStamp = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(DataHoraDoPedido50, Hora50, Minuto50, Seundo50)


        myfile.softwareInfo = softwareInfo50
        ' The count is stored as text, so three documents give "3"; a Nothing list would fail here
        ' with a NullReferenceException.
        myfile.numberOfEntries = documents50.Count.ToString
        myfile.documents = documents50

        Return myfile
    End Function
End Class
