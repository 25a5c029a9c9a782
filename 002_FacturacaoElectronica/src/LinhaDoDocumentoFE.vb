''' <summary>
''' Holds one line of a Document, written to JSON under these exact property names. Most amounts are
''' strings, so whatever text is stored is emitted verbatim. The taxes list holds the line's Tax
''' entries, and referenceInfo holds its reference data.
''' </summary>
Public Class LinhaDoDocumentoFE

    Public Property lineNumber As Integer
    Public Property productCode As String
    Public Property productDescription As String
    Public Property quantity As Integer
    Public Property unitOfMeasure As String
    Public Property unitPrice As String
    Public Property Desconto As Double
    Public Property unitPriceBase As String
    Public Property debitAmount As String
    Public Property creditAmount As String
    Public Property referenceInfoREFERENCE As String
    Public Property reference As String
    Public Property referenceItemLineNo As Integer
    Public Property reason As String
    Public Property referenceInfo As ReferenceInfo
    Public Property taxes As List(Of Tax)
    Public Property taxesNSON As Object
    Public Property Jalnevan_TaxaImposto As Double
    Public Property settlementAmount As String

End Class
