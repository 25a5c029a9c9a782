''' <summary>
''' Holds one row of the TabelasADD catalog (table code, name, creation SQL, default-row SQL, order
''' number, exists flag, app version, default value) and provides shared functions that work against
''' two databases. Catalog functions read and update TabelasADD and AtributosADD on the connection
''' string named "local"; creation, insert and schema functions run on the connection string named
''' "remote". A row loaded here carries SQL text that can be passed to ADICIONAR_UMA_NOVA_TABELA and
''' ADICIONAR_N_REGISTOS, and ACTUALIZAR_EXISTENCIA_DE_TABELA then records the outcome in the
''' JaExiste flag. Each function opens and closes its own connection, so no state is kept between
''' calls apart from the databases themselves.
''' </summary>
Public Class TabelasUpDate

    Public Property CodigoTabela As String
    Public Property NomeTabela As String
    ''' <summary>
    ''' Filled from the CodigoSqlTabela column; it is one statement, suited to
    ''' ADICIONAR_UMA_NOVA_TABELA.
    ''' </summary>
    Public Property CodigoSQLCriacao As String
    ''' <summary>
    ''' Filled from SqlRegistosPadrao; it may hold several statements separated by semicolons, which
    ''' ADICIONAR_N_REGISTOS splits and runs in one transaction.
    ''' </summary>
    Public Property CodigoSQLRegistosPadrao As String
    Public Property NumeroOrdem As Integer
    ''' <summary>
    ''' Mirrors the JaExiste column, which is the column the "NAO_EXISTENTES" and "INEXISTENTES"
    ''' list functions filter on.
    ''' </summary>
    Public Property ExisteJa As Boolean
    ''' <summary>
    ''' Filled from the VersaoDoAplicativo column.
    ''' </summary>
    Public Property VarsaoDoApp As Integer
    Public Property ValorPadrao As String


    '=================================================================================================

    Public Shared Function BUSCAR_UMA_TABELA_POR_CODIGO(ByVal StConecaoLocalDaRAIZ50 As String,
                                                        ByVal CodigoTabela50 As String) As TabelasUpDate
        ' Loads the TabelasADD row whose CodigoTabela equals the given code and copies its eight
        ' selected columns into a new object, reading them by position.
        Dim StSQL As String
        Dim STcampos01 As String
        Dim STcampos02 As String
        Dim STcampos03 As String
        Dim STcampos04 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        ' The order of these columns fixes the indexes Dr(0) to Dr(7) used below, so any change
        ' here must be mirrored there. The missing space after the comma is harmless once the two
        ' parts are joined.
        STcampos01 = "CodigoTabela, NomeTabela, CodigoSqlTabela, VersaoDoAplicativo,"
        STcampos02 = "JaExiste, NumeroOrdem, ValorPadrao, SqlRegistosPadrao"

        STcampos03 = STcampos01 & STcampos02
        ' OleDb matches "?" placeholders by position, not by name, so the "@CodigoTabela" name
        ' given later is only a label.
        STcampos04 = " WHERE CodigoTabela = ?"

        StSQL = "SELECT " & STcampos03 & " FROM TabelasADD" & STcampos04 & ""

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao
        ' A Nothing code is sent as an empty string instead of a null parameter.
        MeuCommando.Parameters.AddWithValue("@CodigoTabela", If(CodigoTabela50, String.Empty))
        Try

        Dim Dr As OleDb.OleDbDataReader
        Dr = MeuCommando.ExecuteReader()

        Dim xLista As New List(Of TabelasUpDate)
        ' The result of Read is not checked. When no row matches, the indexed reads below throw,
        ' so the caller gets an exception rather than Nothing, and the Finally block still closes
        ' the connection.
        Dr.Read()

        Dim minhaTabela As New TabelasUpDate

        ' Values arrive as Object and are converted implicitly, so a DBNull in any of these
        ' columns makes the assignment throw.
        minhaTabela.CodigoTabela = Dr(0)
        minhaTabela.NomeTabela = Dr(1)
        minhaTabela.CodigoSQLCriacao = Dr(2)
        minhaTabela.VarsaoDoApp = Dr(3)
        minhaTabela.ExisteJa = Dr(4)
        minhaTabela.NumeroOrdem = Dr(5)
        minhaTabela.ValorPadrao = Dr(6)
        minhaTabela.CodigoSQLRegistosPadrao = Dr(7)


            Return minhaTabela
        Finally
            MinhaConexao.Close()
        End Try

    End Function

    '=================================================================================================

    Public Shared Function LISTAR_TABELAS_NAO_EXISTENTES(ByVal StConecaoLocalDaRAIZ50 As String) _
                                                                                As List(Of TabelasUpDate)
        ' Works in two steps. It first reads the codes of catalog rows with JaExiste = False, then
        ' loads each full row through BUSCAR_UMA_TABELA_POR_CODIGO. Each lookup opens its own
        ' second connection while this reader is still open on the first one.
        Dim StSQL As String
        Dim STcampos00 As String
        Dim STcampos01 As String
        Dim STcampos02 As String
        Dim STcampos03 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        STcampos00 = " WHERE JaExiste = False"
        STcampos02 = " SELECT CodigoTabela FROM TabelasADD" & STcampos00 & ""

        StSQL = STcampos02

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao

        Dim Dr As OleDb.OleDbDataReader
        Dr = MeuCommando.ExecuteReader()

        Dim xLista As New List(Of TabelasUpDate)

        Dim Linha As Integer = 0
        Try
        Do While Dr.Read
            Dim CodigoTabela As String = Dr(0)
            Dim minhaTabela As TabelasUpDate = New TabelasUpDate
            ' This costs one extra connection and query per flagged row. The code always comes
            ' from TabelasADD itself, so the lookup finds a row unless the catalog changes in
            ' between.
            minhaTabela = BUSCAR_UMA_TABELA_POR_CODIGO(StConecaoLocalDaRAIZ50, CodigoTabela)
            xLista.Add(minhaTabela)
        Loop
        Finally
            MinhaConexao.Close()
        End Try

        ' Returns an empty list when no row is flagged False.
        Return xLista

    End Function


    '=================================================================================================

    Public Shared Function LISTAR_CODIGO_DE_TABELAS_NAO_EXISTENTES(ByVal StConecaoLocalDaRAIZ50 As String) _
                                                                                As List(Of String)
        ' Uses the same JaExiste = False filter as LISTAR_TABELAS_NAO_EXISTENTES, but returns only
        ' the codes, in one query with no per-row lookup.
        Dim StSQL As String
        Dim STcampos00 As String
        Dim STcampos01 As String
        Dim STcampos02 As String
        Dim STcampos03 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        STcampos00 = " WHERE JaExiste = False"
        STcampos02 = " SELECT CodigoTabela FROM TabelasADD" & STcampos00 & ""

        StSQL = STcampos02

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao

        Dim Dr As OleDb.OleDbDataReader
        Dr = MeuCommando.ExecuteReader()

        Dim xLista As New List(Of String)

        Dim Linha As Integer = 0
        Do While Dr.Read
            Dim CodigoTabela As String = Dr(0)
            xLista.Add(CodigoTabela)
        Loop

        MinhaConexao.Close()

        Return xLista

    End Function

    '=================================================================================================

    Public Shared Function ESTA_TABELA_EXISTE_NO_BANCO_DE_DADOS(ByVal StConexaoREMOTA50 As String,
                                                         ByVal NomeTabela50 As String) As Boolean

        ' Asks the remote provider's schema catalog, rather than querying the table, whether a
        ' table with this name exists.
        Dim conexao As New OleDb.OleDbConnection(StConexaoREMOTA50)

        Try
            conexao.Open()
            ' The restriction slots are catalog, schema, table name and table type. Leaving the
            ' first two as Nothing matches any catalog and schema, and "TABLE" leaves out views
            ' and system tables.
            Dim restrictions() As String = New String() {Nothing, Nothing, NomeTabela50, "TABLE"}
            Dim schemaTable As DataTable = conexao.GetOleDbSchemaTable(
                                                            OleDb.OleDbSchemaGuid.Tables, restrictions)
            ' True as soon as at least one matching schema row comes back.
            Return (Not (schemaTable Is Nothing) AndAlso schemaTable.Rows.Count > 0)
        Catch ex As Exception
            ' Any failure, including a failed Open, gives False. A False result therefore means
            ' either "not found" or "could not check".
            Return False
        Finally
            If conexao.State = ConnectionState.Open Then
                conexao.Close()
            End If
        End Try

    End Function
    '=========================================================================

    Public Shared Function ADICIONAR_UMA_NOVA_TABELA(ByVal StConecaoREMOTA50 As String,
                                                      ByVal CodigoSQL50 As String) As Boolean
        ' Runs one SQL statement of any kind on the remote database. The result is True only when
        ' no exception occurs.
        Dim conexao As New OleDb.OleDbConnection(StConecaoREMOTA50)

        Try
            conexao.Open()
            Dim COMANDO As New OleDb.OleDbCommand(CodigoSQL50, conexao)
            ' This runs outside a transaction, and the affected-row count is not used.
            COMANDO.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            ' Errors are swallowed and reported only as False.
            Return False
        Finally
            If conexao.State = ConnectionState.Open Then
                conexao.Close()
            End If
        End Try

    End Function

    '=========================================================================

    Public Shared Function ADICIONAR_N_REGISTOS(ByVal StConecaoREMOTA50 As String,
                                               ByVal SQL50 As String) As Boolean

        ' Null, blank, or text of at most 10 characters after trimming counts as nothing to
        ' insert, and returns True without connecting. For example, "  ;  " trims to ";", which
        ' has length 1, so it returns True.
        If (SQL50 Is Nothing OrElse SQL50.Trim().Length <= 10) Then
            Return True
        End If

        Dim conexao As New OleDb.OleDbConnection(StConecaoREMOTA50)
        Dim Tx As OleDb.OleDbTransaction = Nothing

        Try
            conexao.Open()
            ' All statements share one transaction, so either every statement is applied or, after
            ' an error, none of them is.
            Tx = conexao.BeginTransaction()

            ' The split is plain text, so no statement may contain a semicolon inside a literal.
            ' RemoveEmptyEntries drops the empty pieces from ";;" or a trailing ";". For example,
            ' "INSERT A; INSERT B;" becomes "INSERT A" and " INSERT B", which are trimmed on the
            ' next line.
            Dim Linhas As String() = SQL50.Split(New String() {";"}, StringSplitOptions.RemoveEmptyEntries)

            For Each s As String In Linhas
                Dim COMANDO As New OleDb.OleDbCommand(s.Trim(), conexao, Tx)
                COMANDO.ExecuteNonQuery()
            Next

            Tx.Commit()
            Return True

        Catch ex As Exception

            If Tx IsNot Nothing Then
                ' Rolls back the statements already executed before the failing one. Tx is still
                ' Nothing only if Open or BeginTransaction failed.
                Tx.Rollback()
            End If

            Return False
        Finally
            If conexao.State = ConnectionState.Open Then
                conexao.Close()
            End If
        End Try

    End Function

    '=================================================================================================

    Public Shared Function ACTUALIZAR_EXISTENCIA_DE_TABELA(ByVal StConecaoLocalDaRAIZ50 As String,
                                                 ByVal CodigoTabela50 As String,
                                                 ByVal JaExiste50 As Boolean) As Boolean
        ' Sets the JaExiste flag of one TabelasADD row, found by its code, on the local
        ' connection.
        Dim StSQL As String
        Dim StCampo02 As String
        Dim StCampos04 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        ' The Boolean is concatenated as text. For example, True gives "JaExiste = True", which
        ' the provider reads as a Boolean literal.
        StCampo02 = "JaExiste = " & JaExiste50 & ""

        StCampos04 = " WHERE CodigoTabela = ?"

        StSQL = "UPDATE TabelasADD" & " SET " & StCampo02 & "" & StCampos04 & ""

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao
        ' Binds the code to the single "?" in the WHERE clause.
        MeuCommando.Parameters.AddWithValue("@CodigoTabela", If(CodigoTabela50, String.Empty))

        Dim Dr As OleDb.OleDbDataReader
        Dim records As Integer
        Try
            ' The UPDATE runs through ExecuteReader, and RecordsAffected on the resulting reader
            ' gives the number of updated rows. If the call throws, the exception leaves the
            ' function after the Finally block.
            Dr = MeuCommando.ExecuteReader()

            records = Dr.RecordsAffected
        Finally
            MinhaConexao.Close()
        End Try

        ' True only when exactly one row was updated. An unknown code (0 rows) and a duplicated
        ' code (2 or more rows, all of them updated) both return False.
        If records = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    '=================================================================================================

    Public Shared Function ACTUALIZAR_EXISTENCIA1(ByVal StConecaoLocalDaRAIZ50 As String,
                                                 ByVal CodigoAtributo50 As String,
                                                 ByVal JaExiste50 As Boolean) As Boolean
        ' Same pattern as ACTUALIZAR_EXISTENCIA_DE_TABELA, but it applies to AtributosADD and is
        ' keyed by the CodigoAributo column, spelled as in that table.
        Dim StSQL As String
        Dim StCampo02 As String
        Dim StCampos04 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        StCampo02 = "JaExiste = " & JaExiste50 & ""

        StCampos04 = " WHERE CodigoAributo = ?"
        StSQL = "UPDATE AtributosADD" & " SET " & StCampo02 & "" & StCampos04 & ""

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao
        ' Fills the single "?" placeholder; a Nothing code is sent as an empty string.
        MeuCommando.Parameters.AddWithValue("@CodigoAributo", If(CodigoAtributo50, String.Empty))

        Dim Dr As OleDb.OleDbDataReader
        Dim records As Integer
        Try
            Dr = MeuCommando.ExecuteReader()

            records = Dr.RecordsAffected
        Finally
            MinhaConexao.Close()
        End Try

        If records = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    '=================================================================================================

    Public Shared Function DESACTUALIZAR_TODAS_EXISTENCIAS(ByVal StConecaoLocalDaRAIZ50 As String
                                              ) As Boolean
        ' Resets JaExiste to False on every row of AtributosADD, because the statement has no
        ' WHERE clause.
        Dim StSQL As String
        Dim StCampo02 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        StCampo02 = "JaExiste = False"


        StSQL = "UPDATE AtributosADD" & " SET " & StCampo02 & ""

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao

        Dim Dr As OleDb.OleDbDataReader
        Dim records As Integer
        Try
            Dr = MeuCommando.ExecuteReader()

            records = Dr.RecordsAffected
        Finally
            MinhaConexao.Close()
        End Try

        ' True when at least one row of AtributosADD was reset.
        If records >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Runs on the remote connection. The table and column names are joined into the SQL text, and
    ''' only the value is a parameter, so both names must be valid identifiers in the target
    ''' database.
    ''' </summary>
    Public Shared Function ACTUALIZAR_VALORES_DE_UMA_CHAVE_ESTRANGEIRA(ByVal StRemota50 As String,
                                                                       ByVal NomeTabela50 As String,
                                                                       ByVal NomeChaveEstrangeiraNestaTabela50 As String,
                                                                       ByVal ValorDaChave50 As String) As Boolean
        Dim StSQL As String
        Dim StCampoAct As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StRemota50
        MinhaConexao.Open()

        StCampoAct = "" & NomeChaveEstrangeiraNestaTabela50 & " = ?"
        ' There is no WHERE, so the key column is set on every row of the table. The result is
        ' True when at least one row was updated.
        StSQL = "UPDATE " & NomeTabela50 & " SET " & StCampoAct & ""

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao
        ' The value fills the only "?" placeholder. A Nothing value is sent as an empty string,
        ' not as a null.
        MeuCommando.Parameters.AddWithValue("@ValorDaChave", If(ValorDaChave50, String.Empty))

        Dim Dr As OleDb.OleDbDataReader
        Dim records As Integer
        Try
            Dr = MeuCommando.ExecuteReader()

            records = Dr.RecordsAffected
        Finally
            MinhaConexao.Close()
        End Try

        If records >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads every CodigoAributo in AtributosADD, since STcampos00 is empty and there is no filter.
    ''' Each code is loaded through BUSCAR_UMA_TABELA_POR_CODIGO, which searches TabelasADD by
    ''' CodigoTabela. Every attribute code must therefore also exist there, otherwise that lookup
    ''' throws and the whole call fails.
    ''' </summary>
    Public Shared Function LISTAR_VARIAVEIS_TODAS_VARIAVEIS(ByVal StConecaoLocalDaRAIZ50 As String) _
                                                                                As List(Of TabelasUpDate)
        Dim StSQL As String
        Dim STcampos00 As String
        Dim STcampos02 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()


        STcampos00 = ""
        STcampos02 = "SELECT CodigoAributo FROM AtributosADD" & STcampos00 & ""

        StSQL = STcampos02

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao

        Dim Dr As OleDb.OleDbDataReader
        Dr = MeuCommando.ExecuteReader()

        Dim xLista As New List(Of TabelasUpDate)

        Dim Linha As Integer = 0
        Try
        Do While Dr.Read
            Dim CodigoVariavel As String = Dr(0)
            Dim minhaTabela As New TabelasUpDate
            ' Opens a separate connection per code while this reader stays open.
            minhaTabela = BUSCAR_UMA_TABELA_POR_CODIGO(StConecaoLocalDaRAIZ50, CodigoVariavel)
            xLista.Add(minhaTabela)
            Linha += 1
        Loop
        Finally
            MinhaConexao.Close()
        End Try

        Return xLista

    End Function

    ''' <summary>
    ''' Same as LISTAR_VARIAVEIS_TODAS_VARIAVEIS, but only for AtributosADD rows whose JaExiste is
    ''' False. It has the same requirement that each code exists as a CodigoTabela in TabelasADD.
    ''' </summary>
    Public Shared Function LISTAR_VARIAVEIS_ATRINUTO_INEXISTENTES(ByVal StConecaoLocalDaRAIZ50 As String) _
                                                                                As List(Of TabelasUpDate)
        Dim StSQL As String
        Dim STcampos00 As String
        Dim STcampos02 As String

        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()

        STcampos00 = " WHERE JaExiste = False"
        STcampos02 = "SELECT CodigoAributo FROM AtributosADD" & STcampos00 & ""

        StSQL = STcampos02

        StSQL = StSQL

        MeuCommando.CommandText = StSQL
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao

        Dim Dr As OleDb.OleDbDataReader
        Dr = MeuCommando.ExecuteReader()

        Dim xLista As New List(Of TabelasUpDate)

        Dim Linha As Integer = 0
        Try
        Do While Dr.Read
            Dim CodigoVariavel As String = Dr(0)
            Dim minhaTabela As New TabelasUpDate
            minhaTabela = BUSCAR_UMA_TABELA_POR_CODIGO(StConecaoLocalDaRAIZ50, CodigoVariavel)
            xLista.Add(minhaTabela)
            Linha += 1
        Loop
        Finally
            MinhaConexao.Close()
        End Try

        ' Returns an empty list when no attribute row is flagged False.
        Return xLista

    End Function

End Class
