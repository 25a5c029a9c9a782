''' <summary>
''' Links a product, by order number, to its origin document under three codes.
''' </summary>
Public Class DocumentoDeOrigemDeUmProduto
    Public Property CodigoDocumentoSige As String
    Public Property CodigoDocumentoAGT As String
    Public Property CodigoDocumentoFE As String
    Public Property NumeroOrdemDoproduto As Integer
End Class
