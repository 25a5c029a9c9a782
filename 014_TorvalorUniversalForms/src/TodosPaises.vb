' Shared lookups over the country table Tb00TodosPaisesPaises. Each method takes the connection
' string as an argument, opens a connection for its one query and closes it afterwards. Countries
' are keyed by CodigoIsoDoPais and named by Designacao. The methods translate between the two,
' test whether a name or code exists, read the Excluido flag and list names. None of the queries
' filters on Excluido, so flagged countries are still found and listed.
Imports System.Data.OleDb

Public Class TodosPaises
    Public Property CodigoIsoDoPais As String
    Public Property Designacao As String

    ''' <summary>
    ''' Exact match on Designacao. With several matches, the first row read wins, since there is no
    ''' ORDER BY. With none, Item(0) raises after the Finally closes the connection, so Codigo's
    ''' initial Nothing is not what the caller gets.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(StCon50 As String, Designacao50 As String) As String
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = StCon50
        maquinaDeConexao.Open()
        Dim StCon As String = "SELECT CodigoIsoDoPais FROM Tb00TodosPaisesPaises WHERE Designacao = ?"
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        Dim Codigo As String = Nothing
        Try
            LeitorDaBaseDeDados = comando.ExecuteReader
            LeitorDaBaseDeDados.Read()
            Codigo = LeitorDaBaseDeDados.Item(0)
        Finally
            maquinaDeConexao.Close()
        End Try
        Return Codigo
    End Function
    ''' <summary>
    ''' Reverse of BUSCAR_CODIGO_POR_DESIGNACAO: looks up by CodigoIsoDoPais and returns Designacao.
    ''' A row must exist, or Item(0) raises.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(StCon50 As String, CodigoIso50 As String) As String
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = StCon50
        maquinaDeConexao.Open()
        Dim StCon As String = "SELECT Designacao FROM Tb00TodosPaisesPaises WHERE CodigoIsoDoPais = ?"
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(CodigoIso50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        Dim Designacao As String = Nothing
        Try
            LeitorDaBaseDeDados = comando.ExecuteReader
            LeitorDaBaseDeDados.Read()
            Designacao = LeitorDaBaseDeDados.Item(0)
        Finally
            maquinaDeConexao.Close()
        End Try
        Return Designacao
    End Function
    ''' <summary>
    ''' COUNT always returns one row, so Read always succeeds. The result is True for one or more
    ''' matches, so duplicated names also give True.
    ''' </summary>
    Public Shared Function EXISTE_UM_PAIS_COM_ESTE_NOME(StCon50 As String, Nome50 As String) As Boolean
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = StCon50
        maquinaDeConexao.Open()
        Dim criterio As String = " WHERE Designacao = ?"
        Dim StCon As String = "SELECT COUNT(CodigoIsoDoPais) FROM Tb00TodosPaisesPaises" _
                              & criterio _
                              & ""
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(Nome50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDb.OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        LeitorDaBaseDeDados.Read()
        Dim Numero_de_registos As Integer = LeitorDaBaseDeDados.Item(0)
        maquinaDeConexao.Close()
        Return Numero_de_registos > 0
    End Function
    ''' <summary>
    ''' Returns the stored Excluido value. An unknown code makes Item(0) raise rather than return
    ''' False.
    ''' </summary>
    Public Shared Function ESTE_PAIS_GERAL_ESTA_EXCLUIDO(StCon50 As String, CodigoIso50 As String) As Boolean
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = StCon50
        maquinaDeConexao.Open()
        Dim StCon As String = "SELECT Excluido FROM Tb00TodosPaisesPaises WHERE CodigoIsoDoPais = ?"
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(CodigoIso50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        Dim Excluido As Boolean
        Try
            LeitorDaBaseDeDados = comando.ExecuteReader
            LeitorDaBaseDeDados.Read()
            Excluido = LeitorDaBaseDeDados.Item(0)
        Finally
            maquinaDeConexao.Close()
        End Try
        Return Excluido
    End Function
    ''' <summary>
    ''' The argument, despite its name, is compared with CodigoIsoDoPais. The result is True when at
    ''' least one row has that code.
    ''' </summary>
    Public Shared Function EXISTE_UM_PAIS_COM_ESTE_CODIGO_ISO(StCon50 As String, Nome50 As String) As Boolean
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = StCon50
        maquinaDeConexao.Open()
        Dim criterio As String = " WHERE CodigoIsoDoPais = ?"
        Dim StCon As String = "SELECT COUNT(CodigoIsoDoPais) FROM Tb00TodosPaisesPaises" _
                              & criterio _
                              & ""
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(Nome50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDb.OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        LeitorDaBaseDeDados.Read()
        Dim Numero_de_registos As Integer = LeitorDaBaseDeDados.Item(0)
        maquinaDeConexao.Close()
        Return Numero_de_registos > 0
    End Function
    ''' <summary>
    ''' Lists every country name, flagged ones included, sorted by Designacao. GetString requires
    ''' non-null values.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(StCon50 As String) As List(Of String)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = StCon50
        maquinaDeConexao.Open()
        comando.CommandText = "SELECT Designacao FROM Tb00TodosPaisesPaises ORDER BY Designacao"
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of String)
        Do While LeitorDaBaseDeDados.Read()
            Lista.Add(LeitorDaBaseDeDados.GetString(0))
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function


End Class
