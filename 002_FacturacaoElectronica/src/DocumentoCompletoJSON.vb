Imports Newtonsoft.Json

''' <summary>
''' Model of one electronic invoice. Newtonsoft.Json takes property names as JSON keys unless told
''' otherwise, so renaming a property changes its key.
''' </summary>
Public Class DocumentoCompletoJSON

    Public Property documentNo As String ''' Identificador único do documento  
    Public Property documentStatus As String ''' Anulado, Normal, Suspenso  
    Public Property documentCancelReason As String ''' String 01 - Pagamento não efetuado  
    Public Property rejectedDocumentNo As String ''' Identificador do documento que rejeita o documento retificado  
    Public Property jwsDocumentSignature As String ''' Assinatura – Conjunto de dados que apenas possam ser conhecidos pela AGT contendo os 4 primeiros caracteres do Hash

    Public Property documentDate As Date  ''' Data da factura YYYY-MM-DD  
    Public Property documentType As String ''' Tipo de documento  FT, NC, FR, FG
    Public Property eacCode As String
    Public Property systemEntryDate As Date ' YYYY-MM-DDThh:mm:ss  
    ''' <summary>
    ''' The entry date as text already in YYYY-MM-DDThh:mm:ss form, kept beside the Date value in
    ''' systemEntryDate.
    ''' </summary>
    Public Property systemEntryDateFormatadaJa As String ''YYYY-MM-DDThh:mm:ss

    Public Property customerTaxID As String
    Public Property customerCountry As String
    Public Property companyName As String

    ''' <summary>
    ''' Invoice lines, and the invoices a receipt settles.
    ''' </summary>
    Public Property lines As List(Of LinhaDoDocumentoFE)
    Public Property sourceDocuments As List(Of FacturaParaRecebidoFE)

    Public Property taxPayable As Double
    Public Property netTotal As Double
    Public Property currencyNETTOTAL As String 'Deu falta em algumas facturas
    Public Property grossTotal As Double
    Public Property currencyGROSSTOTAL As String 'Deu falta em algumas facturas

    Public Property currencyCode As String ''' Codigo de tres caracteres Constante do ISO4217 Currente Codes
    Public Property currencyAmount As Double  ''' Valor do documento na moeda estrangeira
    Public Property exchangeRate As Double  ''' Taxa de câmbio  

    Public Property withholdingTaxList As List(Of RetencoesNaFonteDoDocumento)
    Public Property DocumentoDeOrigem As DocumentoDeOrigemDeUmProduto

    Public Shared Function CriarDocumentoFE(ByVal CodigoVendaJALNEVAN50 As String)

        Return "{Json do documento}"


    End Function
End Class
