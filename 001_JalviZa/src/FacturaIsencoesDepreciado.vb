' Turns a JSON array of exemption reasons into newline-joined column texts for a report, dropping
' rows whose code is IVA and counting the rows kept.
Imports Newtonsoft.Json.Linq


Public Class FacturaIsencoesDepreciado
    Public Property Numeros As String
    Public Property CodigosMotivo As String
    Public Property NomesMotivo As String
    Public Property ComentariosMotivo As String
    Public Property TotalProdutosIsentos As String

    Public Sub New(Json50 As String)
        Dim IsencoesArray As JArray = JArray.Parse(Json50)

        ' Listas para acumular os dados
        Dim numerosList As New List(Of String)()
        Dim CodigosMotivoList As New List(Of String)()
        Dim NomesMotivoList As New List(Of String)()
        Dim ComentariosMotivoList As New List(Of String)()
        Dim Contador As Integer = 0

        ' The four lists are filled only for kept rows, so line n of each property belongs to the
        ' same reason. For example, three items with one coded IVA give two lines in each property
        ' and TotalProdutosIsentos "2".
        For Each item As JObject In IsencoesArray
            Dim CodigoMotivo As String = item("CodigosMotivo").ToString
            If CodigoMotivo = "IVA" Then
                Continue For
            End If
            numerosList.Add(item("Numeros").ToString())
            CodigosMotivoList.Add(item("CodigosMotivo").ToString())
            NomesMotivoList.Add(item("NomesMotivo").ToString())
            ComentariosMotivoList.Add(item("ComentariosMotivo").ToString())
            Contador = Contador + 1
        Next

        ' Converte as listas em strings com quebras de linha
        Numeros = String.Join(ControlChars.NewLine, numerosList)
        CodigosMotivo = String.Join(ControlChars.NewLine, CodigosMotivoList)
        NomesMotivo = String.Join(ControlChars.NewLine, NomesMotivoList)
        ComentariosMotivo = String.Join(ControlChars.NewLine, ComentariosMotivoList)
        ' Contador is an Integer and is converted to text on assignment; it counts reason rows,
        ' not products or quantities.
        TotalProdutosIsentos = Contador
    End Sub

End Class
