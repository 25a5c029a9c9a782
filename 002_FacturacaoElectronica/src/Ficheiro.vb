''' <summary>
''' Submission whose fields mirror FicheiroAGT, but with a typed document list instead of a JSON
''' string.
''' </summary>
Public Class Ficheiro
    '###(Ficheiro envia para API -> Inclui a assinatura do software manipulador do ficheiro, 
    '### no campo AssinaturaRsaDoSoftware é preciso manipular a assinatura que é verificada 
    '### contra um ficheiro publico deixado para o efeito na AGT, encriptada contra a chave publica dada pela agt###
    '### Usamos a chave dada no momento do registro, proveniente do website da agt, de forma a poder assinar o nosso ficheiro
    Public Property VersaoDaAPI As String
    Public Property CodigoUUIdDaSolicitacao As String
    Public Property Contribuinte As String
    Public Property DataDaSolicitacaoFormatoUniversal As String
    Public Property productId As String
    Public Property VersaoDoSoftware As String
    Public Property softwareValidationNumber As String
    Public Property AssinaturaRsaDoSoftware As String

    'Outro grupo de campos
    Public Property QuantidadeDeDocumentos As Integer 'Inteiro
    Public Property Lista_de_Documentos As List(Of Documento)
End Class
