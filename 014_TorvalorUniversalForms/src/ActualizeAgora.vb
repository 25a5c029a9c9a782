' Updates two named rows of the string settings table tbConfVariaveisstring, one row per method,
' over a connection string the caller supplies. Both methods follow the same sequence: open the
' connection, bind the new value, run the UPDATE, read the affected-row count, close the
' connection and report whether exactly one row changed.
Imports System.Data
Imports System.Data.OleDb

Public Class ActualizeAgora

    Public Shared Function NOME_DO_MOMENTO(StCon50 As String, NovoNomeDoMomento50 As String) As Boolean

        Dim Cmd1 As String
        Dim Cmd2 As String

        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand

        Conn.ConnectionString = StCon50
        Conn.Open()

        Cmd1 = "Valor = ?"
        ' The row name is fixed in the SQL text, so only the new value is bound, through the
        ' single ? placeholder.
        Cmd2 = " WHERE Nome = 'NomeDoMemento'"

        Dim Leitor As OleDbDataReader
        Dim rowsAffected As Integer

        Comm.CommandText = "UPDATE tbConfVariaveisstring SET " & Cmd1 & "" & Cmd2 & ""
        ' A Nothing argument is stored as an empty string.
        Comm.Parameters.AddWithValue("@Valor", If(NovoNomeDoMomento50, ""))
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Leitor = Comm.ExecuteReader
        rowsAffected = Leitor.RecordsAffected
        Conn.Close()

        ' True only when exactly one row matched; no match and duplicate names both give False.
        If rowsAffected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Shared Function CODIGO_DO_MOMENTO(StCon50 As String, NovocODIGODoMomento50 As String) As Boolean

        Dim Cmd1 As String
        Dim Cmd2 As String

        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand

        Conn.ConnectionString = StCon50
        Conn.Open()

        Cmd1 = "Valor = ?"
        ' Same steps as the method above, aimed at a different fixed row name.
        Cmd2 = " WHERE Nome = 'CodigigoDoMemento'"

        Dim Leitor As OleDbDataReader
        Dim rowsAffected As Integer

        Comm.CommandText = "UPDATE tbConfVariaveisstring SET " & Cmd1 & "" & Cmd2 & ""
        Comm.Parameters.AddWithValue("@Valor", If(NovocODIGODoMomento50, ""))
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Leitor = Comm.ExecuteReader
        rowsAffected = Leitor.RecordsAffected
        Conn.Close()

        If rowsAffected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
