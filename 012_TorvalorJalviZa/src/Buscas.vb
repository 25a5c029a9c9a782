' Wraps common single-value lookups and control-filling queries against an OLE DB database. Every
' shared method opens its own connection from the given connection string, builds a SELECT from
' caller-supplied table and column names, runs it and reads only the first column. The lookups
' read only the first row with a typed getter and close the connection in a Finally. Text filter
' values are bound through a positional ? parameter, while integer filter values are written
' straight into the SQL text. Two Subs instead load the results into a ComboBox or a DataGridView.
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Public Class Buscas

    ''' <summary>
    ''' Uses the same next-number rule as in Buscar: the column's maximum plus one, and 1 when the
    ''' table is empty, because GetInt32 on the NULL result throws and the Catch sets 0.
    ''' </summary>
    Public Shared Function BUSCAR_NOVA_NUMERACAO(ByVal String_de_Conexao50 As String, Nome_da_Tabela50 As String, ByVal Um_Campo_Alvo50 As String) As Integer
        Dim CN As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        CN.ConnectionString = String_de_Conexao50

        CN.Open()

        Dim tt As String = "SELECT MAX(" & Um_Campo_Alvo50 & ") FROM " & Nome_da_Tabela50 & ""

        MM.CommandText = tt
        MM.CommandType = CommandType.Text
        MM.Connection = CN
        RR = MM.ExecuteReader
        RR.Read()
        Dim v As Integer
        Try
            v = RR.GetInt32(0)
        Catch
            v = 0
        End Try
        CN.Close()
        Return v + 1
    End Function


    ''' <summary>
    ''' Reads the integer column from the first row whose filter column equals the text currently
    ''' shown in the ComboBox.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CODIGO_INTEIRO_DO_ITEM_DESTE_COMBO_BOX(ByVal Combo50 As Windows.Forms.ComboBox, ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, Nome_do_Campo_por_Buscar_valor_inteiro50 As String, Nome_do_campo_de_Filtro50 As String) As Integer


        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim str = "SELECT " & Nome_do_Campo_por_Buscar_valor_inteiro50 & " FROM " & Tabela50 & " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        ' OLE DB parameters are matched by position, not by name, so this single value fills the
        ' one ? in the WHERE clause.
        MM.Parameters.AddWithValue("?", Combo50.Text)

        Try
            RR = MM.ExecuteReader

            ' If no row matches, Read returns False and the following GetInt32 throws; the Finally
            ' still closes the connection.
            RR.Read()
            Dim vi As Integer

            vi = RR.GetInt32(0)

            Return vi
        Finally
            Cn.Close()
        End Try

    End Function


    ''' <summary>
    ''' Replaces the ComboBox items with every value of one column, which must hold text because
    ''' each row is read with GetString.
    ''' </summary>
    Public Shared Sub PREENCHER_COMBO_BOX(ByVal Combo50 As Windows.Forms.ComboBox, ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, Campo50 As String)

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim str = "SELECT " & Campo50 & " FROM " & Tabela50 & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Try
            RR = MM.ExecuteReader

            ' Items are cleared only after the query has run, so a failing query leaves the
            ' previous list in place, and repeated calls do not pile up entries.
            Combo50.Items.Clear()

            Dim S As String

            While RR.Read
                S = RR.GetString(0)
                Combo50.Items.Add(S)
            End While
        Finally
            Cn.Close()
        End Try

    End Sub



    ''' <summary>
    ''' Loads every column and row of the table and binds the grid to it through a DataView filtered
    ''' on the table's Nome column, so the table must have that column.
    ''' </summary>
    Public Shared Sub PREENCHER_GRELHA_APARTIR_DE_UMA_TABELA(ByVal Combo50 As System.Windows.Forms.DataGridView, ByVal String_de_Conexao50 As String, ByVal Tabela50 As String)

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        sql = "SELECT * FROM " & Tabela50 & ""

        sql = sql

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        RR = MM.ExecuteReader

        Dim dt As New DataTable
        ' Load reads the whole result into memory, so the grid keeps its data after the connection
        ' is closed below.
        dt.Load(RR)
        Combo50.DataSource = dt
        Combo50.Refresh()

        Dim dv As New DataView(dt)
        ' With the empty argument the pattern becomes Nome like '%%', which matches any Nome text.
        dv.RowFilter = (String.Format("Nome like '%{0}%'", ""))
        ' This second assignment replaces the DataTable binding made above, so the grid ends up
        ' showing the DataView.
        Combo50.DataSource = dv

        Cn.Close()

    End Sub

    ''' <summary>
    ''' Looks up an integer by a text key; the key is bound as a parameter, so quotes inside it need
    ''' no escaping.
    ''' </summary>
    Public Shared Function BUSCAR_INTEIRO_POR_UM_TEXTO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_inteiro50 As String, ByVal Nome_do_campo_String50 As String, ByVal valor_do_Campo_String50 As String) As Integer

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_String50 & " = ?"
        Dim ss = Nome_do_campo_inteiro50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        MM.Parameters.AddWithValue("?", valor_do_Campo_String50)

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As Integer

            vi = RR.GetInt32(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Looks up text by an integer key that is concatenated into the SQL; for example, filter
    ''' column Id and value 7 give WHERE Id = 7, with no quotes.
    ''' </summary>
    Public Shared Function BUSCAR_TEXTO_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_String50 As String, ByVal Nome_do_campo_inteiro50 As String, ByVal valor_do_Campo_Inteiro50 As Integer) As String

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_inteiro50 & " = " & valor_do_Campo_Inteiro50 & ""
        Dim ss = Nome_do_campo_String50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As String

            ' GetString needs a first row holding text; if the query returns no row, this read
            ' throws, and the Finally then closes the connection.
            vi = RR.GetString(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Reads an integer column by an integer key that is concatenated into the SQL text.
    ''' </summary>
    Public Shared Function BUSCAR_INTEIRO_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As Integer) As Integer

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_de_Filtro50 & " = " & valor_do_Campo_de_Filtro50 & ""
        Dim ss = Nome_do_campo_por_Buscar50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Try
            RR = MM.ExecuteReader

            RR.Read()
            ' vi is declared as String, so the Int32 read below becomes text and is converted back
            ' to Integer on Return; for example, 15 becomes "15" and then 15 again.
            Dim vi As String

            vi = RR.GetInt32(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads a text column by a text key bound through the positional ? parameter.
    ''' </summary>
    Public Shared Function BUSCAR_TEXTO_POR_UM_TEXTO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As String) As String

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"
        Dim ss = Nome_do_campo_por_Buscar50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        MM.Parameters.AddWithValue("?", valor_do_Campo_de_Filtro50)

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As String

            vi = RR.GetString(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Reads a Double column by an integer key written into the SQL; GetDouble expects the first
    ''' column to come back as a Double.
    ''' </summary>
    Public Shared Function BUSCAR_DOUBLE_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As Integer) As Double

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_de_Filtro50 & " = " & valor_do_Campo_de_Filtro50 & ""
        Dim ss = Nome_do_campo_por_Buscar50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As Double

            vi = RR.GetDouble(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Works like the integer-key Double lookup, but the text key is bound as a parameter instead
    ''' of being concatenated.
    ''' </summary>
    Public Shared Function BUSCAR_DOUBLE_POR_UM_texto(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As String) As Double

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"
        Dim ss = Nome_do_campo_por_Buscar50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        MM.Parameters.AddWithValue("?", valor_do_Campo_de_Filtro50)

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As Double

            vi = RR.GetDouble(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads a Boolean column by a text key; only the first row is read, so with duplicate keys the
    ''' provider's row order decides the result.
    ''' </summary>
    Public Shared Function BUSCAR_BOOLEANO_POR_UM_texto(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As String) As Boolean

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_de_Filtro50 & " = ?"
        Dim ss = Nome_do_campo_por_Buscar50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        MM.Parameters.AddWithValue("?", valor_do_Campo_de_Filtro50)

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As Boolean

            vi = RR.GetBoolean(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads a Boolean column by an integer key concatenated into the SQL, with the same first-row
    ''' rule as the other lookups.
    ''' </summary>
    Public Shared Function BUSCAR_BOOLEANO_POR_UM_INTEIRO(ByVal String_de_Conexao50 As String, ByVal Tabela50 As String, ByVal Nome_do_campo_BOOLEANO_por_Buscar50 As String, ByVal Nome_do_campo_de_Filtro50 As String, ByVal valor_do_Campo_de_Filtro50 As Integer) As Boolean

        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader

        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()

        Dim sql As String

        Dim Condi = " WHERE " & Nome_do_campo_de_Filtro50 & " = " & valor_do_Campo_de_Filtro50 & ""
        Dim ss = Nome_do_campo_BOOLEANO_por_Buscar50
        Dim str = "SELECT " & ss & " FROM " & Tabela50 & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn

        Try
            RR = MM.ExecuteReader

            RR.Read()
            Dim vi As Boolean

            vi = RR.GetBoolean(0)

            Return vi
        Finally
            Cn.Close()
        End Try
    End Function

End Class
