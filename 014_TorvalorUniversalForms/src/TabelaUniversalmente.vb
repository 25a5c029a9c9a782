' Shared data-access routines for any lookup table whose rows carry Numeracao, Codigo, Designacao
' and Excluido columns. The table name and connection string are passed on each call. Each method
' opens its own OleDb connection, runs one statement and closes it, so no state is kept between
' calls. ADICIONAR creates a row and returns its code, which is the key that ACTUALIZA, EXCLUIR,
' BUSCAR and BUSCAR_DESIGNACAO_POR_CODIGO take. Deletion is logical: EXCLUIR sets Excluido, the
' listing methods skip such rows, and the lookups by code or designation still find them.
Imports System.Data.OleDb
Imports Torvalor.Buscas
Imports Torvalor.Numeros

''' <summary>
''' Each instance is one row as handed back by the listing and lookup methods, holding its code,
''' designation and a position number; all database work is in the shared methods.
''' </summary>
Public Class TabelaUniversalmente

    ''' <summary>
    ''' 1-based position of the row within the result that produced it; BUSCAR sets 1 because it
    ''' returns a single row.
    ''' </summary>
    Property NumeroOrdem As Integer
    Property Designacao As String
    ''' <summary>
    ''' Holds the table's Codigo column, the key that the update, exclude and lookup methods match
    ''' on.
    ''' </summary>
    Property CodigoTabela As String


    '-- ADICIONAR REGISTO
    '-------------------------------------------------------------------------------------------
    Public Shared Function ADICIONAR(String_de_Conexao50 As String, Tabela50 As String, Designacao50 As String) As String

        ' The next Numeracao comes from BUSCAR_NOVA_NUMERACAO over this table's Numeracao column,
        ' and its text form, requested with length 2, becomes the Codigo; both are settled before
        ' the INSERT runs.
        Dim NovaNumeracao As Integer = BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, Tabela50, "Numeracao")
        Dim NovoCodigo As String
        NovoCodigo = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovaNumeracao, 2)
        '=========================================================================
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim SQL As String
        Dim Colunas As String
        Dim Valores As String

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        Colunas = "Numeracao, Codigo, Designacao, Excluido"
        ' Numeracao and the code go into the SQL text as literals, in the same order as Colunas,
        ' and only Designacao is bound through ?. Excluido starts False, so the row shows in the
        ' listings at once. With NovaNumeracao = 7, the list reads 7, then the quoted NovoCodigo,
        ' then ?, False.
        Valores = "" & NovaNumeracao & ", '" & NovoCodigo & "', ?, False"

        ' The table name is joined into the text because OleDb parameters bind only values, not
        ' identifiers. Tabela50 must name a table that holds all four columns.
        SQL = "INSERT INTO " & Tabela50 & " (" & Colunas & ") VALUES (" & Valores & ")"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' A Designacao of Nothing is stored as an empty string.
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        ' The INSERT executes on this call; no rows are read back from the reader.
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader()
        Conn.Close()

        ' Returning the generated code lets the caller address the new row in ACTUALIZA, EXCLUIR
        ' or BUSCAR.
        ADICIONAR = NovoCodigo
    End Function

    '-- ACTUALIZAR
    '----------------------------------------------------------------------------------
    Public Shared Function ACTUALIZA(String_de_Conexao50 As String, Tabela50 As String, CodigoProvincia50 As String, Designacao50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim SQL As String

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()
        ' OleDb binds ? placeholders by position, not by name, so the parameters below must be
        ' added as Designacao then Codigo. Swapping them would match on the new name and write the
        ' code into Designacao.
        SQL = "UPDATE " & Tabela50 & " SET  Designacao = ? WHERE Codigo = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        ' A code of Nothing becomes an empty string, so it only matches rows whose Codigo is
        ' empty.
        Cmd.Parameters.AddWithValue("@Codigo", If(CodigoProvincia50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader()
        Dim RegistosAfectados As Integer = Reader.RecordsAffected
        Conn.Close()
        ' Success means exactly one changed row. An unknown code gives 0 and a duplicated code
        ' gives 2 or more, and both return False. Excluded rows still match, so their designation
        ' can still be changed.
        If RegistosAfectados = 1 Then
            ACTUALIZA = True
        Else
            ACTUALIZA = False
        End If
    End Function

    '-- EXCLUIR
    '------------------------------------------------------------------------------------
    Public Shared Function EXCLUIR(String_de_Conexao50 As String, Tabela50 As String, CodigoProvincia50 As String) As Boolean

        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim SQL As String

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()
        Dim Complemento As String = " WHERE Codigo = ?"
        ' The row stays in the table with Excluido set. That drops it from LISTAR and the other
        ' listings, but not from the lookups by code.
        SQL = "UPDATE " & Tabela50 & " SET Excluido = True" & Complemento & ""
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Codigo", If(CodigoProvincia50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader()
        Dim RegistosAfectados As Integer = Reader.RecordsAffected
        Conn.Close()
        ' As in ACTUALIZA, the result is True only when exactly one row was marked.
        If RegistosAfectados = 1 Then
            EXCLUIR = True
        Else
            EXCLUIR = False
        End If
    End Function

    '-- LISTAR TODOS OS registo 
    ' --=====================================================================================
    Public Shared Function LISTAR(String_de_Conexao50 As String, Tabela50 As String) As List(Of TabelaUniversalmente)

        Dim Conn = New OleDbConnection
        Dim SQL As String
        Dim Colunas As String
        Dim CMD As New OleDbCommand
        Dim Tabela As TabelaUniversalmente


        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        Colunas = "Codigo, Designacao"
        ' Only non-excluded rows are listed, sorted by Designacao, so NumeroOrdem follows that
        ' sort.
        SQL = "SELECT " & Colunas & " FROM " & Tabela50 & " where Excluido = False ORDER BY Designacao"

        SQL = SQL
        CMD.CommandText = SQL
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        Dim Reader As OleDbDataReader = CMD.ExecuteReader
        '======================================================================
        Dim ListaTabela As New List(Of TabelaUniversalmente)
        Dim NumeroRegistos As Integer = 0

        While (Reader.Read())
            NumeroRegistos = NumeroRegistos + 1

            Tabela = New TabelaUniversalmente
            ' NumeroOrdem counts rows in read order, starting at 1, as in LISTAR_POR_NOME.
            Tabela.NumeroOrdem = NumeroRegistos
            ' Reader.Item returns Object, which is converted to String on assignment; a null
            ' Codigo or Designacao raises an exception here.
            Tabela.CodigoTabela = Reader.Item(0)
            Tabela.Designacao = Reader.Item(1)

            ListaTabela.Add(Tabela)
        End While
        Conn.Close()
        Return ListaTabela
    End Function

    '-- BUSCAR registo
    '-- ========================================================================================
    Public Shared Function BUSCAR(String_de_Conexao50 As String, Tabela50 As String, CodigoMunicipio50 As String) As TabelaUniversalmente
        Dim Conn = New OleDbConnection
        Dim SQL As String
        Dim Colunas As String
        Dim CMD As New OleDbCommand

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        Colunas = "Codigo, Designacao"
        ' The query does not check Excluido, so an excluded row is still returned by its code.
        SQL = "SELECT " & Colunas & " FROM " & Tabela50 & " WHERE Codigo = ?"

        SQL = SQL
        CMD.CommandText = SQL
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        CMD.Parameters.AddWithValue("@Codigo", If(CodigoMunicipio50, ""))
        Try
            Dim Reader As OleDbDataReader = CMD.ExecuteReader
            '======================================================================
            ' A code with no row gives Nothing.
            If Not Reader.Read() Then Return Nothing

            Dim Tabela As New TabelaUniversalmente

            Tabela.NumeroOrdem = 1
            Tabela.CodigoTabela = Reader.Item(0)
            Tabela.Designacao = Reader.Item(1)

            Return Tabela
        Finally
            ' Finally closes the connection on every exit, including the early Nothing return and
            ' any exception while reading.
            Conn.Close()
        End Try
    End Function

    '-- LISTAR POR NOME
    '-- ========================================================================================
    Public Shared Function LISTAR_POR_NOME(String_de_Conexao50 As String, Tabela50 As String, Designacao50 As String) As List(Of TabelaUniversalmente)
        Dim Conn = New OleDbConnection
        Dim SQL As String
        Dim Colunas As String
        Dim CMD As New OleDbCommand

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        Colunas = "Codigo, Designacao"
        ' There is no ORDER BY here, so NumeroOrdem follows whatever order the provider returns.
        SQL = "SELECT " & Colunas & " FROM " & Tabela50 & " where Excluido = False and designacao like ? "

        SQL = SQL
        CMD.CommandText = SQL
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        ' The term is wrapped in % wildcards for a contains match: "ana" becomes %ana%, which
        ' matches Luana. An empty or Nothing term gives %%, which matches every non-excluded row
        ' that has a designation.
        CMD.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")
        Dim Reader As OleDbDataReader = CMD.ExecuteReader
        '======================================================================
        Dim ListaTabela As New List(Of TabelaUniversalmente)
        Dim NumeroRegistos As Integer = 0

        While (Reader.Read())
            NumeroRegistos = NumeroRegistos + 1

            Dim Tabela As New TabelaUniversalmente
            Tabela.NumeroOrdem = NumeroRegistos
            Tabela.CodigoTabela = Reader.Item(0)
            Tabela.Designacao = Reader.Item(1)

            ListaTabela.Add(Tabela)
        End While
        Conn.Close()
        Return ListaTabela
    End Function

    '-- BUSCAR O CODIGO DO ITEM
    '------------------------------------------------------------------------------------------------------------------
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Tabela50 As String, Designacao50 As String) As String
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim SQL As String

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' Excluded rows are searched too. When designations are duplicated, only the first row
        ' read is used.
        SQL = "SELECT Codigo FROM " & Tabela50 & " WHERE Designacao = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Try
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader()
            ' With no matching row, Read returns False and Reader.Item(0) raises an exception,
            ' which reaches the caller after Finally closes the connection.
            Reader.Read()
            Dim Codigo As String = Reader.Item(0)
            Return (Codigo)
        Finally
            Conn.Close()
        End Try
    End Function


    '-- BUSCAR O CODIGO DO ITEM, QUANDO O ATRIBUTO CONFIBUE_SE BASE_DO_LOGIN has chave principal
    '------------------------------------------------------------------------------------------------------------------
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO_ID_PERSONALIZADO(String_de_Conexao50 As String, Tabela50 As String, Designacao50 As String, NomeChaPrinaria50 As String) As String
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim SQL As String

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' The key column name is placed into the SQL text as given, for tables whose key is not
        ' Codigo. The value is converted to String, so a numeric key of 15 comes back as "15".
        SQL = "SELECT " & NomeChaPrinaria50 & " FROM " & Tabela50 & " WHERE Designacao = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader()
        ' With no matching row, Reader.Item(0) raises an exception; with duplicate designations,
        ' the first row read wins.
        Reader.Read()
        Dim Codigo As String = Reader.Item(0)

        Conn.Close()

        Return (Codigo)
    End Function

    '-- BUSCAR A DESIGNACAO DO ITEM
    '------------------------------------------------------------------------------------------------------------------
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO(String_de_Conexao50 As String, Tabela50 As String, Codigo50 As String) As String
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim SQL As String

        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' Like BUSCAR, this does not filter on Excluido, so excluded codes still resolve to their
        ' designation.
        SQL = "SELECT Designacao FROM " & Tabela50 & " WHERE Codigo = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Codigo", If(Codigo50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader()
        ' A code with no row gives Nothing.
        If Not Reader.Read() Then
            Conn.Close()
            Return Nothing
        End If
        Dim Designacao As String = Reader.Item(0)
        Conn.Close()
        Return (Designacao)
    End Function
    '--==============================================================================================================
    '-- BUSCAR TODOS CODIGOS
    '--==============================================================================================================
    Public Shared Function LISTAR_TODOS_CODIGOS(String_de_Conexao50 As String, Tabela50 As String) As List(Of String)
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' GetString below does no conversion, so Codigo must be a text column, and the
        ' non-excluded rows must not hold a null code.
        CMD.CommandText = "SELECT Codigo FROM " & Tabela50 & " where Excluido = False"

        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        Dim Reader As OleDbDataReader = CMD.ExecuteReader()

        ' Codes are added in provider order, since the query has no ORDER BY.
        Dim ListaTodosNomes As New List(Of String)
        While (Reader.Read())
            ListaTodosNomes.Add(Reader.GetString(0))
        End While
        Conn.Close()
        Return ListaTodosNomes
    End Function

    Public Shared Sub BUSCAR_DESIGNACAO(String_de_Conexao50 As String, Tabela50 As String, comboDesignacao50 As ComboBox)
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Dim SQL As String
        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' False is concatenated as text, which yields Excluido = False in the SQL, the same filter
        ' the other listings use.
        SQL = "SELECT Designacao FROM " & Tabela50 & " WHERE Excluido = " & False & ""
        CMD.CommandText = SQL
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        Dim Reader As OleDbDataReader = CMD.ExecuteReader()

        ' Clearing first keeps repeated calls from appending the same designations again.
        comboDesignacao50.Items.Clear()
        While (Reader.Read())
            comboDesignacao50.Items.Add(Reader.Item(0))
        End While
        Conn.Close()
    End Sub

    '--==============================================================================================================
    '-- BUSCAR TODAS NOMES
    '--==============================================================================================================
    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String, Tabela50 As String) As List(Of String)
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' Same filter as LISTAR, but without sorting, and only the designations are returned.
        CMD.CommandText = "SELECT Designacao FROM " & Tabela50 & " where Excluido = False"

        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        Dim Reader As OleDbDataReader = CMD.ExecuteReader()
        Dim ListaTodosNomes As New List(Of String)
        While (Reader.Read())
            ListaTodosNomes.Add(Reader.GetString(0))
        End While
        Conn.Close()
        Return ListaTodosNomes
    End Function


    ' BUSCAR UM ATRIBUTO EM ESPECIFICO
    Public Shared Function LISTAR_TODOS_UM_ATRIBUTO(String_de_Conexao50 As String, Tabela50 As String, NomeAtributo50 As String) As List(Of String)
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        ' NomeAtributo50 is placed in the SQL text as a column name. GetString requires that
        ' column to be text with no nulls among the non-excluded rows.
        CMD.CommandText = "SELECT " & NomeAtributo50 & " FROM " & Tabela50 & " where Excluido = False"
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        Dim Reader As OleDbDataReader = CMD.ExecuteReader()

        Dim ListaTodosNomes As New List(Of String)
        While (Reader.Read())
            ListaTodosNomes.Add(Reader.GetString(0))
        End While
        Conn.Close()
        Return ListaTodosNomes
    End Function

    '--==============================================================================================================
    '-- BUSCAR TODAS NOMES
    '--==============================================================================================================
    Public Shared Function LISTAR_TODOS_NOMES_NO_COMBO_BOX(String_de_Conexao50 As String, Tabela50 As String, ComboAlvo50 As ComboBox) As List(Of String)
        Dim Conn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Conn.ConnectionString = String_de_Conexao50
        Conn.Open()

        CMD.CommandText = "SELECT Designacao FROM " & Tabela50 & " where Excluido = False"
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        Dim Reader As OleDbDataReader = CMD.ExecuteReader()
        Dim ListaTodosNomes As New List(Of String)
        ' The combo is cleared and then refilled with the same values, in the same order, as the
        ' returned list, so an index in one matches the other.
        ComboAlvo50.Items.Clear()
        While (Reader.Read())
            ComboAlvo50.Items.Add(Reader.GetString(0))
            ListaTodosNomes.Add(Reader.GetString(0))
        End While
        Conn.Close()
        Return ListaTodosNomes
    End Function
End Class
