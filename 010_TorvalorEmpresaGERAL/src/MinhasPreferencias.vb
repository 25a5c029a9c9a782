' Reads and writes named settings kept in several OLE DB tables, one per kind of value: doubles in
' tb00PreferenciasGerais, integers in tbConfVariveisInteiras, booleans in tbConfVariveisBoleanas,
' text in tbConfVariaveisstring, larger values in tbConfVariaveisStringRich and dates in
' tbConfVariveisDatas. Every method opens its own connection from the given connection string,
' runs one command and closes the connection, so no state carries between calls and they can be
' made in any order. The readers match on Nome and read only the first matching row. All readers
' except ESTA_VARIAVEL_EXISTE return a fallback when the read fails. Writers return True when at
' least one row changed, and the group variants match on Grupo instead.
Imports System.Data.OleDb

Public Class MinhasPreferencias
    ''' <summary>
    ''' Looks up a Double by name in tb00PreferenciasGerais, the same table
    ''' ACTUALIZAR_PREFERENCIA_double writes. A missing name gives 0 after a message box that names
    ''' it.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_DOUBLE(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Double
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQL = "SELECT Valor FROM tb00PreferenciasGerais where Nome = ?"
        SQL = SQL
        cmd.CommandText = SQL
        ' OLE DB binds "?" placeholders by position, so the parameter name is ignored. A Nothing
        ' name is sent as an empty string, which matches only a row whose Nome is empty.
        cmd.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        ' Read returns False when no row matches. The reader is then not on a row, so GetDouble
        ' below throws, and the Catch turns that into the message and 0.
        dr.Read()
        Dim tt As Double = 0
        Try
            ' GetDouble does no conversion, so a column stored as another numeric type also throws
            ' and lands in the Catch.
            tt = dr.GetDouble(0)
        Catch ex As Exception
            MessageBox.Show("A variável " & Nome_da_Preferencia50 & " não foi encontrada!")
            tt = 0
        End Try
        con.Close()
        Return tt
    End Function


    ''' <summary>
    ''' Writes a Double by name into tb00PreferenciasGerais. An unknown name changes nothing,
    ''' inserts nothing and returns False.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_double(ByVal St50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Double) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        ' The number and the name are parameters, added in the order of the placeholders.
        Dim SQQl = "UPDATE tb00PreferenciasGerais SET Valor= ? where Nome = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", Novo_Valor50)
        cmd.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        ' For an UPDATE run through ExecuteReader, RecordsAffected holds the count of changed
        ' rows. For example, two rows sharing the name give 2, which still returns True.
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Writes to tbConfVariveisInteiras, the table BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS reads.
    ''' Only the name is passed as a parameter.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_Inteiras(ByVal St50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Integer) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        ' The integer goes into the SQL as its decimal text: 42 gives "SET Valor= 42 where Nome =
        ' ?" and -3 gives "SET Valor= -3".
        Dim SQQl = "UPDATE tbConfVariveisInteiras SET Valor= " & Novo_Valor50 & " where Nome = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Reads from tbConfVariveisBoleanas by name. A missing row, or a value that fails to convert,
    ''' yields False without any message.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Boolean
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQL = "SELECT Valor FROM tbConfVariveisBoleanas where Nome = ?"
        SQL = SQL
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        dr.Read()
        ' tt is a String, so False starts it as "False" and the cell value is kept as text. The
        ' Return converts that text back to Boolean, so a stored True goes to "True" and then to
        ' True.
        Dim tt As String = False
        Try
            tt = dr(0)
        Catch ex As Exception
            tt = False
        End Try
        con.Close()
        Return tt
    End Function

    ''' <summary>
    ''' Returns the text stored under the name in tbConfVariaveisstring, or "Vazio" when the row is
    ''' missing or the cell is not a string. A stored "Vazio" therefore looks the same as a missing
    ''' setting.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As String
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQL = "SELECT Valor FROM tbConfVariaveisstring where Nome = ?"
        SQL = SQL
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        dr.Read()
        Dim tt As String = "Vazio"
        Try
            tt = dr.GetString(0)
        Catch ex As Exception
            tt = "Vazio"
        End Try
        con.Close()
        Return tt
    End Function

    ''' <summary>
    ''' Counts the rows with the given Nome in a table the caller names. Unlike the readers it has
    ''' no fallback, so a bad table name throws to the caller once the Finally has closed the
    ''' connection.
    ''' </summary>
    Public Shared Function ESTA_VARIAVEL_EXISTE(ByVal St50 As String, ByVal NomeTabela50 As String, ByVal Nome_da_Preferencia50 As String) As Boolean

        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim tt As Integer
        Try
        Dim dr As OleDbDataReader
        ' The table name is wrapped in brackets with every "]" removed, so it can't close the
        ' bracket early: "tb]x" becomes "[tbx]". COUNT(Nome) skips rows whose Nome is null.
        Dim SQL = "SELECT COUNT(Nome) FROM [" & Replace(NomeTabela50, "]", "") & "] where Nome = ?"
        SQL = SQL
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader

        dr.Read()
        tt = dr(0)

        Finally
            con.Close()
        End Try

        Dim Res As Boolean
        ' A count of 2 from duplicate names is still True. Only 0 gives False.
        Res = tt > 0

        Return Res
    End Function

    ''' <summary>
    ''' With no As clause the result is Object. Reads tbConfVariaveisStringRich, the table that
    ''' ACTUALIZAR_PREFERENCIA_STRING_BIG and ZERRAR_PREFERENCIAS_BIG write.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String)
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQL = "SELECT Valor FROM tbConfVariaveisStringRich where Nome = ?"
        SQL = SQL
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        dr.Read()
        Dim tt As Object = "Vazio"
        Try
            ' The indexer returns the raw value without a cast, so a null cell comes back as
            ' DBNull.Value rather than "Vazio". Only a missing row reaches the Catch.
            tt = dr(0)
        Catch ex As Exception
            tt = "Vazio"
        End Try
        con.Close()
        Return tt
    End Function


    ''' <summary>
    ''' Reads an Int32 from tbConfVariveisInteiras. GetInt32 does not convert, so a missing row or a
    ''' cell of another type returns 0, the same as a stored 0.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Integer
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQL = "SELECT Valor FROM tbConfVariveisInteiras where Nome = ?"
        SQL = SQL
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        dr.Read()
        Dim tt As Integer = 0
        Try
            tt = dr.GetInt32(0)
        Catch ex As Exception
            tt = 0
        End Try
        con.Close()
        Return tt
    End Function

    ''' <summary>
    ''' Writes a Boolean by name into tbConfVariveisBoleanas and returns True when a row changed.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_booleana(ByVal St50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Boolean) As Boolean
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        ' The Boolean is joined in as the text True or False, giving for example "SET Valor= True
        ' where Nome = ?". The SQL then reads it as a Boolean literal.
        Dim SQQl = "UPDATE tbConfVariveisBoleanas SET Valor= " & Novo_Valor50 & " where Nome = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Writes text by name into tbConfVariaveisstring, the table
    ''' BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING reads. A Nothing value is stored as an empty string.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_STRING(ByVal St50 As String, Nome_da_Constante50 As String, Novo_Valor50 As String) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariaveisstring SET Valor= ? where Nome = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", If(Novo_Valor50, ""))
        cmd.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Matches on Grupo instead of Nome, so every row in the group gets the same text. Returns True
    ''' when the group has at least one row.
    ''' </summary>
    Public Shared Function ZERRAR_GRUPO_DE_PREFERENCIAS_STRING(ByVal St50 As String, Nome_grupo50 As String, Novo_Valor50 As String) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariaveisstring SET Valor= ? where Grupo = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", If(Novo_Valor50, ""))
        cmd.Parameters.AddWithValue("?", If(Nome_grupo50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function


    ''' <summary>
    ''' Writes into tbConfVariaveisStringRich by name. Returns True when a row changed.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_STRING_BIG(ByVal St50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Object) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariaveisStringRich SET Valor= ? where Nome = ?"
        cmd.CommandText = SQQl
        ' Joining with "" turns any Object into its string form and turns Nothing into "", so the
        ' column always receives text.
        cmd.Parameters.AddWithValue("?", "" & Novo_Valor50)
        cmd.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function


    ''' <summary>
    ''' Group form of ACTUALIZAR_PREFERENCIA_STRING_BIG: every row of tbConfVariaveisStringRich
    ''' whose Grupo matches gets the same text.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_BIG(ByVal St50 As String, Nome_grupo50 As String, Novo_Valor50 As Object) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariaveisStringRich SET Valor= ? where Grupo = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", "" & Novo_Valor50)
        cmd.Parameters.AddWithValue("?", If(Nome_grupo50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function
    ''' <summary>
    ''' Sets every boolean in the fixed group Inicializacao to False. It takes no name or value.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_BOOLEANAS(ByVal St50 As String) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariveisBoleanas SET Valor= False where Grupo = 'Inicializacao'"
        cmd.CommandText = SQQl
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Sets every boolean in the fixed group AutoActivas to True.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_BOOLEANAS_ACTIVAS1(ByVal St50 As String) As Boolean
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariveisBoleanas SET Valor= True where Grupo = 'AutoActivas'"
        cmd.CommandText = SQQl
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function

    Public Shared Function ZERRAR_PREFERENCIAS_DATAS(ByVal St50 As String) As Boolean
        ' Now is read once, so every row in the group gets the same timestamp.
        Dim Da As Date = Now
        Dim dev As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim Exc = " where Grupo = 'Inicializacao'"
        ' The date goes into the SQL as the text VB produces for Da under the current culture.
        ' CDATE then parses that text inside the query.
        Dim SQQl = "UPDATE tbConfVariveisDatas SET Valor= CDATE('" & Da & "')" & Exc & ""
        cmd.CommandText = SQQl
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then
            dev = True
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Does the same write as ACTUALIZAR_PREFERENCIA_booleana, taking the value from the CheckBox
    ''' state at the moment of the call.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_booleana_DIRECTO(ByVal St50 As String, Campo50 As CheckBox, Nome_da_Constante50 As String) As Boolean
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = St50
        con.Open()
        Dim dr As OleDbDataReader
        Dim SQQl = "UPDATE tbConfVariveisBoleanas SET Valor= " & Campo50.Checked & " where Nome = ?"
        cmd.CommandText = SQQl
        cmd.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader
        Dim Filas As Integer = dr.RecordsAffected
        con.Close()
        If Filas >= 1 Then Return True Else Return False
    End Function

End Class
