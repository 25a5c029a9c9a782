''' <summary>
''' Uma coluna da tabela que TabelaDoBanco.CRIAR_UMA_TABELA cria: nome, tipo Access e se é a chave primária.
''' </summary>
Public Class ColunaBD
    Public Property Nome As String
    Public Property Tipo As String
    Public Property Chaveprimaria As Boolean
End Class
