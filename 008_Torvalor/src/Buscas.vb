' Looks up single values and lists from an OLE DB database for Windows Forms controls. Every
' member is Shared, so callers pass the connection string and the table and column names on each
' call. Each member opens its own connection, builds one SELECT statement by joining the given
' names into the SQL text, runs it, and closes the connection. Most lookup functions read only the
' first row of the result. When no row matches, the typed read throws and the error reaches the
' caller after the Finally has closed the connection. Text filter values travel as positional OLE
' DB parameters, while integer filter values are written into the SQL text.
Imports System.Data.OleDb
Public Class Buscas


    ''' <summary>
    ''' Returns one more than the largest value in the given column, for use as the next number.
    ''' Example: if the maximum is 41 the result is 42. On an empty table MAX yields NULL, GetInt32
    ''' throws, the Catch sets 0 and the result is 1. The same fallback applies when the column is
    ''' not a 32-bit integer, so such a column also gives 1.
    ''' </summary>
    Public Shared Function BUSCAR_NOVA_NUMERACAO(ByVal String_de_Conexao50 As String, ByVal Nome_da_Tabela50 As String, ByVal Um_Campo_Alvo50 As String) As Integer
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()


        ' An aggregate with no GROUP BY yields exactly one row, so the single Read below has a row
        ' to land on even for an empty table.
        SQL = "SELECT MAX(" & Um_Campo_Alvo50 & ") FROM " & Nome_da_Tabela50 & ""

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        Dim numeracao_a_devolver As Integer
        ' Only the read of the value is guarded; an error while opening the connection or running
        ' the query is not caught here.
        Try
            numeracao_a_devolver = sqlReader.GetInt32(0)

        Catch ex As Exception
            numeracao_a_devolver = 0


        End Try

        Conexao.Close()

        Return numeracao_a_devolver + 1
    End Function

    ''' <summary>
    ''' Returns the integer in one column of the first row whose filter column equals the text
    ''' currently shown in the combo box, turning a displayed text into its number. If no row
    ''' matches, Read returns False and GetInt32 throws; the Finally still closes the connection and
    ''' the exception goes to the caller. When several rows match, only the first row the database
    ''' returns is used.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CODIGO_INTEIRO_DO_ITEM_DESTE_COMBO_BOX(ByVal Combo50 As ComboBox, ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_Campo_por_Buscar_valor_inteiro50 As String, ByVal Nome_do_campo_de_Filtro50 As String) As Integer
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()


        SQL = "SELECT " & Nome_do_Campo_por_Buscar_valor_inteiro50 & " FROM " & Tabela50 & " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"

        SQL = SQL

        cmd.CommandText = SQL
        ' OLE DB binds parameters by position, so the name given here is ignored and this value
        ' fills the single ? in the WHERE clause.
        cmd.Parameters.AddWithValue("?", Combo50.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim um_inteiro_a_devolver As Integer
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            um_inteiro_a_devolver = sqlReader.GetInt32(0)
        Finally
            Conexao.Close()
        End Try
        Return um_inteiro_a_devolver
    End Function


    ''' <summary>
    ''' Replaces the combo box items with the values of one text column from every row of the table,
    ''' in the order the database returns them.
    ''' </summary>
    Public Shared Sub PREENCHER_COMBO_BOX(ByVal Combo50 As ComboBox, ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Campo50 As String)

        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()


        SQL = "SELECT " & Campo50 & " FROM " & Tabela50 & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim temp As String

        Try
            sqlReader = cmd.ExecuteReader

            ' Items are cleared only after the query has run, so a failing query leaves the
            ' previous list in place. GetString throws on a NULL or non-text value, and the items
            ' read before that row stay in the list.
            Combo50.Items.Clear()
            While sqlReader.Read
                temp = sqlReader.GetString(0)
                Combo50.Items.Add(temp)
            End While
        Finally
            Conexao.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Loads every row and column of the table into a DataTable, binds it to the given grid, and
    ''' then rebinds the grid through a DataView over the same data.
    ''' </summary>
    Public Shared Sub PREENCHER_GRELHA_APARTIR_DE_UMA_TABELA(ByVal Combo50 As DataGridView, ByVal String_de_Conexao50 As String, ByVal Tabela50 As String)

        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()


        SQL = "SELECT * FROM " & Tabela50 & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        sqlReader = cmd.ExecuteReader

        Dim DT As New DataTable
        DT.Load(sqlReader)
        ' This first binding is replaced a few lines below by the DataView, which is what the grid
        ' finally shows.
        Combo50.DataSource = DT
        Combo50.Refresh()

        Dim dv As DataView = New DataView(DT)
        ' RowFilter is checked against the table's columns, so the table must have a column named
        ' Nome, or this line throws and the grid stays bound to the plain table.
        dv.RowFilter = String.Format("Nome like '%{0}%'", "")

        Combo50.DataSource = dv
        Conexao.Close()

    End Sub


    ''' <summary>
    ''' Finds the integer column of the first row whose text column equals the given text; it is the
    ''' reverse of BUSCAR_TEXTO_POR_UM_INTEIRO. If no row matches, GetInt32 throws after the Finally
    ''' has closed the connection.
    ''' </summary>
    Public Shared Function BUSCAR_INTEIRO_POR_UM_TEXTO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_inteiro50 As String, ByVal Nome_do_campo_String50 As String, ByVal valor_do_Campo_String50 As String) As Integer
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_String50 & " = ?"

        Dim parte_a_devolver As String = Nome_do_campo_inteiro50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        ' The text value is sent as a positional parameter, so quotes inside it do not alter the
        ' statement.
        cmd.Parameters.AddWithValue("?", valor_do_Campo_String50)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As Integer
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetInt32(0)
        Finally
            Conexao.Close()
        End Try

        Return devolver
    End Function



    ''' <summary>
    ''' Returns the text column of the first row whose integer column equals the given number.
    ''' Example: with table Clientes, text column Nome, integer column Id and value 7, the statement
    ''' is SELECT Nome FROM Clientes WHERE Id = 7. GetString throws when the value is NULL or no row
    ''' matches.
    ''' </summary>
    Public Shared Function BUSCAR_TEXTO_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_String50 As String, ByVal Nome_do_campo_inteiro50 As String, ByVal valor_do_Campo_Inteiro50 As Integer) As String
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        ' The integer is joined in as its decimal text, so a negative value gives = -3 and needs
        ' no quoting.
        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_inteiro50 & " = " & valor_do_Campo_Inteiro50 & ""
        Dim parte_a_devolver As String = Nome_do_campo_String50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As String = Nothing
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetString(0)
        Finally
            Conexao.Close()
        End Try

        Return devolver
    End Function


    ''' <summary>
    ''' Returns an integer column of the first row whose integer filter column equals the given
    ''' number.
    ''' </summary>
    Public Shared Function BUSCAR_INTEIRO_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As Integer) As Integer
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_de_Filtro50 & " = " & valor_do_Campo_de_Filtro50 & ""
        Dim parte_a_devolver As String = Nome_do_campo_por_Buscar50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        ' The Int32 read below is stored in this String local and converted back to Integer by the
        ' Return, so the value passes through its decimal text: 15 becomes "15" and then 15 again.
        Dim devolver As String = Nothing
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetInt32(0)
        Finally
            Conexao.Close()
        End Try

        Return devolver
    End Function

    ''' <summary>
    ''' The first row whose filter column equals the given text supplies the value of the other
    ''' column, which GetString requires to be non-NULL text.
    ''' </summary>
    Public Shared Function BUSCAR_TEXTO_POR_UM_TEXTO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As String) As String
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"
        Dim parte_a_devolver As String = Nome_do_campo_por_Buscar50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", valor_do_Campo_de_Filtro50)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As String = Nothing
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetString(0)
        Finally
            Conexao.Close()
        End Try

        Return devolver
    End Function

    ''' <summary>
    ''' Returns a floating-point column of the first row matched by an integer filter. GetDouble
    ''' performs no conversion, so the column must already hold a double-precision value; other
    ''' numeric types throw InvalidCastException.
    ''' </summary>
    Public Shared Function BUSCAR_DOUBLE_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As Integer) As Double
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_de_Filtro50 & " = " & valor_do_Campo_de_Filtro50 & ""
        Dim parte_a_devolver As String = Nome_do_campo_por_Buscar50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As Double
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetDouble(0)
        Finally
            Conexao.Close()
        End Try

        Return devolver
    End Function

    ''' <summary>
    ''' Works like BUSCAR_DOUBLE_POR_UM_INTEIRO, except that the filter value is text and is sent as
    ''' a positional parameter.
    ''' </summary>
    Public Shared Function BUSCAR_DOUBLE_POR_UM_texto(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As String) As Double
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"
        Dim parte_a_devolver As String = Nome_do_campo_por_Buscar50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", valor_do_Campo_de_Filtro50)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As Double
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetDouble(0)
        Finally
            Conexao.Close()
        End Try
        Return devolver
    End Function
    ''' <summary>
    ''' Returns a Boolean column of the first row whose filter column equals the given text.
    ''' GetBoolean needs a real Boolean column and throws on NULL or when no row matches.
    ''' </summary>
    Public Shared Function BUSCAR_BOOLEANO_POR_UM_texto(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As String) As Boolean
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"
        Dim parte_a_devolver As String = Nome_do_campo_por_Buscar50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", valor_do_Campo_de_Filtro50)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As Boolean
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetBoolean(0)
        Finally
            Conexao.Close()
        End Try
        Return devolver
    End Function

    ''' <summary>
    ''' Integer-filter form of the Boolean lookup; the number is placed in the SQL text, as in the
    ''' other integer lookups.
    ''' </summary>
    Public Shared Function BUSCAR_BOOLEANO_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_BOOLEANO_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As Integer) As Boolean
        Dim SQL As String

        Dim Conexao As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        Conexao.ConnectionString = String_de_Conexao50

        Conexao.Open()

        Dim parte_de_filtro As String = " WHERE " & Nome_do_campo_de_Filtro50 & " = " & valor_do_Campo_de_Filtro50 & ""
        Dim parte_a_devolver As String = Nome_do_campo_BOOLEANO_por_Buscar50

        SQL = "SELECT " & parte_a_devolver & " FROM " & Tabela50 & "" & parte_de_filtro & ""

        SQL = SQL

        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao

        Dim sqlReader As OleDb.OleDbDataReader
        Dim devolver As Boolean
        Try
            sqlReader = cmd.ExecuteReader

            sqlReader.Read()
            devolver = sqlReader.GetBoolean(0)
        Finally
            Conexao.Close()
        End Try

        Return devolver
    End Function


End Class
