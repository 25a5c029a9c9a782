Imports Newtonsoft.Json

''' <summary>
''' The server's answer to a request that changes data: Resposta is "Sucesso" or "Falha" and
''' Codigo the code it concerns (the new sale, the added item).
''' </summary>
Public Class Resposta
    Public Property Codigo As String
    Public Property Resposta As String

    Public Shared Function CRIAR_RESPOSTA_JSON(Resposta50 As String, Codigo50 As String) As String
        Return CONVERTER_CLASSE_PARA_JSON(New Resposta With {.Resposta = Resposta50, .Codigo = Codigo50})
    End Function

    Public Shared Function CONVERTER_CLASSE_PARA_JSON(Obj50 As Resposta) As String
        Return JsonConvert.SerializeObject(Obj50)
    End Function

    Public Shared Function CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json50 As String) As Resposta
        Return DE_JSON(Of Resposta)(Json50)
    End Function
End Class

''' <summary>
''' The request that names one record: the code or name looked up, and the sale it concerns.
''' </summary>
Public Class EnvioPadrao
    Public Property CodigoEntidade As String
    Public Property NomeEntidade As String
    Public Property CodigoVenda As String

    Public Shared Function CRIAR_RESPOSTA_JSON(CodigoEntidade50 As String, NomeEntidade50 As String, CodigoVenda50 As String) As String
        Return JsonConvert.SerializeObject(New EnvioPadrao With {.CodigoEntidade = CodigoEntidade50, .NomeEntidade = NomeEntidade50, .CodigoVenda = CodigoVenda50})
    End Function

    Public Shared Function CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json50 As String) As EnvioPadrao
        Return DE_JSON(Of EnvioPadrao)(Json50)
    End Function
End Class

Friend Module ConversorJson
    Function DE_JSON(Of T)(Json50 As String) As T
        Return JsonConvert.DeserializeObject(Of T)(Json50)
    End Function
End Module
