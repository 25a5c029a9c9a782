' Holds one sales document's header fields and its lines. SubmissionFile carries a list of these,
' and FicheiroFE serializes them with Newtonsoft.Json, so each property name becomes the JSON key
' exactly as spelled.
Imports Newtonsoft.Json

Partial Public Class Document

    Public Property documentNo As String
    Public Property taxPayerCountry As String
    Public Property documentType As String
    Public Property taxpayerRegistrationNumber As String
    Public Property atcud As String
    Public Property issueDate As String
    ''' <summary>
    ''' Unlike the line amounts, which are strings, this is a Double and is written as a JSON
    ''' number.
    ''' </summary>
    Public Property totalAmount As Double
    Public Property paymentMethod As String
    Public Property status As String
    Public Property buyerCustomerPartyNo As String
    Public Property buyerTaxRegistrationNumber As String
    Public Property buyerCustomerName As String
    Public Property buyerCustomerCountryCode As String
    Public Property buyerCustomerCity As String
    Public Property buyerCustomerAddress As String
    Public Property jwsDocumentSignature As String
    Public Property lines As List(Of LinhaDoDocumentoFE)

End Class
