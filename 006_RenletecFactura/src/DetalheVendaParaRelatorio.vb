''' <summary>
''' Holds one line of a sale as a flat set of auto-implemented String properties, with no
''' constructor, validation or behaviour of its own. Amounts, rates and quantities are strings too,
''' so any parsing or formatting happens in the code that fills or reads the object. Properties
''' ending in Texto sit beside a same-named partner, but the class never keeps the two in step, and
''' every property starts as Nothing.
''' </summary>
Public Class DetalheVendaParaRelatorio
    Public Property CodigoItemVenda As String
    Public Property CodigoVenda As String
    Public Property CodigoProduto As String
    Public Property DesignacaoDoProduto As String
    Public Property ValorUnitarioRetencao As String
    Public Property NomeUnidadeProduto As String
    Public Property MotivoDaIsensao As String
    Public Property CodigoMotivo As String
    Public Property TempoDeGarantia As String
    Public Property PrecoUnitario As String
    Public Property PrecoUnitarioTexto As String
    Public Property DescontoComercial As String
    Public Property DescontoComercialTexto As String
    Public Property TaxaDoDesconto As String
    Public Property TaxaDoDescontoTexto As String
    Public Property TaxaRetencao As String
    Public Property TaxaRetencaoTexto As String
    Public Property ValorDescontoTexto As String
    Public Property ImpostoDeConsumo As String
    Public Property ImpostoDeConsumoTexto As String
    Public Property TaxaDoImpostoDeConsumo As String
    Public Property TaxaDoImpostoDeConsumoTexto As String
    Public Property Quantidade As String
    Public Property QuantidadeTexto As String
    Public Property PrecoTotal As String
    Public Property PrecoTotalTexto As String
End Class
