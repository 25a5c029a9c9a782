' Reads single values from an OLE DB database, with each shared function opening its own
' connection from the supplied connection string and closing it before it returns.
' BUSCAR_NOVA_NUMERACAO derives the next sequence number from a column's maximum. The other two
' read the Valor column of tbConfVariaveisstring for a fixed Nome key.
Imports System.Data.OleDb
Public Class Buscar

    Public Shared Function BUSCAR_NOVA_NUMERACAO(ByVal String_de_Conexao50 As String, Nome_da_Tabela50 As String, ByVal Um_Campo_Alvo50 As String) As Integer
        Dim CN As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        CN.ConnectionString = String_de_Conexao50

        CN.Open()

        ' The table and column names are concatenated straight into the SQL text, so they must be
        ' valid identifiers for the database.
        Dim tt As String = "SELECT MAX(" & Um_Campo_Alvo50 & ") FROM " & Nome_da_Tabela50 & ""

        MM.CommandText = tt
        MM.CommandType = CommandType.Text
        MM.Connection = CN
        RR = MM.ExecuteReader
        RR.Read()
        Dim v As Integer
        ' MAX over an empty table yields NULL and GetInt32 throws, so the Catch turns that into 0
        ' and the method returns 1; a maximum of 41 returns 42.
        Try
            v = RR.GetInt32(0)
        Catch
            v = 0
        End Try
        CN.Close()
        Return v + 1
    End Function

    Public Shared Function BUSCAR_CODIGO_DO_MOMENTO(ByVal St50 As String) As String
        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = St50
        Cn.Open()

        Dim sql As String

        ' Only the first matching row is read; if none exists, reading RR(0) throws, and the
        ' Finally still closes the connection before the exception reaches the caller.
        sql = "SELECT Valor FROM tbConfVariaveisstring where Nome = '" + "CodigigoDoMemento" + "'"

        sql = sql

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Dim Codigo As String
        Try
            RR = MM.ExecuteReader

            RR.Read()

            Codigo = RR(0)
        Finally
            Cn.Close()
        End Try

        Return Codigo

    End Function

    Public Shared Function BUSCAR_NOME_DO_MOMENTO(ByVal St50 As String) As String
        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = St50
        Cn.Open()

        Dim sql As String

        sql = "SELECT Valor FROM tbConfVariaveisstring where Nome = '" + "NomeDoMemento" + "'"

        sql = sql

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Dim Codigo As String
        Try
            RR = MM.ExecuteReader

            RR.Read()

            Codigo = RR(0)
        Finally
            Cn.Close()
        End Try

        Return Codigo

    End Function
End Class
