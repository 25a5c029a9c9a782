' Turns the bank JSON built by CRIAR_JSON_DE_BANCOS into four newline-joined column texts, so a
' report can show number, bank, account and IBAN as aligned columns, one line per account.
Imports Newtonsoft.Json.Linq

Public Class FacturaBancosDepreciado
    Public Property Numeros As String
    Public Property CodigosNomes As String
    Public Property NomesContas As String
    Public Property ComentariosIbans As String

    ''' <summary>
    ''' Each element must be an object holding all four keys: a missing key yields Nothing and
    ''' ToString then throws. An empty array leaves every property empty.
    ''' </summary>
    Public Sub New(Json50 As String)
        Dim legendasArray As JArray = JArray.Parse(Json50)

        ' Listas para acumular os dados
        Dim numerosList As New List(Of String)()
        Dim codigosNomesList As New List(Of String)()
        Dim nomesContasList As New List(Of String)()
        Dim comentariosIbanList As New List(Of String)()

        For Each item As JObject In legendasArray
            numerosList.Add(item("Numero").ToString())
            codigosNomesList.Add(item("Nomebanco").ToString())
            nomesContasList.Add(item("Conta").ToString())
            comentariosIbanList.Add(item("Iban").ToString())
        Next

        ' Converte as listas em strings com quebras de linha
        Numeros = String.Join(ControlChars.NewLine, numerosList)
        CodigosNomes = String.Join(ControlChars.NewLine, codigosNomesList)
        NomesContas = String.Join(ControlChars.NewLine, nomesContasList)
        ComentariosIbans = String.Join(ControlChars.NewLine, comentariosIbanList)
    End Sub

End Class
