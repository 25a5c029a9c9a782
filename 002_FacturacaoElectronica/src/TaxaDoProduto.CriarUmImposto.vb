' Builds one tax entry for a product line and holds its codes, rate and amount. CRIAR_UM_IMPOSTO
' copies the codes and chooses the per-unit tax: MontanteFixo50 when HeEstatico50 is True,
' otherwise the discounted unit price times Percentagem50 used as a plain factor. It then
' multiplies that per-unit tax by the quantity. For example, price 200, factor 0.25 and quantity 3
' give 50 per unit and 150 in total, stored as the text "150". A fixed amount ignores the
' percentage, which is still stored.
Partial Public Class TaxaDoProduto

    Public Property taxType_Codigo_Categoria_do_Imposto As String
    Public Property taxCountryRegion_Codigo_Pais_do_Imposto As String
    Public Property taxCode_Codigo_do_Imposto As String
    Public Property taxPercentage_Percentagem_do_Imposto As Double
    Public Property taxContribution_Valor_do_Imposto As String
    Public Property taxExemptionCod_Codigo_Motivo_de_Isencao As String
    Public Shared Function CRIAR_UM_IMPOSTO(ValorUnitarioDoProdutoComDesconto50 As Double, IdCatImposto50 As String, IdPais50 As String, IdImposto50 As String, Percentagem50 As Double, HeEstatico50 As Boolean, MontanteFixo50 As Double, IdMotivo50 As String, Quantidade50 As Integer) As TaxaDoProduto
        Dim Imposto As New TaxaDoProduto
        Imposto.taxType_Codigo_Categoria_do_Imposto = IdCatImposto50
        Imposto.taxCountryRegion_Codigo_Pais_do_Imposto = IdPais50
        Imposto.taxCode_Codigo_do_Imposto = IdImposto50
        Imposto.taxPercentage_Percentagem_do_Imposto = Percentagem50
        Dim TaxaCalculada As Double = MontanteFixo50
        If HeEstatico50 = False Then TaxaCalculada = ValorUnitarioDoProdutoComDesconto50 * Percentagem50

        Dim TaxaNoTotal As Double = TaxaCalculada * Quantidade50
        ' taxAmount stays a Double; the contribution text uses the invariant decimal separator.
        Imposto.taxAmount = TaxaNoTotal
        Imposto.taxContribution_Valor_do_Imposto = TaxaNoTotal.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Imposto.taxExemptionCod_Codigo_Motivo_de_Isencao = IdMotivo50
        Return Imposto
    End Function

End Class
