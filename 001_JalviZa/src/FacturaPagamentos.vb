' Flattens a JSON array of payments into four CRLF-joined columns, one line per entry in array
' order, so the n-th line of each property describes the same payment.
Imports Newtonsoft.Json.Linq
Imports Torvalor.Converter

Public Class FacturaPagamentos
    Public Property Numeracao As String
    Public Property CodigoFormaPagamento As String
    Public Property NomeForma As String
    Public Property Valores As String

    Sub New(Json50 As String)
        Dim arr As JArray = JArray.Parse(Json50)
        Dim numeracaoList As New List(Of String)
        Dim codigoFormaPagamentoList As New List(Of String)
        Dim nomeFormaList As New List(Of String)
        Dim valorList As New List(Of String)

        ' Percorrendo os objetos JSON
        For Each obj As JObject In arr
            numeracaoList.Add(obj("Numeracao").ToString)
            codigoFormaPagamentoList.Add(obj("CodigoFormaPagamento").ToString)
            nomeFormaList.Add(obj("NomeForma").ToString)
            ' The amount is read from the key "Valor", stored under Valores, and converted from
            ' text to Double before formatting with the "AOA" label; a non-numeric value throws
            ' and the constructor fails with no partial result.
            Dim ValorAConverter As String = obj("Valor")
            Dim Valor_ As Double = ValorAConverter
            Dim valor_NoFormatoCliente As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_, False, "AOA", 4)
            valorList.Add(valor_NoFormatoCliente)
        Next

        Numeracao = String.Join(vbCrLf, numeracaoList)
        CodigoFormaPagamento = String.Join(vbCrLf, codigoFormaPagamentoList)
        NomeForma = String.Join(vbCrLf, nomeFormaList)
        Valores = String.Join(vbCrLf, valorList)
    End Sub

End Class
