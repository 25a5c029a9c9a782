' Reads one text setting from tbConfVariaveisstring and returns its Valor. A single caller
' argument chooses which of two fixed setting keys is read. The connection, command and reader are
' all released in the Finally block, even when the query fails.
Imports System.Data.OleDb
Public Class BuscarAgora
    Public Shared Function BUSCAR_CODIGO_OU_NOME_DO_MOMENTO(StCon50 As String, Nome_ou_COdigo50 As String) As String
        ' The key comes only from these two literals, so the concatenated SQL never carries caller
        ' text; any argument other than "codigo" (case-insensitive) selects the name key.
        Dim campo As String = "NomeDoMemento"
        If UCase(Nome_ou_COdigo50) = "CODIGO" Then
            campo = "CodigigoDoMemento"
        End If
        Dim StSQL As String

        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor0 As OleDbDataReader

        Dim codigo As String
        Try
        ConexaoLocal10000.ConnectionString = StCon50
        ConexaoLocal10000.Open()
        StSQL = "SELECT Valor FROM tbConfVariaveisstring WHERE Nome = '" & campo & "'"

        Comando10000.CommandText = StSQL
        Comando10000.CommandType = CommandType.Text
        '_____________________________________________________________________________
        Comando10000.Connection = ConexaoLocal10000

        leitor0 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''


        '_____________________________________________________________________________
        leitor0.Read()

        ' Only the first matching row is read; if no row matches, Read returns False and GetString
        ' throws, so the Finally block runs and the exception reaches the caller.
        codigo = leitor0.GetString(0)
        Finally
            If leitor0 IsNot Nothing Then leitor0.Close()
            ConexaoLocal10000.Close()
            Comando10000.Dispose()
            ConexaoLocal10000.Dispose()
        End Try
        Return codigo
    End Function

End Class
