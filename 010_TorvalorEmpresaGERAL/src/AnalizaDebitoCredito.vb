''' <summary>
''' Splits a customer movement into debit and credit by its document type. An invoice (FT and the
''' rest) debits its value and credits what was paid in advance; an invoice-receipt (FR) is paid at
''' once, so it debits and credits its value; a receipt (RC, RE, RG) or a credit note (NC) credits
''' its value; a pro-forma (PP) is no debt, so it debits and credits nothing.
''' </summary>
Public Class AnalizaDebitoCredito

    Public Property ValorDebito As Double
    Public Property ValorCrdito As Double

    Public Sub New(IdTipoDoc50 As String, ValorMovimento50 As String, ValorAdiantamento50 As Double)
        Dim Valor As Double = CDbl(ValorMovimento50)
        Select Case UCase(IdTipoDoc50)
            Case "FR"
                ValorDebito = Valor
                ValorCrdito = Valor
            Case "RC", "RE", "RG", "NC"
                ValorDebito = 0
                ValorCrdito = Valor
            Case "PP"
                ValorDebito = 0
                ValorCrdito = 0
            Case Else
                ValorDebito = Valor
                ValorCrdito = ValorAdiantamento50
        End Select
    End Sub

End Class
