''' <summary>
''' Holds one electronic-invoice document as plain properties: header and status fields, totals and
''' currency, lists of lines, source invoices and withholdings, and a link to a product's origin
''' document. Ficheiro carries a list of these objects.
''' </summary>
Public Class Documento

    '###Classe de documento###
    Public Property documentNo As String
    Public Property documentStatus As String
    Public Property documentCancelReason As String
    Public Property rejectedDocumentNo As String
    Public Property jwsDocumentSignature As String
    Public Property documentDate As DateTime
    Public Property documentType As String
    Public Property eacCode As String
    Public Property systemEntryDate As DateTime
    Public Property systemEntryDateFormatadaJa As String
    Public Property customerTaxID As String
    Public Property customerCountry As String
    Public Property companyName As String

    ''' <summary>
    ''' None of the list properties here has an initialiser, so each stays Nothing until a caller
    ''' assigns a list before adding items.
    ''' </summary>
    Public Property lines As List(Of LinhaDoDocumentoFE)
    Public Property sourceDocuments As List(Of FacturaParaRecebidoFE)

    ''' <summary>
    ''' Amounts are Double, so sums of them can carry binary rounding error.
    ''' </summary>
    Public Property taxPayable As Double
    Public Property netTotal As Double
    Public Property currencyNETTOTAL As String
    Public Property grossTotal As Double
    Public Property currencyGROSSTOTAL As String
    Public Property currencyCode As String
    Public Property currencyAmount As Double
    Public Property exchangeRate As Double

    Public Property withholdingTaxList As List(Of RetencoesNaFonteDoDocumento)

    Public Property DocumentoDeOrigem As DocumentoDeOrigemDeUmProduto

    Public Shared Function CriarDocumentoFE(CodigoVendaJALNEVAN50 As String) As Object
        Return "{Json do documento}"
    End Function

End Class
