''' <summary>
''' Holds the stock, pricing and dating settings of one product, and
''' Criar_Produto_Particular_para_PS returns an instance filled with fixed starting values: zero
''' quantities and limits, "CMP" costing, "Fixo" price criterion and code, automatic price update
''' off, and "Vazio" as the barcode and manual code.
''' </summary>
Public Class ProdutoParticular27
    Public Property CodigoUnidadeProduto As String
    Public Property QuantidadeGrossista As Integer
    Public Property StockMinimo As Integer
    Public Property StockMaximo As Integer
    Public Property LimitePreventivo As Integer
    Public Property CodigoDeBarras As String
    Public Property MetodoCusteio As String
    Public Property CriterioDoPreco As String
    Public Property CodigoCriterioDoPreco As String
    Public Property AutoActualizarPrecoCoEstoque As Boolean
    Public Property TaxaDeLucro As String
    Public Property CodigoManual As String
    Public Property PrecoFixoDeCompra As Double = 0
    Public Property DataFabricacao As Date
    Public Property DataExpiracao As Date
    ''' <summary>
    ''' Every call returns the same defaults whatever IdProduto50 holds; DataFabricacao and
    ''' DataExpiracao are not set, so they keep the default Date value.
    ''' </summary>
    Public Shared Function Criar_Produto_Particular_para_PS(IdProduto50 As String) As ProdutoParticular27
        Dim Retorno_Produto_Particular As New ProdutoParticular27
        With Retorno_Produto_Particular
            .CodigoUnidadeProduto = "0"
            .CodigoDeBarras = "Vazio"
            .CodigoManual = "Vazio"
            .QuantidadeGrossista = 0
            .StockMinimo = 0
            .StockMaximo = 0
            .LimitePreventivo = 0
            .MetodoCusteio = "CMP"
            .CriterioDoPreco = "Fixo"
            .CodigoCriterioDoPreco = "Fixo"
            .AutoActualizarPrecoCoEstoque = False
            .PrecoFixoDeCompra = 0
            ' TaxaDeLucro is a String, so the numeric 0 is converted and stored as "0".
            .TaxaDeLucro = 0
        End With
        '############################################################################
        Return Retorno_Produto_Particular
    End Function
End Class
