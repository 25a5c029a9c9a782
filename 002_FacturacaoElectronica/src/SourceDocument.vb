' Data classes for parts of an invoice payload: source document references, tax lines and
' withholding tax. Each class has a pair of shared helpers that turn a list into indented JSON and
' back. Serialization leaves out properties that are Nothing, and a blank JSON string gives an
' empty list. Amounts and percentages are strings, so they are written to and read from JSON as
' text without numeric conversion.
Imports Newtonsoft.Json

Public Class SourceDocument
    Public Property lineNo As String ' Número da linha do documento de origem
    Public Property sourceDocumentID As SourceDocumentID ' ID do documento de origem
    Public Property debitAmount As String
    Public Property creditAmount As String

    ''' <summary>
    ''' With NullValueHandling.Ignore, unset properties are left out, so a SourceDocument with only
    ''' lineNo "1" serializes as [ { "lineNo": "1" } ].
    ''' </summary>
    Public Shared Function DE_LISTA_PARA_JSON(pagamentos As List(Of SourceDocument)) As String
        Dim settings = New JsonSerializerSettings With {
            .NullValueHandling = NullValueHandling.Ignore,
            .Formatting = Formatting.Indented
        }

        Return JsonConvert.SerializeObject(pagamentos, settings)
    End Function


    Public Shared Function DE_JSON_PARA_LISTA(json As String) As List(Of SourceDocument)
        ' Blank input gives an empty list, but the literal JSON null gives Nothing from
        ' DeserializeObject.
        If String.IsNullOrWhiteSpace(json) Then Return New List(Of SourceDocument)
        Return JsonConvert.DeserializeObject(Of List(Of SourceDocument))(json)
    End Function
End Class

Public Class SourceDocumentID
    Public Property originatingON As String
    Public Property documentDate As String

    ''' <summary>
    ''' Copies both fields into a new instance, so changing the copy leaves the argument unchanged;
    ''' a Nothing argument throws NullReferenceException.
    ''' </summary>
    Public Shared Function CRIAR(DocumetoOrigem50 As SourceDocumentID) As SourceDocumentID
        Dim DocumetoOrigem80 As New SourceDocumentID
        DocumetoOrigem80.originatingON = DocumetoOrigem50.originatingON
        DocumetoOrigem80.documentDate = DocumetoOrigem50.documentDate
        Return DocumetoOrigem80
    End Function

End Class

Public Class Tax
    Public Property taxType As String ' 'IVA'
    Public Property taxCountryRegion As String ' 'PT'
    Public Property taxCode As String '  Código do imposto  (Enviaremos sempre ISE = Isento e NOR = Normal e na criação do dossier financeiro  o RC queremos deselecionar todos e no final da configuração da empresa adicionamos o IVA)
    Public Property taxPercentage As String
    Public Property taxContribution As String ' Não enviamos ou enviamos 0 na linha

    ''' <summary>
    ''' Uses the same settings as SourceDocument, so tax fields that are Nothing, such as
    ''' taxContribution, are left out of the JSON.
    ''' </summary>
    Public Shared Function DE_LISTA_PARA_JSON(linhas As List(Of Tax)) As String
        Dim settings = New JsonSerializerSettings With {
       .NullValueHandling = NullValueHandling.Ignore,
       .Formatting = Formatting.Indented
   }

        Return JsonConvert.SerializeObject(linhas, settings)
    End Function


    Public Shared Function DE_JSON_PARA_LISTA(json As String) As List(Of Tax)
        If String.IsNullOrWhiteSpace(json) Then Return New List(Of Tax)
        Return JsonConvert.DeserializeObject(Of List(Of Tax))(json)
    End Function
End Class

Public Class WithholdingTax

    Public Property withholdingTaxType As String
    Public Property withholdingTaxDescription As String
    Public Property withholdingTaxAmount As String

    ''' <summary>
    ''' Withholding entries follow the same pattern: null properties are omitted and the output is
    ''' indented.
    ''' </summary>
    Public Shared Function DE_LISTA_PARA_JSON(lista As List(Of WithholdingTax)) As String
        Dim settings = New JsonSerializerSettings With {
       .NullValueHandling = NullValueHandling.Ignore,
       .Formatting = Formatting.Indented
   }

        Return JsonConvert.SerializeObject(lista, settings)
    End Function


    ''' <summary>
    ''' Blank input gives an empty list, so callers can loop over the result without a null check,
    ''' except when the input is the literal null.
    ''' </summary>
    Public Shared Function DE_JSON_PARA_LISTA(json As String) As List(Of WithholdingTax)
        If String.IsNullOrWhiteSpace(json) Then Return New List(Of WithholdingTax)
        Return JsonConvert.DeserializeObject(Of List(Of WithholdingTax))(json)
    End Function

End Class
