''' <summary>
''' Holds four settable auto-properties with no behaviour of its own.
''' </summary>
Public Class VendaConformacao
    Public Property Sucesso As Boolean
    Public Property CodigoVendaAGT As String
    Public Property Requisicao As String
    Public Property ForNaAGT As Boolean

End Class
