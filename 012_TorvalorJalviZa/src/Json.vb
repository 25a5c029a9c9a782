Imports Newtonsoft.Json.Linq

''' <summary>
''' Corpos JSON dos pedidos à API do fornecedor (Caminhos.Listar_vendas).
''' </summary>
Public Class Json
    ''' <summary>
    ''' O filtro das vendas do fornecedor a esta empresa: período e nome ou NIF do cliente.
    ''' </summary>
    Public Shared Function CRIAR_JSON_PARA_FILTRO_DE_VENDAS(DataInicio50 As String, DataFim50 As String, NomeOuNif50 As String) As String
        Dim Filtro As New JObject(New JProperty("DataInicio", DataInicio50), New JProperty("DataFim", DataFim50), New JProperty("NomeOuNif", NomeOuNif50))
        Return Filtro.ToString(Newtonsoft.Json.Formatting.None)
    End Function
End Class
