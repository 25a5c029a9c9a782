''' <summary>
''' Arquivo: RetencoesNaFonteDoDocumento.vb
''' Função: Classe que representa as informações sobre as retenções na fonte de um documento fiscal.
'''          Esta classe é utilizada para serializar/deserializar JSON.
'''
''' Propriedades:
''' ------------------
'''    - withholdingTaxList
'''    - withholdingTaxType       : Tipo de retenção.
'''    - withholdingTaxDescription: Descrição da retenção.
'''    - withholdingTaxAmount     : Valor da retenção.
'''
''' Observações:
''' ---------------
''' - As propriedades devem refletir exatamente os nomes definidos na API.
''' </summary>

Public Class RetencoesNaFonteDoDocumento
    Public Property withholdingTaxList As String
    ''' <summary>
    ''' Every field is a string, the amount included, so serialization writes the amount in quotes,
    ''' for example "150.00".
    ''' </summary>
    Public Property withholdingTaxType As String
    Public Property withholdingTaxDescription As String
    Public Property withholdingTaxAmount As String


End Class
