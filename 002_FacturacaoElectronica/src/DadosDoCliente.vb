' Builds a customer record either from JSON text or by reading one row of tb01Clientes through
' OleDb. The database constructor fills the name, address, tax number and the three location
' codes, replacing database nulls with fixed text, and leaves the customer code and telephone
' unset.
Imports System.Data.OleDb
Public Class DadosDoCliente

    Public Property NomeCliente As String
    Public Property NifCliente As String
    Public Property EnderecoCliente As String
    Public Property CodigoPais As String
    Public Property CodigoProvincia As String
    Public Property CodigoMunicipio As String
    Public Property CodigoCliente As String
    Public Property TelefoneCliente As String

    ''' <summary>
    ''' An empty client, filled by the caller or from JSON (the counter's client lookup).
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Newtonsoft matches JSON keys to the property names below; keys with no matching property are
    ''' ignored, and properties with no key keep their default.
    ''' </summary>
    Public Shared Function CONVERTER_DE_JSON_PARA_CLASSE(Json50 As String) As DadosDoCliente
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of DadosDoCliente)(Json50)
    End Function

    ''' <summary>
    ''' St50 is an OleDb connection string and IdCliente50 is the value matched against
    ''' CodigoCliente; only the first row returned is read.
    ''' </summary>
    Public Sub New(St50 As String, IdCliente50 As String)
        Dim Con50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        Con50.ConnectionString = St50
        Con50.Open()
        Dim Dr50 As OleDbDataReader = Nothing
        Try

        Dim SQL50 As String
        'Campos Da Tabela
        Dim X_1 As String = "C.Designacao, C.Endereco, C.Contribuinte,"
        Dim X_2 As String = "C.CodigoPais, C.CodigoProvincia, C.CodigoMunicipio"


        Dim X_3 As String = ""
        Dim X_4 As String = X_1 & X_2 & X_3
        Dim X_5 As String = " where C.CodigoCliente = ?"
        SQL50 = "SELECT " & X_4 & " FROM tb01Clientes as C" & X_5 & ""


        cmd50.CommandText = SQL50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = Con50
        ' OleDb binds ? placeholders by position, so the parameter name here is only a label.
        cmd50.Parameters.AddWithValue("@CodigoCliente", IdCliente50)
        Dr50 = cmd50.ExecuteReader
        Dr50.Read()

        Me.NomeCliente = If(IsDBNull(Dr50("Designacao")) = True, "Vazio", Dr50("Designacao").ToString)
        Me.EnderecoCliente = If(IsDBNull(Dr50("Endereco")) = True, "Vazio", Dr50("Endereco").ToString)
        ' A null tax number becomes the nine-nines string rather than "Vazio", unlike the other
        ' fields.
        Me.NifCliente = If(IsDBNull(Dr50("Contribuinte")) = True, "999999999", Dr50("Contribuinte").ToString)

        Me.CodigoPais = If(IsDBNull(Dr50("CodigoPais")) = True, "Vazio", Dr50("CodigoPais").ToString)
        Me.CodigoProvincia = If(IsDBNull(Dr50("CodigoProvincia")) = True, "Vazio", Dr50("CodigoProvincia").ToString)
        Me.CodigoMunicipio = If(IsDBNull(Dr50("CodigoMunicipio")) = True, "Vazio", Dr50("CodigoMunicipio").ToString)

        Finally
            ' Dr50 stays Nothing if the query fails before ExecuteReader returns, which is why it
            ' is checked before closing.
            If Dr50 IsNot Nothing Then Dr50.Close()
            Con50.Close()
        End Try
    End Sub

End Class
