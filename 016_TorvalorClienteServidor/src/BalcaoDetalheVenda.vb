Imports Newtonsoft.Json

''' <summary>
''' One item that the counter adds to a sale (route adicionaritemdevenda).
''' </summary>
Public Class BalcaoDetalheVenda
    Property CodigoItem As String
    Property TipoItem As String
    Property CodigoProduto As String
    Property CodigoVenda As String
    Property Quantidade As String
    Property NomeProduto As String

    Public Shared Function CRIAR_LISTA() As List(Of BalcaoDetalheVenda)
        Return New List(Of BalcaoDetalheVenda)
    End Function

    Public Shared Function CONVERTER_OBJETO_PARA_JSON(Obj50 As BalcaoDetalheVenda) As String
        Return JsonConvert.SerializeObject(Obj50)
    End Function

    Public Shared Function CONVERTER_JSON_PARA_OBJETO(Json50 As String) As BalcaoDetalheVenda
        Return DE_JSON(Of BalcaoDetalheVenda)(Json50)
    End Function
End Class

''' <summary>
''' One line of a sale as the server lists it (route listarprodutosdavenda).
''' </summary>
Public Class BalcaoDetalheVendaCompleto
    Property CodigoItemVenda As String
    Property CodigoProduto As String
    Property NomeProduto As String
    Property Quantidade As Double
    Property PrecoUnitario As Double
    Property TaxaIva As Double
    Property ValorUnitarioRetencao As Double
    Property DescontoComercial As Double

    Public Shared Function CONVERTER_DE_JSON_PARA_LISTA(Json50 As String) As List(Of BalcaoDetalheVendaCompleto)
        Return DE_JSON(Of List(Of BalcaoDetalheVendaCompleto))(Json50)
    End Function
End Class

''' <summary>
''' The request for the lines of one sale.
''' </summary>
Public Class DadosListarProdutosDoCexto
    Property CodigoVenda As String
    Property CodigoCliente As String
    Property CodigoTipoItem As String

    Public Shared Function CRIAR_JSON_PARA_LISTAR_CEXTO(CodigoVenda50 As String, CodigoCliente50 As String, CodigoTipoItem50 As String) As String
        Return JsonConvert.SerializeObject(New DadosListarProdutosDoCexto With {.CodigoVenda = CodigoVenda50, .CodigoCliente = CodigoCliente50, .CodigoTipoItem = CodigoTipoItem50})
    End Function

    Public Shared Function CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json50 As String) As DadosListarProdutosDoCexto
        Return DE_JSON(Of DadosListarProdutosDoCexto)(Json50)
    End Function
End Class

''' <summary>
''' One payment method (route buscarumaformadepagamento).
''' </summary>
Public Class FormaDados
    Property CodigoForma As String
    Property Conta As String

    Public Shared Function CONVERTER_DE_JSON_PARA_CLASSE(Json50 As String) As FormaDados
        Return DE_JSON(Of FormaDados)(Json50)
    End Function
End Class
