Imports System.Data.OleDb

''' <summary>
''' Holds one Tb00DireitosDoUsuario row as read by the lookups; NomeDoDireito receives the
''' Designacao column.
''' </summary>
Public Class DireitosDoUsuario
    Public Property CodigoDireitoDoUsuario As String
    Public Property CodigoDireito As String
    Public Property NomeDoDireito As String
    Public Property NomeDeUsuario As String
    Public Property CodigoModuloxxx As String

    ''' <summary>
    ''' Inserts one user-right row. Numeracao from Buscas.BUSCAR_NOVA_NUMERACAO goes in as a number,
    ''' and its string form, made with a length argument of 2, goes in as the quoted
    ''' CodigoDireitoDoUsuario literal. Excluido is written as False, and the string form is
    ''' returned as the new code.
    ''' </summary>
    Public Shared Function ADICIONAR(String_de_Conexao50 As String, IdDireito50 As String, Designacao50 As String, Username50 As String) As String
        Dim NumeracaoInteira = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00DireitosDoUsuario", "Numeracao")
        Dim NumeracaoString = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NumeracaoInteira, 2)
        Dim conn As New OleDbConnection
        Dim comd As New OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDbDataReader
        Dim Campos As String = "Numeracao, CodigoDireitoDoUsuario, CodigoDireito, NomeDeUsuario, Designacao, Excluido"
        Dim Dados As String = NumeracaoInteira & ", '" & NumeracaoString & "', ?, ?,"
        Dim Dados1 As String = "?, False"
        Dim SqlInsert As String = Dados & Dados1
        Dim Sql As String = "INSERT INTO Tb00DireitosDoUsuario (" & Campos & ") VALUES (" & SqlInsert & ")"
        comd.CommandText = Sql
        ' Binding follows the ? markers in the VALUES list: CodigoDireito, NomeDeUsuario,
        ' Designacao. This differs from the method's own parameter order (right, designation,
        ' user), so reordering these lines would store the user name and the designation in each
        ' other's columns.
        comd.Parameters.AddWithValue("?", If(IdDireito50, ""))
        comd.Parameters.AddWithValue("?", If(Username50, ""))
        comd.Parameters.AddWithValue("?", If(Designacao50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        ' The numbering and the connection opening happen before the Try, so only the INSERT is
        ' guarded. Finally closes the connection before any exception from it propagates.
        Try
        Varredor = comd.ExecuteReader
        Finally
        conn.Close()
        End Try
        Return NumeracaoString
    End Function

    ''' <summary>
    ''' Uses the same replace-all pattern as the category class, but keyed by user name, and each
    ''' inserted row also carries the right's Designacao.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS(String_de_Conexao50 As String, Username50 As String) As String
        Dim pg = EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50, "Todos", Username50)
        Dim Retorno As String = ""
        Dim ListaDeDireitos As New List(Of Direitos)
        ListaDeDireitos = Direitos.LISTAR(String_de_Conexao50)
        Dim Contador As Integer = 0
        For Each Direito In ListaDeDireitos
            Dim Resultado = ADICIONAR(String_de_Conexao50, Direito.CodigoDireito, Direito.Designacao, Username50)
            If Resultado.Length > 0 Then Contador += 1
        Next
        If Contador > 0 Then Retorno = "Todos"
        Return Retorno
    End Function

    ''' <summary>
    ''' Looks up one row by the CodigoDireitoDoUsuario and NomeDeUsuario pair and maps its four
    ''' columns by position.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50 As String, CodigoDoreitoDoUsuario50 As String, NomeDeUsuario50 As String) As DireitosDoUsuario
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Campos As String = "CodigoDireitoDoUsuario, CodigoDireito, NomeDeUsuario, Designacao"
        Dim Condicao As String = " WHERE CodigoDireitoDoUsuario = ? AND NomeDeUsuario = ?"
        Dim Sql As String = "SELECT " & Campos & " FROM Tb00DireitosDoUsuario" & Condicao & ""
        comd.CommandText = Sql
        comd.Parameters.AddWithValue("?", If(CodigoDoreitoDoUsuario50, ""))
        comd.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim Direito As New DireitosDoUsuario
        Try
            ' Returning Nothing inside the Try still runs Finally, so the connection is closed on
            ' both the no-row path and the found path.
            If Not Varredor.Read() Then Return Nothing
            Direito.CodigoDireitoDoUsuario = Varredor.Item(0)
            Direito.CodigoDireito = Varredor.Item(1)
            Direito.NomeDeUsuario = Varredor.Item(2)
            Direito.NomeDoDireito = Varredor.Item(3)
        Finally
            conn.Close()
        End Try
        Return Direito
    End Function

    Public Shared Function BUSCAR_UM_DIREITO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As DireitosDoUsuario
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Campos As String = "CodigoDireitoDoUsuario, CodigoDireito, NomeDeUsuario, Designacao"
        Dim Condicao As String = " WHERE Designacao = ?"
        Dim Sql As String = "SELECT " & Campos & " FROM Tb00DireitosDoUsuario" & Condicao & ""
        comd.CommandText = Sql
        comd.Parameters.AddWithValue("?", If(Designacao50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Try
        ' Only the first row with this Designacao is used. When none matches, reading Item(0)
        ' after the failed Read raises an exception, and Finally closes the connection as it
        ' leaves.
        Varredor.Read()
        Dim Direito As New DireitosDoUsuario
        Direito.CodigoDireitoDoUsuario = Varredor.Item(0)
        Direito.CodigoDireito = Varredor.Item(1)
        Direito.NomeDeUsuario = Varredor.Item(2)
        Direito.NomeDoDireito = Varredor.Item(3)
        Return Direito
        Finally
        conn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Collects the user's CodigoDireitoDoUsuario values and then resolves each one into a full
    ''' object through a separate lookup.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_DIREITOS_DESTE_USUARIO(String_de_Conexao50 As String, NomeDeUsuario50 As String) As List(Of DireitosDoUsuario)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Condicao As String = " where NomeDeUsuario = ?"
        Dim Sql As String = "SELECT CodigoDireitoDoUsuario FROM Tb00DireitosDoUsuario" & Condicao & ""
        comd.CommandText = Sql
        comd.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim ListaDeDireitos As New List(Of DireitosDoUsuario)
        Dim Contador As Integer = 0
        Dim Direito As DireitosDoUsuario
        Dim CodigoDoReito As String
        While Varredor.Read
            Direito = New DireitosDoUsuario
            CodigoDoReito = Varredor.Item(0)
            ' Each lookup opens its own connection while this reader is still open; the list entry
            ' is Nothing if the lookup matches no row.
            Direito = BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50, CodigoDoReito, NomeDeUsuario50)
            ListaDeDireitos.Add(Direito)
        End While
        conn.Close()
        Return ListaDeDireitos
    End Function


    ''' <summary>
    ''' The command text has no WHERE clause, so every Designacao in Tb00DireitosDoUsuario is
    ''' returned, including rows with Excluido set. A name appears once for each user row holding
    ''' it.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String) As List(Of String)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Condicao As String = " WHERE Excluido = False"
        comd.CommandText = "SELECT Designacao FROM Tb00DireitosDoUsuario"
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Dim Varredor As OleDb.OleDbDataReader
        Varredor = comd.ExecuteReader
        Dim Lista As New List(Of String)
        While Varredor.Read
            Lista.Add(Varredor.GetString(0))
        End While
        conn.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Unlike LISTAR_TODOS_NOMES, this limits the result to one user and to rows whose Excluido is
    ''' False.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES_DESTE_USUARIO(String_de_Conexao50 As String, NomeDeUsuario50 As String) As List(Of String)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Condicao As String = " WHERE NomeDeUsuario = ? and Excluido = False"
        comd.CommandText = "SELECT Designacao FROM Tb00DireitosDoUsuario" & Condicao & ""
        comd.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Dim Varredor As OleDb.OleDbDataReader
        Varredor = comd.ExecuteReader
        Dim Lista As New List(Of String)
        While Varredor.Read
            Lista.Add(Varredor.GetString(0))
        End While
        conn.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' COUNT always yields exactly one row, so Read succeeds even when the user lacks the right. A
    ''' count of 0 gives False, and any positive count, e.g. 2 duplicate rows, gives True. Rows are
    ''' counted whatever their Excluido value.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_AUTORIZACAO(String_de_Conexao50 As String, NomeDeusuario50 As String, IdDireito50 As String) As Boolean
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Condicao As String = " WHERE NomeDeUsuario = ? AND CodigoDireito = ?"
        Dim Sql As String = "SELECT COUNT (CodigoDireito) FROM Tb00DireitosDoUsuario" & Condicao & ""
        comd.CommandText = Sql
        ' Markers are bound user first, then right, matching the order in the WHERE clause.
        comd.Parameters.AddWithValue("?", If(NomeDeusuario50, ""))
        comd.Parameters.AddWithValue("?", If(IdDireito50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Varredor.Read()
        Dim Resultado As Integer = Varredor.Item(0)
        conn.Close()
        Dim Retorno As Boolean = Resultado > 0
        Return Retorno
    End Function

    Public Shared Function EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50 As String, CodigoDireito50 As String, Username50 As String) As Boolean
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Condicao As String
        If UCase(CodigoDireito50) <> "TODOS" Then
            Condicao = " WHERE CodigoDireito = ? and NomeDeUsuario = ?"
            comd.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
            comd.Parameters.AddWithValue("?", If(Username50, ""))
        Else
            Condicao = " WHERE NomeDeUsuario = ?"
            comd.Parameters.AddWithValue("?", If(Username50, ""))
        End If
        Dim Sql As String = "DELETE FROM Tb00DireitosDoUsuario" & Condicao & ""
        comd.CommandText = Sql
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim Resultado = Varredor.RecordsAffected
        conn.Close()
        ' Returns True whenever the DELETE completes, whether RecordsAffected is 0, 1 or more.
        If Resultado = 1 Then
            Return True
        Else
            Return True
        End If
    End Function

    Public Shared Function LISTAR_POR_USERNAME(String_de_Conexao50 As String, Username50 As String) As List(Of DireitosDoUsuario)

    End Function

    ''' <summary>
    ''' Reads the catalogue table Tb00Direitos, not the user table, and returns the CodigoDireito of
    ''' the first right with this Designacao. With no match, Item(0) throws after the failed Read,
    ''' and the exception propagates once Finally has closed the connection.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As String
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        comd.CommandText = "SELECT CodigoDireito FROM Tb00Direitos WHERE Designacao = ?"
        comd.Parameters.AddWithValue("?", If(Designacao50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim Resultado As String = Nothing
        Try
            Varredor.Read()
            Resultado = Varredor.Item(0)
        Finally
            conn.Close()
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Works the opposite way to BUSCAR_CODIGO_POR_DESIGNACAO, returning the Designacao for a code
    ''' in Tb00Direitos. Only the first matching row is used, and a missing code throws the same
    ''' way.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50 As String, CodigoDireito50 As String) As String
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        comd.CommandText = "SELECT Designacao FROM Tb00Direitos WHERE CodigoDireito = ?"
        comd.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim Resultado As String = Nothing
        Try
            Varredor.Read()
            Resultado = Varredor.Item(0)
        Finally
            conn.Close()
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Lists the codes of catalogue rights whose Excluido is False, in reader order.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(String_de_Conexao50 As String) As List(Of String)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        comd.CommandText = "SELECT CodigoDireito FROM Tb00Direitos where Excluido = False"
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Dim Varredor As OleDb.OleDbDataReader = comd.ExecuteReader
        Dim Retorno As New List(Of String)
        While Varredor.Read
            Retorno.Add(Varredor.GetString(0))
        End While
        conn.Close()
        Return Retorno
    End Function

    ''' <summary>
    ''' Fills the given ComboBox with the Designacao of each catalogue right whose Excluido is
    ''' False.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(String_de_Conexao50 As String, comboDesignacao50 As ComboBox)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        ' Concatenating the Boolean False yields the text "False", so the command reads WHERE
        ' Excluido = False.
        comd.CommandText = "SELECT Designacao FROM Tb00Direitos WHERE Excluido = " & False & ""
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        ' Items are cleared only after the query has run, so if the query throws, the ComboBox
        ' keeps its earlier items. Each new item is the raw column value object.
        comboDesignacao50.Items.Clear()
        While Varredor.Read
            comboDesignacao50.Items.Add(Varredor.Item(0))
        End While
        conn.Close()
    End Sub

End Class
