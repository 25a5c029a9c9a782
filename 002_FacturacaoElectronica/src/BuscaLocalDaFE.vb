''' <summary>
''' Reads and writes named settings in a local OleDb database that keeps one table per value kind:
''' double, integer, boolean, plain string, rich string and date. Each method opens its own
''' connection from the string it is given and runs a single command, with the name or group bound
''' as a positional parameter. A Finally block closes the connection even when the command throws.
''' Readers return the Valor column of the first matching row. Updates return True when at least one
''' row changed, and since an update never inserts, a setting must already exist before it can be
''' written.
''' </summary>
Public Class BuscaLocalDaFE

    ''' <summary>
    ''' Returns Valor from tb00PreferenciasGerais for the given Nome; if several rows share that
    ''' name, only the first row the reader yields is used.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_DOUBLE(String_de_conexao_local50 As String, Nome_da_Preferencia50 As String) As Double
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        ' Open runs before the Try, so a bad connection string throws here and the Finally below
        ' is never reached.
        LigacaoActiva.Open()

        Dim str_Query As String = "SELECT Valor FROM tb00PreferenciasGerais where Nome = ?"
        Try
        str_Query = str_Query
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        ' OleDb binds each "?" by the order in which parameters are added, not by name; a Nothing
        ' name becomes "", so it matches only a row whose Nome is empty.
        comando.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        LeitorRegis = comando.ExecuteReader
        ' The result of Read is not checked: when no row matches, Read returns False and GetDouble
        ' then throws InvalidOperationException after the Finally closes the connection.
        LeitorRegis.Read()
        ' GetDouble does no conversion, so the column must already hold a double; a Null value or
        ' another numeric type throws instead of returning 0.
        Dim Valor_encontrado As Double = LeitorRegis.GetDouble(0) ' ----------------------------- EM ACCESS É POSICIONAL COMEÇA EM 0 --------

        ' Closing here and again in the Finally does no harm, because Close on a connection that
        ' is already closed does nothing.
        LigacaoActiva.Close()
        Return Valor_encontrado
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Sets Valor in tb00PreferenciasGerais for the rows that match Nome. A False result means no
    ''' row has that name.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_double(String_de_conexao_local50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Double) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        ' The Double is passed as a parameter, added before the name to match the placeholder
        ' order.
        Dim str_Query As String = "UPDATE tb00PreferenciasGerais SET Valor= ? where Nome = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", Novo_Valor50)
        comando.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        ' ExecuteReader runs the UPDATE only so that RecordsAffected can be read: if two rows
        ' share the name it gives 2 and the method returns True, and if none match it gives 0 and
        ' the method returns False.
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function
    ''' <summary>
    ''' Here only the name is a parameter: the integer is put into the SQL text, so 42 produces
    ''' "UPDATE tbConfVariveisInteiras SET Valor= 42 where Nome = ?", and -5 gives the valid literal
    ''' "-5".
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_Inteiras(String_de_conexao_local50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Integer) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariveisInteiras SET Valor= " & Novo_Valor50 & " where Nome = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads tbConfVariveisBoleanas. The value from GetBoolean passes through a String variable as
    ''' "True" or "False" and is converted back to Boolean on return.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana(String_de_conexao_local50 As String, Nome_da_Preferencia50 As String) As Boolean
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()

        Dim str_Query As String = "SELECT Valor FROM tbConfVariveisBoleanas where Nome = ?"
        Try
        str_Query = str_Query
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        LeitorRegis = comando.ExecuteReader
        LeitorRegis.Read()
        ' GetBoolean throws when no row was read or when the field is Null.
        Dim Valor_encontrado As String = LeitorRegis.GetBoolean(0) ' ----------------------------- EM ACCESS É POSICIONAL COMEÇA EM 0 --------

        LigacaoActiva.Close()
        Return Valor_encontrado
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads tbConfVariaveisstring, the table ACTUALIZAR_PREFERENCIA_STRING writes. GetString
    ''' throws on a Null Valor, so a value stored as an empty string can be read back but a Null one
    ''' cannot.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING(String_de_conexao_local50 As String, Nome_da_Preferencia50 As String) As String
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()

        Dim str_Query As String = "SELECT Valor FROM tbConfVariaveisstring where Nome = ?"
        Try
        str_Query = str_Query
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        LeitorRegis = comando.ExecuteReader
        LeitorRegis.Read()
        Dim Valor_encontrado As String = LeitorRegis.GetString(0) ' ----------------------------- EM ACCESS É POSICIONAL COMEÇA EM 0 --------

        LigacaoActiva.Close()
        Return Valor_encontrado
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads tbConfVariaveisStringRich through the reader's indexer, so any stored type comes back
    ''' unchanged and a Null field is returned as DBNull.Value instead of throwing.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(String_de_conexao_local50 As String, Nome_da_Preferencia50 As String) As Object
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()

        Dim str_Query As String = "SELECT Valor FROM tbConfVariaveisStringRich where Nome = ?"
        Try
        str_Query = str_Query
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        LeitorRegis = comando.ExecuteReader
        LeitorRegis.Read()
        Dim Valor_encontrado As Object = LeitorRegis(0) ' ----------------------------- EM ACCESS É POSICIONAL COMEÇA EM 0 --------

        LigacaoActiva.Close()
        Return Valor_encontrado
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads what ACTUALIZAR_PREFERENCIA_Inteiras writes. GetInt32 requires a 32-bit integer column
    ''' and does not convert other numeric types.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(String_de_conexao_local50 As String, Nome_da_Preferencia50 As String) As Integer
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()

        Dim str_Query As String = "SELECT Valor FROM tbConfVariveisInteiras where Nome = ?"
        Try
        str_Query = str_Query
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Nome_da_Preferencia50, ""))
        LeitorRegis = comando.ExecuteReader
        LeitorRegis.Read()
        Dim Valor_encontrado As Integer = LeitorRegis.GetInt32(0) ' ----------------------------- EM ACCESS É POSICIONAL COMEÇA EM 0 --------

        LigacaoActiva.Close()
        Return Valor_encontrado
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    Public Shared Function ACTUALIZAR_PREFERENCIA_booleana(String_de_conexao_local50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Boolean) As Boolean
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        ' VB string concatenation turns the Boolean into "True" or "False", giving the same
        ' literal form that ZERRAR_PREFERENCIAS_BOOLEANAS writes directly into its SQL.
        Dim str_Query As String = "UPDATE tbConfVariveisBoleanas SET Valor= " & Novo_Valor50 & " where Nome = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            ' Returns directly from inside the Try; the Finally still runs before control leaves
            ' the method.
            Return True
        Else
            Return False
        End If
        Finally
            LigacaoActiva.Close()
        End Try
    End Function
    ''' <summary>
    ''' Binds the value first and the name second, matching the order of the two placeholders. A
    ''' Nothing value is stored as "", which BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING can read back.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_STRING(String_de_conexao_local50 As String, Nome_da_Constante50 As String, Novo_Valor50 As String) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariaveisstring SET Valor= ? where Nome = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Novo_Valor50, ""))
        comando.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Filters by Grupo rather than Nome, so every row of the group receives the same value; a
    ''' group of three rows gives RecordsAffected 3 and True, and an unknown group gives False.
    ''' </summary>
    Public Shared Function ZERRAR_GRUPO_DE_PREFERENCIAS_STRING(String_de_conexao_local50 As String, Nome_grupo50 As String, Novo_Valor50 As String) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariaveisstring SET Valor= ? where Grupo = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", If(Novo_Valor50, ""))
        comando.Parameters.AddWithValue("?", If(Nome_grupo50, ""))
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Novo_Valor50 &amp; "" turns Nothing into "" and any other object into its text form,
    ''' formatted by the current culture, so the rich-string column always receives text.
    ''' </summary>
    Public Shared Function ACTUALIZAR_PREFERENCIA_STRING_BIG(String_de_conexao_local50 As String, Nome_da_Constante50 As String, Novo_Valor50 As Object) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariaveisStringRich SET Valor= ? where Nome = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", CStr(Novo_Valor50 & ""))
        comando.Parameters.AddWithValue("?", If(Nome_da_Constante50, ""))
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function

    ''' <summary>
    ''' Group counterpart of ACTUALIZAR_PREFERENCIA_STRING_BIG: every row of
    ''' tbConfVariaveisStringRich whose Grupo matches gets the same text value.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_BIG(String_de_conexao_local50 As String, Nome_grupo50 As String, Novo_Valor50 As Object) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariaveisStringRich SET Valor= ? where Grupo = ?"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        comando.Parameters.AddWithValue("?", CStr(Novo_Valor50 & ""))
        comando.Parameters.AddWithValue("?", If(Nome_grupo50, ""))
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function
    ''' <summary>
    ''' Takes no name or value: it sets Valor to False on every row of tbConfVariveisBoleanas in
    ''' group 'Inicializacao', and returns False only if that group has no rows.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_BOOLEANAS(String_de_conexao_local50 As String) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariveisBoleanas SET Valor= False where Grupo = 'Inicializacao'"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function
    ''' <summary>
    ''' Sets Valor to True on every row of tbConfVariveisBoleanas in group 'AutoActivas'; the group
    ''' is fixed in the SQL text.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_BOOLEANAS_ACTIVAS1(String_de_conexao_local50 As String) As Boolean
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim str_Query As String = "UPDATE tbConfVariveisBoleanas SET Valor= True where Grupo = 'AutoActivas'"
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes the current local date and time, captured once at the start, into every row of
    ''' tbConfVariveisDatas in group 'Inicializacao'.
    ''' </summary>
    Public Shared Function ZERRAR_PREFERENCIAS_DATAS(String_de_conexao_local50 As String) As Boolean
        Dim DATA_ACTUAL As Date = Now
        Dim retornar As Boolean = False
        Dim LigacaoActiva As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim LeitorRegis As OleDb.OleDbDataReader
        LigacaoActiva.ConnectionString = String_de_conexao_local50
        LigacaoActiva.Open()
        Dim onde_condt As String = " where Grupo = 'Inicializacao'"
        ' The Date is turned into text by concatenation using the current culture's format, then
        ' parsed back by Access's CDATE, so both sides must read the day and month order the same
        ' way.
        Dim str_Query As String = "UPDATE tbConfVariveisDatas SET Valor= CDATE('" & DATA_ACTUAL & "')" & onde_condt & ""
        Try
        comando.CommandText = str_Query
        comando.CommandType = CommandType.Text
        comando.Connection = LigacaoActiva
        LeitorRegis = comando.ExecuteReader
        Dim Numero_de_Reg_Afectados As Integer = LeitorRegis.RecordsAffected
        LigacaoActiva.Close()
        If Numero_de_Reg_Afectados >= 1 Then 'se actualizou o valor
            retornar = True
        End If
        Return retornar
        Finally
            LigacaoActiva.Close()
        End Try
    End Function
End Class
