' Converts a JSON array of payments into four newline-joined texts (number, method code, method
' name and amount), so each payment takes the same line in every column of a report.
Imports Newtonsoft.Json.Linq

Public Class FacturaPagamentosDepreciado
    Public Property Numeracao As String
    Public Property CodigoFormaPagamento As String
    Public Property NomeForma As String
    Public Property Valor As String

    Public Sub New(Json50 As String)
        Dim PagamentosArray As JArray = JArray.Parse(Json50)

        Dim NumerosPagamentos As New List(Of String)()
        Dim CodigosFormas As New List(Of String)()
        Dim NomesFormas As New List(Of String)()
        Dim Valores As New List(Of String)()

        ' Values are copied as their JSON text and never parsed as numbers. A missing key makes
        ' ToString throw, and an empty array leaves all four properties empty.
        For Each item As JObject In PagamentosArray
            NumerosPagamentos.Add(item("Numeracao").ToString())
            CodigosFormas.Add(item("CodigoFormaPagamento").ToString())
            NomesFormas.Add(item("NomeForma").ToString())
            Valores.Add(item("Valor").ToString())
        Next

        Numeracao = String.Join(ControlChars.NewLine, NumerosPagamentos)
        CodigoFormaPagamento = String.Join(ControlChars.NewLine, CodigosFormas)
        NomeForma = String.Join(ControlChars.NewLine, NomesFormas)
        Valor = String.Join(ControlChars.NewLine, Valores)
    End Sub
End Class
