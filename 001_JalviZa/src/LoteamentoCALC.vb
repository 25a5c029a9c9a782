''' <summary>
''' Summarises a list of batch rows into a total cost (price times quantity), a total quantity, and
''' a text of lot code and quantity pairs.
''' </summary>
Public Class LoteamentoCALC
    Public Property Loteamento_STRING_Codificado As String
    Public Property CMV As Double
    Public Property Quantidade As Integer
    Sub New(Lista_de_loteamentos50 As List(Of ItemDetalhe))
        Dim CMVTotal As Double = 0
        Dim Qtd_total As Double = 0
        Dim StringCdd As String = ""
        Dim UltimoBack As String

        For Each Itm In Lista_de_loteamentos50
            Dim CMV_item_deste_loteamento As Double = Itm.Preco_Compra * Itm.Quantidade
            Qtd_total = Qtd_total + Itm.Quantidade
            CMVTotal = CMVTotal + CMV_item_deste_loteamento

            ' A separator goes before every entry but the first, so lots L1 with 3 and L2 with 2
            ' give "L1-3;L2-2". An empty list gives "" and zeros.
            UltimoBack = ""
            If StringCdd.Length > 0 Then
                UltimoBack = ";"
            End If
            StringCdd = StringCdd & UltimoBack & Itm.Codigo_Lote & "-" & Itm.Quantidade
        Next

        CMV = CMVTotal
        Quantidade = Qtd_total
        Loteamento_STRING_Codificado = StringCdd

    End Sub

End Class
