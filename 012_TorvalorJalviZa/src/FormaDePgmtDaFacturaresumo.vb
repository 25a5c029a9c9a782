''' <summary>
''' Plain data holder with a Texto string and four Double Valor_ amounts, no logic.
''' </summary>
Public Class FormaDePgmtDaFacturaresumo
    Public Property Texto As String
    Public Property Valor_Total As Double
    Public Property Valor_Banco As Double
    Public Property Valor_Caixa As Double
    Public Property Valor_a_prazo As Double
End Class
