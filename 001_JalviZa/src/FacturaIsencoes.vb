' Reads a JSON array of exemption entries and joins each field into a CRLF-separated column,
' leaving out any entry whose CodigosMotivo is "IVA" and counting the entries kept. Invalid JSON,
' a non-object element or a missing key throws out of the constructor.
Imports Newtonsoft.Json.Linq

Public Class FacturaIsencoes
    Public Property Numeros As String
    Public Property CodigosMotivo As String
    Public Property NomesMotivo As String
    Public Property ComentariosMotivo As String
    Public Property TotalProdutosIsentos As String

    Sub New(Json50 As String)
        Dim Arr As JArray = JArray.Parse(Json50)
        Dim numerosList As New List(Of String)
        Dim CodigosMotivoList As New List(Of String)
        Dim NomesMotivoList As New List(Of String)
        Dim ComentariosMotivoList As New List(Of String)
        Dim Count As Integer = 0

        For Each obj As JObject In Arr
            Dim cod As String = obj("CodigosMotivo").ToString
            ' A filtered entry is dropped from all four lists together, so line n of every column
            ' still refers to the same entry.
            If Not cod = "IVA" Then
                numerosList.Add(obj("Numeros").ToString)
                CodigosMotivoList.Add(obj("CodigosMotivo").ToString)
                NomesMotivoList.Add(obj("NomesMotivo").ToString)
                ComentariosMotivoList.Add(obj("ComentariosMotivo").ToString)
                Count += 1
            End If
        Next

        Numeros = String.Join(vbCrLf, numerosList)
        CodigosMotivo = String.Join(vbCrLf, CodigosMotivoList)
        NomesMotivo = String.Join(vbCrLf, NomesMotivoList)
        ComentariosMotivo = String.Join(vbCrLf, ComentariosMotivoList)
        ' Count is converted to text here; three entries with one coded "IVA" give "2".
        TotalProdutosIsentos = Count
    End Sub

End Class
