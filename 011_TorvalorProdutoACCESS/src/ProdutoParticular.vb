''' <summary>
''' Holds the stock and pricing settings kept for one item, such as unit code, barcode, stock
''' limits, costing method, price criterion, profit rate and fixed purchase price. The constructor
''' sets only the fixed purchase price, so the other properties keep their type defaults until
''' assigned. Criar_Produto_Particular_para_PS returns an instance already filled with neutral
''' starting values.
''' </summary>
Public Class ProdutoParticular
    Public Sub New()
        PrecoFixoDeCompra = 0
    End Sub

    Public Property CodigoUnidadeProduto() As String
    Public Property QuantidadeGrossista() As Integer
    Public Property StockMinimo() As Integer
    Public Property StockMaximo() As Integer
    Public Property LimitePreventivo() As Integer
    Public Property CodigoDeBarras() As String
    Public Property MetodoCusteio() As String
    Public Property CriterioDoPreco() As String
    Public Property CodigoCriterioDoPreco() As String
    Public Property AutoActualizarPrecoCoEstoque() As Boolean
    Public Property TaxaDeLucro() As String
    Public Property CodigoManual() As String
    Public Property PrecoFixoDeCompra() As Double

    Public Shared Function Criar_Produto_Particular_para_PS(IdProduto50 As String) As ProdutoParticular 'PS = produto e Serviço
        Dim ottoo As New ProdutoParticular()
        ottoo.CodigoUnidadeProduto = "0"
        ottoo.CodigoDeBarras = "Vazio"
        ottoo.CodigoManual = "Vazio"
        ottoo.QuantidadeGrossista = 0
        ottoo.StockMinimo = 0
        ottoo.StockMaximo = 0
        ottoo.LimitePreventivo = 0
        ottoo.MetodoCusteio = "CMP"
        ottoo.CriterioDoPreco = "Fixo"
        ottoo.CodigoCriterioDoPreco = "Fixo"
        ottoo.AutoActualizarPrecoCoEstoque = False
        ottoo.PrecoFixoDeCompra = 0
        ' The integer 0 is stored in this String property as the text "0".
        ottoo.TaxaDeLucro = 0

        Return ottoo
    End Function
End Class
