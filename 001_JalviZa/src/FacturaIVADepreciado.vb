' Splits a JSON array of IVA lines into four newline-joined texts, one per column, so description,
' rate, base and amount line up row by row in a report.
Imports Newtonsoft.Json.Linq

Public Class FacturaIVADepreciado
    Public Property DescricaoIva As String
    Public Property TaxaIva As String
    Public Property IncidenciaIva As String
    Public Property ValorIva As String

    Public Sub New(Json50 As String)
        Dim IvaArray As JArray = JArray.Parse(Json50)

        Dim Descricao As New List(Of String)()
        Dim Taxas As New List(Of String)()
        Dim Incidencias As New List(Of String)()
        Dim Valores As New List(Of String)()


        ' Every element needs all four keys, because a missing one yields Nothing and ToString
        ' then throws. An empty array gives empty strings.
        For Each item As JObject In IvaArray
            Descricao.Add(item("DescricaoIva").ToString())
            Taxas.Add(item("TaxaIva").ToString())
            Incidencias.Add(item("IncidenciaIva").ToString())
            Valores.Add(item("ValorIva").ToString())

        Next

        DescricaoIva = String.Join(ControlChars.NewLine, Descricao)
        TaxaIva = String.Join(ControlChars.NewLine, Taxas)
        IncidenciaIva = String.Join(ControlChars.NewLine, Incidencias)
        ValorIva = String.Join(ControlChars.NewLine, Valores)
    End Sub
End Class
