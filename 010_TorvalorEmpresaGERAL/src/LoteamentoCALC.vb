' Reduces a list of lot allocations to a total cost, a total quantity and an encoded string of
' "code-quantity" pairs joined by ";". For example, A (2 at 3.0) and B (1 at 5.0) give CMV 11,
' Quantidade 3 and "A-2;B-1". An empty list gives 0, 0 and "".
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Imports Bunifu
Public Class LoteamentoCALC
    Public Property Loteamento_STRING_Codificado As String
    Public Property CMV As Double
    Public Property Quantidade As Integer

    Sub New(Lista_de_loteamentos50 As List(Of ItemDetalhe))
        Dim CMV = 0.0
        Dim Quantidade = 0.0
        Dim String_Codificada = ""
        For Each Linha In Lista_de_loteamentos50
            Dim SUBTOTAL_PRECO = (Linha.Preco_Compra * CInt(Linha.Quantidade))
            Quantidade += Linha.Quantidade
            CMV += SUBTOTAL_PRECO

            ' The separator is added only once the string has content, so there is no leading ";".
            Dim Divissor = ""
            If String_Codificada.Length > 0 Then
                Divissor = ";"
            End If
            String_Codificada += Divissor & Linha.Codigo_Lote & "-" & Linha.Quantidade
        Next
        Me.CMV = CMV
        ' The local total is a Double and is converted to the Integer property on assignment.
        Me.Quantidade = Quantidade
        Me.Loteamento_STRING_Codificado = String_Codificada
    End Sub
End Class
