''' <summary>
''' Colour for a typed amount: black when the text is a number, red otherwise.
''' </summary>
Public Class ValidacaoCamposNumericos
    Public Property Cor_do_texto As System.Drawing.Color

    Public Sub New(ByVal Valor50 As String)
        Cor_do_texto = If(IsNumeric(Valor50), System.Drawing.Color.Black, System.Drawing.Color.Red)
    End Sub
End Class
