' Reads and writes rows of any table that has a key column, a Designacao text column and an
' Excluido flag, with the table and key column names passed in on every call. Each shared method
' opens its own OleDb connection from the given string, builds the SQL by joining those names into
' the text, binds values as positional ? parameters, runs the command and closes the connection;
' no state is kept between calls. Deleting is a soft delete: EXCLUIR only sets Excluido, and the
' list and combo methods hide such rows. The single-row lookups and the code check do not filter
' on Excluido. An instance holds one row read back by LISTAR, LISTAR_POR_NOME or BUSCAR.
Imports Torvalor

Public Class TabelaUnivDoiAtributosString
    ''' <summary>
    ''' Not a database column: LISTAR and LISTAR_POR_NOME set it to the 1-based position in their
    ''' result, and BUSCAR always sets 1.
    ''' </summary>
    Public Property NumeroOrdem As Integer
    Public Property Designacao As String

    ''' <summary>
    ''' Holds the value of whichever key column the caller named, read as the first selected column.
    ''' </summary>
    Public Property CodigoTabela As String

    'Adicionar
    Public Shared Function ADICIONAR(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Id50 As String, Designacao50 As String) As String
        ' Inserts a row with a key chosen by the caller, so the key is not generated here;
        ' ESTE_CODIGO_JA_EXISTE can be used beforehand to check it. Excluido starts as False so
        ' the row shows up in the lists at once.
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()

        Dim CONSULTA_CAMPOS = "" & NomeCampoChave50 & ", Designacao, Excluido"
        ' OleDb binds ? markers by position, not by name, so the parameters below must be added
        ' key first, then Designacao, matching the column order here.
        Dim CONSULTADOS_VALORES As String = "?, ?, False"
        sSQLStrng = "INSERT INTO " & Tabela50 & " (" & CONSULTA_CAMPOS & ") VALUES (" & CONSULTADOS_VALORES & ")"
        objCmd.CommandText = sSQLStrng
        ' A Nothing key is stored as an empty string rather than as a null value.
        objCmd.Parameters.AddWithValue("?", If(Id50, ""))
        objCmd.Parameters.AddWithValue("?", If(Designacao50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        ' The Finally closes the connection whether or not the insert throws; the exception still
        ' reaches the caller.
        Try
            objRS = objCmd.ExecuteReader()
        Finally
            objConn.Close()
        End Try
        ' Returns the key exactly as passed in, not a value read back from the table, so a Nothing
        ' key returns Nothing even though "" was stored.
        Return Id50
    End Function

    'Editar
    Public Shared Function ACTUALIZA(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Codigo50 As String, Designacao50 As String) As Boolean
        ' Renames the row with the given key. It returns True only when exactly one row changed:
        ' no match gives 0 and False, and two rows sharing the key give 2 and also False, although
        ' both were updated. Excluido is not checked, so a soft-deleted row can still be renamed.
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()

        sSQLStrng = "UPDATE " & Tabela50 & " SET " & " Designacao = ? WHERE " & NomeCampoChave50 & " = ?"
        objCmd.CommandText = sSQLStrng
        ' Designacao is added first because its ? comes before the key's ? in the SQL; swapping
        ' these two lines would write the key into Designacao.
        objCmd.Parameters.AddWithValue("?", If(Designacao50, ""))
        objCmd.Parameters.AddWithValue("?", If(Codigo50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        ' For an UPDATE run through ExecuteReader, RecordsAffected gives the number of changed
        ' rows, which is the only success signal used here.
        Dim RecordsAffected = objRS.RecordsAffected
        objConn.Close()

        If (RecordsAffected = 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    'Anula Apartir do Código
    Public Shared Function EXCLUIR(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Codigo50 As String) As Boolean
        ' Soft delete: the row stays in the table with Excluido = True, so BUSCAR, the code check
        ' and the code-to-name lookups still find it. Like ACTUALIZA, True means exactly one row
        ' matched the key.
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        Dim CONDICAO_WHERE As String = " WHERE " & NomeCampoChave50 & " = ?"
        sSQLStrng = "UPDATE " & Tabela50 & " SET Excluido = True" & CONDICAO_WHERE & ""
        objCmd.CommandText = sSQLStrng
        objCmd.Parameters.AddWithValue("?", If(Codigo50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        Dim RecordsAffected = objRS.RecordsAffected
        objConn.Close()
        If (RecordsAffected = 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the rows not marked as excluded, sorted by Designacao and numbered in that order;
    ''' for example rows "Beta" and "Alfa" come back as Alfa with NumeroOrdem 1 and Beta with 2. An
    ''' empty table gives an empty list, not Nothing.
    ''' </summary>
    Public Shared Function LISTAR(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String) As List(Of TabelaUnivDoiAtributosString)
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        Dim CONSULTA_CAMPOS_1 = "" & NomeCampoChave50 & ", Designacao"
        sSQLStrng = "SELECT " & CONSULTA_CAMPOS_1 & " FROM " & Tabela50 & " where Excluido = False ORDER BY Designacao"
        sSQLStrng = sSQLStrng
        objCmd.CommandText = sSQLStrng
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        Dim L_CONSULTA_DE_EDC As List(Of TabelaUnivDoiAtributosString) = New List(Of TabelaUnivDoiAtributosString)()
        Dim Contador = 0
        While objRS.Read() = True
            Contador = Contador + 1
            Dim UNIVERSAL_OBJ As TabelaUnivDoiAtributosString = New TabelaUnivDoiAtributosString()
            With UNIVERSAL_OBJ
                .NumeroOrdem = Contador
                ' Columns are read by position, so the key must stay first and Designacao second
                ' in the SELECT above; the assignment converts the value to String.
                .CodigoTabela = objRS(0)
                .Designacao = objRS(1)
            End With
            L_CONSULTA_DE_EDC.Add(UNIVERSAL_OBJ)
        End While
        objConn.Close()
        Return L_CONSULTA_DE_EDC
    End Function


    ''' <summary>
    ''' Returns only the first row found for the key, excluded or not. The caller must pass a key
    ''' that exists: the result of Read is not checked, so with no match the column read below
    ''' raises an exception instead of returning Nothing.
    ''' </summary>
    Public Shared Function BUSCAR(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Codigo50 As String) As TabelaUnivDoiAtributosString
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        Dim CONSULTA_CAMPOS_2 = "" & NomeCampoChave50 & ", Designacao"
        sSQLStrng = "SELECT " & CONSULTA_CAMPOS_2 & " FROM " & Tabela50 & " WHERE " & NomeCampoChave50 & " = ?"
        sSQLStrng = sSQLStrng
        objCmd.CommandText = sSQLStrng
        objCmd.Parameters.AddWithValue("?", If(Codigo50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        objRS.Read()
        Dim UNIVERSAL_OBJ As TabelaUnivDoiAtributosString = New TabelaUnivDoiAtributosString()
        With UNIVERSAL_OBJ
            .NumeroOrdem = 1
            .CodigoTabela = objRS(0)
            .Designacao = objRS(1)
        End With
        objConn.Close()
        Return UNIVERSAL_OBJ
    End Function

    ''' <summary>
    ''' Substring search: the text is wrapped in % on both sides, so "ana" becomes "%ana%" and
    ''' matches "Mariana" as well as "Ana". A Nothing argument joins as an empty string, giving
    ''' "%%", which matches every non-excluded row with a Designacao. There is no ORDER BY, so
    ''' NumeroOrdem follows whatever order the provider returns.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Designacao50 As String) As List(Of TabelaUnivDoiAtributosString)
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        Dim CONSULTA_CAMPOS_3 = "" & NomeCampoChave50 & ", Designacao"
        sSQLStrng = "SELECT " & CONSULTA_CAMPOS_3 & " FROM " & Tabela50 & " where Excluido = False and designacao like ? "
        sSQLStrng = sSQLStrng
        objCmd.CommandText = sSQLStrng
        ' Any % or _ typed by the user is not escaped and acts as a wildcard inside the pattern.
        objCmd.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        Dim L_CONSULTA_DE_CHEFE_DE_SECCAO As List(Of TabelaUnivDoiAtributosString) = New List(Of TabelaUnivDoiAtributosString)()
        Dim Contador = 0
        While objRS.Read() = True
            Contador = Contador + 1
            Dim UNIVERSAL_OBJ As TabelaUnivDoiAtributosString = New TabelaUnivDoiAtributosString()
            With UNIVERSAL_OBJ
                .NumeroOrdem = Contador
                .CodigoTabela = objRS(0)
                .Designacao = objRS(1)
            End With
            L_CONSULTA_DE_CHEFE_DE_SECCAO.Add(UNIVERSAL_OBJ)
        End While
        objConn.Close()
        Return L_CONSULTA_DE_CHEFE_DE_SECCAO
    End Function

    ''' <summary>
    ''' Exact match on Designacao, including excluded rows, returning the key of the first row read.
    ''' It maps a name picked from the combo helpers below, which hold only Designacao text, back to
    ''' its key. As in BUSCAR, a name with no row makes the column read throw.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Designacao50 As String) As String
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        sSQLStrng = "SELECT " & NomeCampoChave50 & " FROM " & Tabela50 & " WHERE Designacao = ?"
        objCmd.CommandText = sSQLStrng
        objCmd.Parameters.AddWithValue("?", If(Designacao50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        objRS.Read()
        Dim CODIGO As String = objRS(0)
        objConn.Close()
        Return CODIGO
    End Function

    ''' <summary>
    ''' Counts the rows with the key, excluded ones included, so a soft-deleted code still counts as
    ''' taken. COUNT(DESIGNACAO) skips rows whose Designacao is null. The Boolean comparison is
    ''' returned through the String return type, so callers receive "True" or "False".
    ''' </summary>
    Public Shared Function ESTE_CODIGO_JA_EXISTE(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, cODIGO50 As String) As String
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        sSQLStrng = "SELECT COUNT(DESIGNACAO) FROM " & Tabela50 & " WHERE " & NomeCampoChave50 & " = ?"
        objCmd.CommandText = sSQLStrng
        objCmd.Parameters.AddWithValue("?", If(cODIGO50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        objRS.Read()
        ' COUNT always yields exactly one row, so the unchecked Read is enough here and a missing
        ' key gives 0.
        Dim numero As Integer = objRS(0)
        objConn.Close()
        Return numero > 0
    End Function
    ''' <summary>
    ''' The reverse of BUSCAR_CODIGO_POR_DESIGNACAO, with the same rules: excluded rows count, only
    ''' the first match is used and a missing key throws on the column read.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String, Codigo50 As String) As String
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        sSQLStrng = "SELECT Designacao FROM " & Tabela50 & " WHERE " & NomeCampoChave50 & " = ?"
        objCmd.CommandText = sSQLStrng
        objCmd.Parameters.AddWithValue("?", If(Codigo50, ""))
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        objRS.Read()
        Dim DESIGNACAO As String = objRS(0)
        objConn.Close()
        Return DESIGNACAO
    End Function

    'Listar Códigos
    Public Shared Function LISTAR_TODOS_CODIGOS(String_de_Conexao50 As String, Tabela50 As String, NomeCampoChave50 As String) As List(Of String)
        ' Returns the keys of the non-excluded rows in provider order. GetString requires the key
        ' column to hold text; a numeric key column makes it throw, unlike LISTAR, which converts
        ' the value on assignment.
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        With objCmd
            Dim CONSULTA_CAMPOS_4 = NomeCampoChave50
            .CommandText = "SELECT " & CONSULTA_CAMPOS_4 & " FROM " & Tabela50 & " where Excluido = False"
            .CommandType = CommandType.Text
            .Connection = objConn
        End With
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        Dim uListCode As List(Of String) = New List(Of String)()
        While objRS.Read() = True
            uListCode.Add(objRS.GetString(0))
        End While
        objConn.Close()
        Return uListCode
    End Function

    ''' <summary>
    ''' Replaces the combo's items with the names of the non-excluded rows; clearing first keeps
    ''' repeated calls from stacking duplicates.
    ''' </summary>
    Public Shared Sub BUSCAR_DESIGNACAO(String_de_Conexao50 As String, Tabela50 As String, comboDesignacao50 As ComboBox)
        Dim sSQLStrng As String
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        ' Joining False into the string produces the text "False", giving the same Excluido =
        ' False filter used by the other methods.
        sSQLStrng = "SELECT Designacao FROM " & Tabela50 & " WHERE Excluido = " & False & ""
        objCmd.CommandText = sSQLStrng
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()
        comboDesignacao50.Items.Clear()
        While objRS.Read() = True
            comboDesignacao50.Items.Add(objRS(0))
        End While
        objConn.Close()
    End Sub

    ''' <summary>
    ''' Same names as BUSCAR_DESIGNACAO, in provider order, but returned as a list instead of loaded
    ''' into a control; the column must hold text for GetString.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String, Tabela50 As String) As List(Of String)
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        objCmd.CommandText = "SELECT Designacao FROM " & Tabela50 & " where Excluido = False"
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()

        Dim uListDesignacao As List(Of String) = New List(Of String)()

        While objRS.Read() = True
            uListDesignacao.Add(objRS.GetString(0))
        End While
        objConn.Close()
        Return uListDesignacao
    End Function

    ''' <summary>
    ''' Unlike BUSCAR_DESIGNACAO, this does not clear the combo first, so each call appends the
    ''' names again after any existing items. It also returns the same names as a list.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES_NO_COMBO_BOX(String_de_Conexao50 As String, Tabela50 As String, ComboAlvo50 As ComboBox) As List(Of String)
        Dim objConn As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        objConn.ConnectionString = String_de_Conexao50
        objConn.Open()
        objCmd.CommandText = "SELECT Designacao FROM " & Tabela50 & " where Excluido = False"
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn
        Dim objRS As OleDb.OleDbDataReader
        objRS = objCmd.ExecuteReader()

        Dim uListDesignacao As List(Of String) = New List(Of String)()

        While objRS.Read() = True
            ' The same column is read twice per row, once for the combo and once for the returned
            ' list, so both end up with identical entries in identical order.
            ComboAlvo50.Items.Add(objRS.GetString(0))
            uListDesignacao.Add(objRS.GetString(0))
        End While
        objConn.Close()
        Return uListDesignacao
    End Function

End Class
