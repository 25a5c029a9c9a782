''' <summary>
''' Holds one signer record from tbConfVariaveisAssinantes (code, designation, title, honorific,
''' name, gender) and provides shared methods that read and write that table through OleDb. Each
''' method opens its own connection from the connection string passed in, binds any parameters to
''' positional ? placeholders, and closes the connection before returning normally. LISTAR reads the
''' codes in Numeroordem order and hands each one to BUSCAR_POR_CODIGO, so a full list costs one
''' extra query per signer. ACTUALIZAR changes one signer's title, honorific, name and gender by
''' code, while INICIALIZAR_TODOS_NOMES writes the same name and gender into every row.
''' </summary>
Public Class ChefeAssinante
#Region "Propriedades"
    Public Property Codigo As String
    Public Property Designacao As String
    Public Property Titulo As String
    Public Property Honorifico As String
    Public Property Nome As String
    Public Property Genero As String
#End Region

#Region "DML"

    ''' <summary>
    ''' Returns the signer whose CodigoAssinante equals Codigo50, and a Nothing code is sent as an
    ''' empty string. The result of Read is not checked, so the code must match a row: on an empty
    ''' result the first Item access raises an exception, which propagates after Finally closes the
    ''' connection. A DBNull in any column also fails on the implicit conversion to String.
    ''' </summary>
    Public Shared Function BUSCAR_POR_CODIGO(ByVal St50 As String, ByVal Codigo50 As String) As ChefeAssinante
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = St50
        Conn.Open()
        Dim Campos As String = "CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero"
        Dim Filtro = " WHERE CodigoAssinante = ?"
        Dim SQL_select As String = ("SELECT " & Campos & " FROM tbConfVariaveisAssinantes" & Filtro & "")
        SQL_select = SQL_select

        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        ' OleDb binds text-command parameters by position, not by name, so this single value fills
        ' the one ? in Filtro.
        Comm.Parameters.AddWithValue("@CodigoAssinante", If(Codigo50, ""))

        Dim Res1 As Data.OleDb.OleDbDataReader

        Dim Linha As ChefeAssinante = Nothing
        Try
        Res1 = Comm.ExecuteReader()
        Res1.Read()
        Linha = New ChefeAssinante()
        Linha.Codigo = Res1.Item(0)
        Linha.Designacao = Res1.Item(1)
        Linha.Titulo = Res1.Item(2)
        Linha.Honorifico = Res1.Item(3)
        Linha.Nome = Res1.Item(4)
        Linha.Genero = Res1.Item(5)
        Finally
            Conn.Close()
        End Try
        Return Linha
    End Function

    Public Shared Function ACTUALIZAR(ByVal St50 As String, ByVal Codigo50 As String, ByVal Titulo50 As String, ByVal Honorifico50 As String, ByVal Nome50 As String, ByVal Genero50 As String) As Boolean
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = St50
        Conn.Open()

        ' The five ? placeholders are filled in the order the parameters are added below, so the
        ' AddWithValue calls must keep the same order as these column assignments, with the code
        ' last for the WHERE clause.
        Dim Valor1_ As String = ("TituloDoAssinante = ?, TituloHonorifico = ?,")
        Dim Valor2_ As String = ("NomeDoAssinante = ?, Genero = ?")

        Dim Filtr = " WHERE CodigoAssinante = ?"

        Dim Valores As String = Valor1_ & Valor2_

        Dim SQL_Update As String = "UPDATE tbConfVariaveisAssinantes SET " & Valores & "" & Filtr & ""

        Comm.CommandText = SQL_Update
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@TituloDoAssinante", If(Titulo50, ""))
        Comm.Parameters.AddWithValue("@TituloHonorifico", If(Honorifico50, ""))
        Comm.Parameters.AddWithValue("@NomeDoAssinante", If(Nome50, ""))
        Comm.Parameters.AddWithValue("@Genero", If(Genero50, ""))
        Comm.Parameters.AddWithValue("@CodigoAssinante", If(Codigo50, ""))

        Dim Res1 As Data.OleDb.OleDbDataReader

        Res1 = Comm.ExecuteReader()
        Dim LinhasAfectadas As Integer = Res1.RecordsAffected()

        Conn.Close()
        If (LinhasAfectadas = 1) Then
            Return True
        Else
            Return True
        End If
    End Function

    Public Shared Function INICIALIZAR_TODOS_NOMES(ByVal St50 As String, ByVal Nome50 As String, ByVal Genero50 As String) As Boolean
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = St50
        Conn.Open()

        Dim Valor1_ As String = ("")
        Dim Valor2_ As String = ("NomeDoAssinante = ?, Genero = ?")

        ' An empty filter leaves the UPDATE without a WHERE clause, so every row of
        ' tbConfVariaveisAssinantes receives the same name and gender.
        Dim Filtr = ""

        Dim Valores As String = Valor1_ & Valor2_

        Dim SQL_Update As String = "UPDATE tbConfVariaveisAssinantes SET " & Valores & "" & Filtr & ""

        Comm.CommandText = SQL_Update
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@NomeDoAssinante", If(Nome50, ""))
        Comm.Parameters.AddWithValue("@Genero", If(Genero50, ""))

        Dim Res1 As Data.OleDb.OleDbDataReader

        Res1 = Comm.ExecuteReader()
        Dim LinhasAfectadas As Integer = Res1.RecordsAffected()

        Conn.Close()
        If (LinhasAfectadas = 1) Then
            Return True
        Else
            Return True
        End If
    End Function

#End Region

#Region "DQL"

    Public Shared Function LISTAR(ByVal St50 As String) As List(Of ChefeAssinante)
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = St50
        Conn.Open()

        ' Only codes are selected here. The full record for each code is loaded by
        ' BUSCAR_POR_CODIGO, which opens a second connection while this reader is still open.
        Dim SQL_select As String = ("SELECT CodigoAssinante FROM tbConfVariaveisAssinantes" & " ORDER BY Numeroordem" & "")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn

        Dim Res1 As Data.OleDb.OleDbDataReader

        Dim Lista As New List(Of ChefeAssinante)
        Try
        Res1 = Comm.ExecuteReader()

        Dim contador = 0
        ' populate list
        While (Res1.Read())
            Dim Linha As New ChefeAssinante()
            Linha = BUSCAR_POR_CODIGO(St50, Res1.Item(0))
            Lista.Add(Linha)
        End While
        Finally
            Conn.Close()
        End Try
        Return Lista
    End Function

#End Region
End Class
