Partial Public Class TaxaDoProduto

    Public Property taxType As String
    Public Property taxCode As String
    Public Property taxPercentage As Double
    Public Property taxAmount As Double


    Shared Function CRIAR_NOVO_IMPOSTO50(ByVal Taxa50 As Double, ByVal PrecoSemImposto50 As Double) As TaxaDoProduto

        Dim myItem As New TaxaDoProduto

        ' Type is fixed text. Only the percentage and the amount depend on the arguments.
        myItem.taxType = "Imposto Sobre Vendas"
        myItem.taxCode = Torvalor.Converter.BUSCAR_CODIGO_DO_TIPO_DE_IMPOSTO()
        myItem.taxPercentage = Taxa50

        ' The tax is added to the amount, which is then passed to a function that extracts tax
        ' already included in a value, and the result is then rounded before it is stored.
        Dim myPreco As Double = PrecoSemImposto50 * (1 + Taxa50 / 100)

        Dim VALOR_DO_IMPOSTO As Double = Torvalor.Converter.BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR(myPreco, Taxa50)

        myItem.taxAmount = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(VALOR_DO_IMPOSTO)

        Return myItem

    End Function

End Class
