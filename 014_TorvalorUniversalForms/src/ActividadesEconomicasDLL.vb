' Manages the economic activity catalogue in table tb100ActEncoAGT over OLE DB, where each row
' holds a code, a designation and an Excluido flag. Every method opens its own connection from the
' string given to the constructor, runs one parameterized statement and closes it, so no
' connection is shared between calls. Rows are added with the flag off and edited by code or by
' designation. EXCLUIR hides a row by setting the flag instead of deleting it, and the list
' queries return only unflagged rows sorted by designation.
Imports System.Data.OleDb

''' <summary>
''' Serves both as the data-access object and as the record type its queries return.
''' </summary>
Public Class ActividadesEconomicasDLL
    Public Property Numeracao As Integer
    Public Property Codigo_CAE As String
    Public Property Designacao As String

    Public Property Foi_excluido As Boolean
    ''' <summary>
    ''' Every query result is a new instance built with this same string, so a returned object can
    ''' run further queries.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Inserts a row with Excluido fixed to False in the SQL text, so it shows up in the list
    ''' queries at once. OLE DB binds ? markers by position, not by the @ names, so the code must be
    ''' added before the designation. A Nothing argument is stored as an empty string. The method
    ''' returns True whenever the insert runs without an exception, and it does not check for
    ''' duplicate codes.
    ''' </summary>
    Public Function ADICIONAR(ByVal Codigo_CAE50 As String, ByVal Designacao50 As String) As Boolean

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Colunas_Existentes = "CodigoDaActividadeEconomica, Designacao, Excluido"
        Dim Colunas_a_inserir = "?, ?," & "False"
        Dim Sql = "INSERT INTO tb100ActEncoAGT (" & Colunas_Existentes & ") VALUES (" & Colunas_a_inserir & ")"

        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Codigo", If(Codigo_CAE50, ""))
        cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader()

        conn.Close()
        Return True

    End Function
    ''' <summary>
    ''' Renames the row found by code, adding the new designation for SET before the code for WHERE
    ''' to match the marker order. It returns True only when exactly one row changed. For example,
    ''' an unknown code changes 0 rows and gives False, and a code shared by two rows updates both
    ''' but still gives False.
    ''' </summary>
    Public Function ACTUALIZAR_DESIGNACAO(ByVal Codigo50 As String, ByVal Designacao50 As String) As Boolean

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand


        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql As String
        Dim Reader As OleDbDataReader
        Sql = "UPDATE tb100ActEncoAGT SET Designacao = ? WHERE CodigoDaActividadeEconomica = ?"

        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        cmd.Parameters.AddWithValue("@Codigo", If(Codigo50, ""))


        Reader = cmd.ExecuteReader()

        Dim Check As Integer = Reader.RecordsAffected
        Reader.Close()
        conn.Close()

        If Check = 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Does the inverse lookup: it finds the row by designation and replaces its code, binding the
    ''' new code first and the designation second. The result follows the same exactly-one-row rule,
    ''' and rows already flagged Excluido are changed too, because the WHERE does not test the flag.
    ''' </summary>
    Public Function ACTUALIZAR_CODIGO(ByVal Codigo50 As String, ByVal Designacao50 As String) As Boolean

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand


        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql As String
        Dim Reader As OleDbDataReader
        Sql = "UPDATE tb100ActEncoAGT SET CodigoDaActividadeEconomica = ? WHERE Designacao = ?"

        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Codigo", If(Codigo50, ""))
        cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))


        Reader = cmd.ExecuteReader()

        Dim Check As Integer = Reader.RecordsAffected
        Reader.Close()
        conn.Close()

        If Check = 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Soft-deletes by setting Excluido to True, so lookups by code still find the row while the
    ''' list methods skip it. The outcome comes back as the CStr text of a Boolean rather than as a
    ''' Boolean.
    ''' </summary>
    Public Function EXCLUIR(ByVal Codigo_serie50 As String) As String

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql = "UPDATE tb100ActEncoAGT SET Excluido = True WHERE CodigoDaActividadeEconomica = ?"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Codigo", If(Codigo_serie50, ""))

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader
        conn.Close()

        Dim Check As Integer = Reader.RecordsAffected
        If Check = 1 Then
            Return CStr(True)
        Else
            Return CStr(False)
        End If
    End Function
    ''' <summary>
    ''' Loads one activity by code into a new instance, using only the first row read and including
    ''' flagged rows. Codigo_CAE is copied from the argument, not read back. If no row matches, Read
    ''' returns False and GetString raises an exception, and the Finally still closes the
    ''' connection.
    ''' </summary>
    Public Function BUSCAR_UMA_UNIDADE(ByVal Codigo50 As String) As ActividadesEconomicasDLL
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql = "SELECT Designacao, Excluido FROM tb100ActEncoAGT WHERE CodigoDaActividadeEconomica = ?"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Codigo", If(Codigo50, ""))

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader
        Try
            Reader.Read()

            Dim Obj As New ActividadesEconomicasDLL(String_de_conexao_local80)
            Obj.Codigo_CAE = Codigo50
            Obj.Designacao = Reader.GetString(0)
            Obj.Foi_excluido = Reader.GetBoolean(1)

            Return (Obj)
        Finally
            conn.Close()
        End Try


    End Function
    ''' <summary>
    ''' Returns unflagged activities ordered by designation, and an empty table gives an empty list.
    ''' The ordinals 0 to 2 follow the order in Colunas_Existentes, so that string and the Get calls
    ''' must change together.
    ''' </summary>
    Public Function Listar_Todas_Categorias() As List(Of ActividadesEconomicasDLL)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Dim Colunas_Existentes = "CodigoDaActividadeEconomica, Designacao, Excluido"
        Dim Sql = "SELECT " & Colunas_Existentes & " FROM tb100ActEncoAGT where Excluido = False ORDER BY Designacao"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader

        Dim Lista As New List(Of ActividadesEconomicasDLL)
        Dim Numeracao = 1

        While (Reader.Read)
            Dim Obj As New ActividadesEconomicasDLL(String_de_conexao_local80)

            Obj.Codigo_CAE = Reader.GetString(0)
            Obj.Designacao = Reader.GetString(1)
            Obj.Foi_excluido = Reader.GetBoolean(2)

            Lista.Add(Obj)
        End While


        conn.Close()


        Return (Lista)
    End Function


    ''' <summary>
    ''' Works like Listar_Todas_Categorias but keeps only designations that contain the filter; for
    ''' example, "agri" becomes the pattern "%agri%". VB concatenation treats Nothing as empty, so a
    ''' Nothing filter gives "%%", which matches every unflagged row.
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(ByVal Filtro_Nome50 As String) As List(Of ActividadesEconomicasDLL)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Filtro = " WHERE Designacao LIKE ? AND Excluido = False"
        Dim Colunas_Existentes = "CodigoDaActividadeEconomica, Designacao, Excluido"
        Dim Sql = "SELECT " & Colunas_Existentes & " FROM tb100ActEncoAGT" & Filtro & " ORDER BY Designacao"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Filtro", "%" & Filtro_Nome50 & "%")

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader

        Dim Lista As New List(Of ActividadesEconomicasDLL)
        Dim Numeracao = 1

        While (Reader.Read)
            Dim Obj As New ActividadesEconomicasDLL(String_de_conexao_local80)

            Obj.Codigo_CAE = Reader.GetString(0)
            Obj.Designacao = Reader.GetString(1)
            Obj.Foi_excluido = Reader.GetBoolean(2)

            Lista.Add(Obj)
        End While


        conn.Close()


        Return (Lista)
    End Function

    ''' <summary>
    ''' Returns the code of the first row read whose designation equals the argument, flagged or
    ''' not. With no match, GetString raises an exception after the Finally has been set up to close
    ''' the connection.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_UMA_ACTIVIDADE(ByVal Designacao50 As String) As String
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql = "SELECT CodigoDaActividadeEconomica FROM tb100ActEncoAGT WHERE Designacao = ?"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader
        Try
            Reader.Read()

            Dim Variavel_out As String = Reader.GetString(0)

            Return (Variavel_out)
        Finally
            conn.Close()
        End Try

    End Function


    ''' <summary>
    ''' Returns the designation for a code, including flagged rows.
    ''' ConstantesDaEmpresaParte2DLL.BUSCAR_TODAS_CONSTANTES calls it with the stored company CAE,
    ''' so that code needs a matching row; with none, GetString raises an exception.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_UMA_ACTIVIDADE(ByVal Codigo_CAE50 As String) As String
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql = "SELECT Designacao FROM tb100ActEncoAGT WHERE CodigoDaActividadeEconomica = ?"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@Codigo", If(Codigo_CAE50, ""))

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader
        Reader.Read()

        Dim Variavel_out As String = Reader.GetString(0)


        conn.Close()

        Return (Variavel_out)

    End Function

    ''' <summary>
    ''' Returns only the sorted designations of unflagged rows, for callers that need names alone.
    ''' </summary>
    Public Function LISTAR_NOME_DE_UNIDADE_DE_PRODUTO() As List(Of String)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim Sql = "SELECT Designacao FROM tb100ActEncoAGT WHERE Excluido = False ORDER BY Designacao"
        cmd.CommandText = Sql
        cmd.CommandType = System.Data.CommandType.Text
        cmd.Connection = conn

        Dim Reader As OleDbDataReader

        Reader = cmd.ExecuteReader

        Dim Lista As New List(Of String)

        While (Reader.Read)
            Dim Omzjinha As String = Reader.GetString(0)
            Lista.Add(Omzjinha)
        End While


        conn.Close()


        Return (Lista)
    End Function
End Class
