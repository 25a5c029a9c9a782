' Reads and writes rows of the tb100ActEncoAGT table through OLE DB, where each economic activity
' has a code, a designation and an Excluido flag. Each method opens its own connection from the
' string given to the constructor, runs one parameterized or fixed SQL command, copies the result
' into plain values or new instances of the class, and closes the connection. Removal only sets
' Excluido to True, so listing queries filter on Excluido = False while single-row lookups by code
' or designation do not. Methods can be called in any order and share no state besides the
' connection string.
Imports System.Data.OleDb

Public Class ActividadesEconomicas
    ''' <summary>
    ''' Data fields filled by the lookup and listing methods; the CRUD methods ignore them and work
    ''' only from their arguments.
    ''' </summary>
    Property Numeracao As Integer
    Property Codigo_CAE As String
    Property Designacao As String
    Property Foi_excluido As Boolean

    ''' <summary>
    ''' Held per instance and passed on to every instance the queries create, so returned objects
    ''' can run the same queries against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Inserts one row and returns True whenever ExecuteReader does not throw; it does not check
    ''' whether the code already exists.
    ''' </summary>
    Public Function ADICIONAR(Codigo_CAE50 As String, Designacao50 As String) As Boolean

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        Dim campos As String = "CodigoDaActividadeEconomica, Designacao, Excluido"
        Dim valores As String = "?, ?,"
        ' Appended as a literal rather than a parameter so every new row starts with Excluido =
        ' False and appears in the listing methods at once.
        Dim valor_logico_inicial As String = "False"
        Dim valor_a_inserir As String = valores & valor_logico_inicial

        CMD.CommandText = "INSERT INTO tb100ActEncoAGT (" & campos & ") VALUES (" & valor_a_inserir & ")"
        ' OLE DB binds "?" placeholders by position, not by name, so these Add calls must follow
        ' the column order in campos; a Nothing argument is stored as an empty string.
        CMD.Parameters.AddWithValue("?", If(Codigo_CAE50, ""))
        CMD.Parameters.AddWithValue("?", If(Designacao50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()
        Conn.Close()
        Return True
    End Function

    ''' <summary>
    ''' Changes the designation of the row whose code matches, keeping the code as the key.
    ''' </summary>
    Public Function ACTUALIZAR_DESIGNACAO(Codigo50 As String, Designacao50 As String) As Boolean

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "UPDATE tb100ActEncoAGT SET Designacao = ? WHERE CodigoDaActividadeEconomica = ?"
        ' The SET placeholder comes before the WHERE placeholder in the SQL, so the designation
        ' must be added first and the code second.
        CMD.Parameters.AddWithValue("?", If(Designacao50, ""))
        CMD.Parameters.AddWithValue("?", If(Codigo50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()
        Dim contador As Integer = DR.RecordsAffected

        Conn.Close()

        'pode passar a funcao
        If contador = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The reverse of ACTUALIZAR_DESIGNACAO: finds the row by its designation and writes a new code
    ''' into it, with the same one-row success rule.
    ''' </summary>
    Public Function ACTUALIZAR_CODIGO(Codigo50 As String, Designacao50 As String) As Boolean

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "UPDATE tb100ActEncoAGT SET CodigoDaActividadeEconomica = ? WHERE Designacao = ?"
        CMD.Parameters.AddWithValue("?", If(Codigo50, ""))
        CMD.Parameters.AddWithValue("?", If(Designacao50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()
        Dim contador As Integer = DR.RecordsAffected

        Conn.Close()

        'pode passar a funcao
        If contador = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Soft delete by code; because the function is declared As String, the Boolean results reach
    ''' the caller as the text "True" or "False".
    ''' </summary>
    Public Function EXCLUIR(Codigo_serie50 As String) As String

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "UPDATE tb100ActEncoAGT SET Excluido = True WHERE CodigoDaActividadeEconomica = ?"
        CMD.Parameters.AddWithValue("?", If(Codigo_serie50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()

        Conn.Close()

        'pode passar a funcao
        Dim contador As Integer = DR.RecordsAffected

        If contador = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds one instance for a code, including excluded rows since the query has no Excluido
    ''' filter.
    ''' </summary>
    Public Function BUSCAR_UMA_UNIDADE(Codigo50 As String) As ActividadesEconomicas

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "SELECT Designacao, Excluido FROM tb100ActEncoAGT WHERE CodigoDaActividadeEconomica = ?"
        CMD.Parameters.AddWithValue("?", If(Codigo50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()

        Dim ActividadesEconomicas50 As New ActividadesEconomicas(String_de_conexao_local80)
        Try
            ' If no row matches, Read returns False and the GetString call below throws; the
            ' Finally still closes the connection and the exception reaches the caller.
            DR.Read()
            ' The code is taken from the argument, not from the row, so it keeps the caller's
            ' spelling.
            ActividadesEconomicas50.Codigo_CAE = Codigo50
            ActividadesEconomicas50.Designacao = DR.GetString(0)
            ActividadesEconomicas50.Foi_excluido = DR.GetBoolean(1)
        Finally
            Conn.Close()
        End Try

        'pode passar a funcao
        Return ActividadesEconomicas50
    End Function

    ''' <summary>
    ''' Returns every non-excluded activity as full instances, sorted alphabetically by designation,
    ''' or an empty list when none exist.
    ''' </summary>
    Public Function Listar_Todas_Categorias() As List(Of ActividadesEconomicas)

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        'não podes dar delete, dar update na coluna excluido para active
        Dim campos As String = "CodigoDaActividadeEconomica, Designacao, Excluido"
        ' Built only from constant text, so no user input enters this SQL.
        CMD.CommandText = "SELECT " & campos & " FROM tb100ActEncoAGT where Excluido = False" & " ORDER BY Designacao"

        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn


        'executar o comando
        DR = CMD.ExecuteReader()

        Dim lista_de_todas_categorias50 As New List(Of ActividadesEconomicas)
        Dim contador As Integer = 1
        Do While DR.Read = True
            Dim ActividadesEconomicas50 As New ActividadesEconomicas(String_de_conexao_local80)
            ActividadesEconomicas50.Codigo_CAE = DR.GetString(0)
            ActividadesEconomicas50.Designacao = DR.GetString(1)
            ActividadesEconomicas50.Foi_excluido = DR.GetBoolean(2)
            lista_de_todas_categorias50.Add(ActividadesEconomicas50)
        Loop

        Conn.Close()

        'pode passar a funcao
        Return lista_de_todas_categorias50
    End Function

    ''' <summary>
    ''' Same as Listar_Todas_Categorias, but restricted to designations containing the filter text.
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(Filtro_Nome50 As String) As List(Of ActividadesEconomicas)

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        Dim filtro As String = " WHERE Designacao LIKE ? AND Excluido = False"

        Dim campos As String = "CodigoDaActividadeEconomica, Designacao, Excluido"
        CMD.CommandText = "SELECT " & campos & " FROM tb100ActEncoAGT" & filtro & " ORDER BY Designacao"
        ' The filter is wrapped in wildcards on both sides: "agri" becomes "%agri%" and matches
        ' any designation containing it; a Nothing filter becomes "%%" and matches every active
        ' row.
        CMD.Parameters.AddWithValue("?", "%" & Filtro_Nome50 & "%")

        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn


        'executar o comando
        DR = CMD.ExecuteReader()

        Dim lista_de_todas_categorias50 As New List(Of ActividadesEconomicas)
        Dim contador As Integer = 1
        Do While DR.Read = True
            Dim ActividadesEconomicas50 As New ActividadesEconomicas(String_de_conexao_local80)
            ActividadesEconomicas50.Codigo_CAE = DR.GetString(0)
            ActividadesEconomicas50.Designacao = DR.GetString(1)
            ActividadesEconomicas50.Foi_excluido = DR.GetBoolean(2)
            lista_de_todas_categorias50.Add(ActividadesEconomicas50)
        Loop

        Conn.Close()

        'pode passar a funcao
        Return lista_de_todas_categorias50
    End Function

    ''' <summary>
    ''' Returns the code of the first row with this exact designation, excluded or not; with no
    ''' match, GetString throws and the Finally closes the connection before the exception leaves.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_UMA_ACTIVIDADE(Designacao50 As String) As String

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "SELECT CodigoDaActividadeEconomica FROM tb100ActEncoAGT WHERE Designacao = ?"
        CMD.Parameters.AddWithValue("?", If(Designacao50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()

        Dim codigo_da_unidade50 As String = Nothing
        Try
            DR.Read()

            codigo_da_unidade50 = DR.GetString(0)
        Finally
            Conn.Close()
        End Try

        'pode passar a funcao
        Return codigo_da_unidade50
    End Function

    ''' <summary>
    ''' Returns the designation for a code, regardless of Excluido; a missing code makes GetString
    ''' throw.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_UMA_ACTIVIDADE11(Codigo_CAE50 As String) As String

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "SELECT Designacao FROM tb100ActEncoAGT WHERE CodigoDaActividadeEconomica = ?"
        CMD.Parameters.AddWithValue("?", If(Codigo_CAE50, ""))
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()

        DR.Read()

        Dim Designacao50 As String = DR.GetString(0)

        Conn.Close()

        'pode passar a funcao
        Return Designacao50
    End Function

    ''' <summary>
    ''' Returns only the designations of non-excluded rows, in alphabetical order.
    ''' </summary>
    Public Function LISTAR_NOME_DE_UNIDADE_DE_PRODUTO() As List(Of String)

        'abrir a conneccao
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_conexao_local80
        Conn.Open()
        Dim DR As OleDbDataReader

        CMD.CommandText = "SELECT Designacao FROM tb100ActEncoAGT WHERE Excluido = False ORDER BY Designacao"
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn

        'executar o comando
        DR = CMD.ExecuteReader()


        Dim lista_Designacao50 As New List(Of String)
        Dim Designacao50 As String
        Do While DR.Read = True
            Designacao50 = DR.GetString(0)
            lista_Designacao50.Add(Designacao50)
        Loop

        Conn.Close()

        'pode passar a funcao
        Return lista_Designacao50
    End Function
End Class
