''' <summary>
''' The sample values that DadosFEParaTestes builds its one-item test lists from: a product of 100
''' at 14 percent, quantity 3.
''' </summary>
Public Module AgoraLocal
    Public CodigoCategoriaImposto80 As String = "IVA"
    Public CodigoPaisDoImposto80 As String = "AO"
    Public CodigoImposto80 As String = "NOR"
    Public CodigoMotivoDeIsencao80 As String = ""
    Public Taxa_do_Imposto_de_Teste As Double = 14
    Public Preco_do_Produto_de_Teste As Double = 100
    Public QuantidaProduto As Integer = 3
    Public CodigoProduto80 As String = "P001"
    Public Nomeproduto80 As String = "Produto de teste"
    Public NomeUnidadeProduto80 As String = "UN"
    Public NumeroLinhaOrigemDoProduto As Integer = 1
    Public NumeroDocumentoOrigem As String = "FT 2025A/1"
    Public CodigoRetencao80 As String = "IRT"
    Public NomeRetencao80 As String = "Imposto sobre o Rendimento do Trabalho"
    Public ValorRetencao80 As String = "0.00"
End Module
