' Holds a VAT-regime default in one module and, in the other, a lookup that returns a table's key
' value for a given Designacao through OLE DB.
Imports System.Data.OleDb
Imports Torvalor.ACCESS

Module paranada
    Public regimeDoIva As String = "Regime Geral"
End Module

Module Paranadamesmo
    Public Function BUSCAR_CODIGO_POR_DESIGNACAO_ID_PERSONALIZADO(String_de_Conexao50 As String, Tabela50 As String, Designacao50 As String, NomeChaPrinaria50 As String) As String
        Dim connection As New System.Data.OleDb.OleDbConnection
        Dim oleda As New System.Data.OleDb.OleDbCommand
        Dim data As System.Data.OleDb.OleDbDataReader
        connection.ConnectionString = String_de_Conexao50
        connection.Open()
        Dim sqlquery As String
        ' The table and key column names are concatenated into the SQL; only Designacao is passed
        ' as a parameter. OLE DB binds "?" by position, so the "@Designacao" name has no effect,
        ' and a Nothing designation is sent as "".
        sqlquery = "SELECT " & NomeChaPrinaria50 & " FROM " & Tabela50 & " WHERE Designacao = ?"
        oleda.CommandText = sqlquery
        oleda.CommandType = CommandType.Text
        oleda.Connection = connection
        oleda.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Dim Codigo As String
        Try
            data = oleda.ExecuteReader
            ' Only the first matching row is read. With no match, reading data(0) throws, and the
            ' Finally block still closes the connection.
            data.Read()
            Codigo = data(0)
        Finally
            connection.Close()
        End Try
        Return Codigo
    End Function
End Module
