' Turns a JSON array of retention lines into four newline-joined column texts (description, rate,
' base and amount), one line per element.
Imports Newtonsoft.Json.Linq

Public Class FacturaRetencoesDepreciado
    Public Property DescricaoIpu As String
    Public Property TaxaIpu As String
    Public Property IncidenciaIpu As String
    Public Property ValorIpu As String

    Public Sub New(Json50 As String)
        Dim ImpostoArray As JArray = JArray.Parse(Json50)

        Dim Descricoes As New List(Of String)()
        Dim Taxas As New List(Of String)()
        Dim Valores As New List(Of String)()
        Dim Incidencias As New List(Of String)()

        ' The lists are declared in a different order but filled together for each item, so line n
        ' of each property still comes from element n; a missing key makes ToString throw.
        For Each item As JObject In ImpostoArray
            Descricoes.Add(item("DescricaoIpu").ToString())
            Taxas.Add(item("TaxaIpu").ToString())
            Incidencias.Add(item("IncidenciaIpu").ToString())
            Valores.Add(item("ValorIpu").ToString())
        Next

        DescricaoIpu = String.Join(ControlChars.NewLine, Descricoes)
        TaxaIpu = String.Join(ControlChars.NewLine, Taxas)
        IncidenciaIpu = String.Join(ControlChars.NewLine, Incidencias)
        ValorIpu = String.Join(ControlChars.NewLine, Valores)
    End Sub
End Class
