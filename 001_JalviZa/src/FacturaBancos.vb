' Turns a JSON array of bank account objects into four newline-joined text columns. Line n of each
' column describes the same account, so the columns can be printed side by side.
Imports Newtonsoft.Json.Linq

Public Class FacturaBancos

    Property Numeros As String
    Property CodigosNomes As String
    Property NomesContas As String
    Property ComentariosIbans As String

    Public Sub New(Json50 As String)

        Dim jsonArray As JArray = JArray.Parse(Json50)

        Dim listaNumeros As List(Of String) = New List(Of String)()
        Dim listaCodigosEmpresa As List(Of String) = New List(Of String)()
        Dim listaNomesContas As List(Of String) = New List(Of String)
        Dim listaComentariosIbans As List(Of String) = New List(Of String)


        Dim i As Integer = 0
        For Each item In jsonArray
            Dim properties As JObject = CType(item, JObject)
            ' Numbering starts at 1 and follows array order.
            i = i + 1
            listaNumeros.Add(i.ToString)
            ' A missing key makes the JObject indexer return Nothing, and ToString then throws. An
            ' empty array leaves all four properties as empty strings.
            listaCodigosEmpresa.Add(properties("Apelido").ToString)
            listaNomesContas.Add(properties("ContaBancaria").ToString)
            listaComentariosIbans.Add(properties("Iban").ToString)

        Next

        Me.Numeros = String.Join(vbNewLine, listaNumeros)
        Me.CodigosNomes = String.Join(vbNewLine, listaCodigosEmpresa)
        Me.NomesContas = String.Join(vbNewLine, listaNomesContas)
        Me.ComentariosIbans = String.Join(vbNewLine, listaComentariosIbans)

    End Sub

End Class
