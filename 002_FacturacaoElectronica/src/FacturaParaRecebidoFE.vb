Public Class FacturaParaRecebidoFE
    ''---Informação do documento original, caso se trate de uma nota de crédito, ou de uma factura recebido---
    Public Property sourceDocuments As String
    Public Property lineNo As String
    Public Property sourceDocumentID As String
    Public Property originatingON As String
    ''' <summary>
    ''' Date is the VB alias of DateTime; unset it stays DateTime.MinValue.
    ''' </summary>
    Public Property documentDate As Date
End Class
