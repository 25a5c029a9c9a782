''' <summary>
''' Holds one series entry from the service's series listing, filled by JSON deserialization through
''' the seriesInfo list of SerieListagem27; every field, including dates and numbers, is kept as
''' text.
''' </summary>
Public Class SerieInfoAGT


    Public Property id As String
    Public Property seriesCode As String
    Public Property seriesYear As String
    Public Property seriesStatus As String
    Public Property documentType As String
    Public Property seriesCreationDate As String
    Public Property firstDocumentCreated As String
    Public Property lastDocumentCreated As String
    Public Property firstDocumentNumber As String
    Public Property invoicingMethod As String

    Public Property nif As String
    Public Property nome As String
    Public Property dataAdesao As String
    Public Property tipoAdesao As String
End Class
