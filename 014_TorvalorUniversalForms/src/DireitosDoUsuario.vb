' Reads and writes per-user rights in Tb00DireitosDoUsuario and looks up rights in the
' Tb00Direitos table. Every shared method takes a connection string, opens its own OleDb
' connection, runs one SQL statement with positional "?" parameters, and closes the connection.
' ADICIONAR_TODOS first deletes through EXCLUIR_PRIVILEGIO_DO_USUARIO and then calls ADICIONAR
' once per listed right. LISTAR_TODOS_DIREITOS_DESTE_USUARIO reads codes first and then fetches
' each full row with BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO. Inserted rows start with
' Excluido = False, and some listings filter on that flag while others do not.
Imports System.Data.OleDb
''' <summary>
''' Each instance holds one row of Tb00DireitosDoUsuario, filled by the lookup methods below.
''' </summary>
Public Class DireitosDoUsuario
#Region "Propriedes do userrrrr "
    Public Property CodigoDireitoDoUsuario As String
    Public Property CodigoDireito As String
    ''' <summary>
    ''' Filled from the Designacao column, not from a column of the same name.
    ''' </summary>
    Public Property NomeDoDireito As String
    Public Property NomeDeUsuario As String
    Public Property CodigoModuloxxx As String

#End Region

#Region "CRUD"

    Public Shared Function ADICIONAR(String_de_Conexao50 As String,
                                       ByVal IdDireito50 As String,
                                       ByVal Designacao50 As String, ByVal Username50 As String) As String


        Dim Numeracao As Integer
        Dim CodigoDireitoDoUsuario As String

        ' The number comes back from the Numeracao column of the same table. It is stored as
        ' Numeracao and also turned into the text code, so both columns of a new row come from one
        ' value.
        Numeracao = BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00DireitosDoUsuario", "Numeracao")

        CodigoDireitoDoUsuario = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 2)
        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        Dim SQLString As String
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        'String de insercao que vai mandar para o banco
        Dim CamposDeInsercao As String
        Dim ValoresDeInsercao1 As String
        Dim ValoresDeInsercao2 As String
        Dim ValoresDeInsercao As String

        CamposDeInsercao = "Numeracao, CodigoDireitoDoUsuario, CodigoDireito, NomeDeUsuario, Designacao, Excluido"

        ' Numeracao is an Integer and goes into the SQL as literal text, while the other values
        ' are placeholders. For example, 7 gives the values list "7, ?, ?, ?,?, False".
        ValoresDeInsercao1 = "" & Numeracao & ", ?, ?, ?,"
        ValoresDeInsercao2 = "?, False"

        ValoresDeInsercao = ValoresDeInsercao1 & ValoresDeInsercao2

        SQLString = "INSERT INTO Tb00DireitosDoUsuario (" & CamposDeInsercao & ") VALUES (" & ValoresDeInsercao & ")"

        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        ' OleDb binds "?" by position, so these four Adds must follow the column order (code,
        ' right, user, Designacao). That order differs from the method's arguments, where
        ' Designacao50 comes before Username50. If(x, "") turns Nothing into an empty string.
        Command.Parameters.AddWithValue("?", If(CodigoDireitoDoUsuario, ""))
        Command.Parameters.AddWithValue("?", If(IdDireito50, ""))
        Command.Parameters.AddWithValue("?", If(Username50, ""))
        Command.Parameters.AddWithValue("?", If(Designacao50, ""))
        Try
        ' The INSERT runs through ExecuteReader. The Finally block closes the connection even when
        ' the insert throws, and the exception still reaches the caller.
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        Finally
        MyConnection.Close()
        End Try

        ' Callers such as ADICIONAR_TODOS treat a non-empty return as a successful insert.
        Return CodigoDireitoDoUsuario

    End Function

    Public Shared Function ADICIONAR_TODOS(String_de_Conexao50 As String,
                                                 ByVal Username50 As String) As String

        Dim Excluiu = EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50, "Todos", Username50)
        Dim CodigoDireitoDoUsuario As String = ""
        Dim ListaDeTodosDireitos As New List(Of Direitos)
        ListaDeTodosDireitos = Direitos.LISTAR(String_de_Conexao50)

        Dim cont As Integer = 0
        ' Each right leads to its own ADICIONAR call, with its own connection and a fresh number.
        For Each dir As Direitos In ListaDeTodosDireitos
            Dim CodigoDoUsuario = ADICIONAR(String_de_Conexao50, dir.CodigoDireito,
                                                 dir.Designacao, Username50)
            If (CodigoDoUsuario.Length > 0) Then
                cont += 1
            End If
        Next

        If (cont > 0) Then
            CodigoDireitoDoUsuario = "Todos"
        End If

        Return CodigoDireitoDoUsuario
    End Function

    Public Shared Function BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50 As String,
                                                                           CodigoDoreitoDoUsuario50 As String,
                                                                          ByVal NomeDeUsuario50 As String) _
    As DireitosDoUsuario

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        Dim CamposParaRetornar As String = "CodigoDireitoDoUsuario, CodigoDireito, NomeDeUsuario, Designacao"

        ' Both the user-right code and the user name must match, so the same code under another
        ' user is not returned.
        Dim Condicao As String = " WHERE CodigoDireitoDoUsuario = ? AND NomeDeUsuario = ?"

        Dim SQLString As String = "SELECT " & CamposParaRetornar & " FROM Tb00DireitosDoUsuario" &
                                                                                      Condicao & ""

        SQLString = SQLString
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(CodigoDoreitoDoUsuario50, ""))
        Command.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        Try
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        ' Only the first row is used. If nothing matches, Read returns False and myreader(0)
        ' raises an exception, which leaves the method after Finally closes the connection.
        myreader.Read()

        Dim DireitoDoUsuario50 As New DireitosDoUsuario

        DireitoDoUsuario50.CodigoDireitoDoUsuario = myreader(0)
        DireitoDoUsuario50.CodigoDireito = myreader(1)
        DireitoDoUsuario50.NomeDeUsuario = myreader(2)
        DireitoDoUsuario50.NomeDoDireito = myreader(3)

        Return DireitoDoUsuario50
        Finally
        MyConnection.Close()
        End Try


    End Function

    Public Shared Function BUSCAR_UM_DIREITO_POR_DESIGNACAO(String_de_Conexao50 As String,
                                                             Designacao50 As String) As DireitosDoUsuario
        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        Dim CamposParaRetornar As String = "CodigoDireitoDoUsuario, CodigoDireito, NomeDeUsuario, Designacao"

        ' Only Designacao is filtered, so the first matching row may belong to any user.
        Dim Condicao As String = " WHERE Designacao = ?"

        Dim SQLString As String = "SELECT " & CamposParaRetornar & " FROM Tb00DireitosDoUsuario" &
                                                                                      Condicao & ""

        SQLString = SQLString
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(Designacao50, ""))
        Try
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        ' As in the lookup above, only the first row is read, and a missing row raises an
        ' exception once myreader(0) is reached.
        myreader.Read()

        Dim DireitoDoUsuario50 As New DireitosDoUsuario

        DireitoDoUsuario50.CodigoDireitoDoUsuario = myreader(0)
        DireitoDoUsuario50.CodigoDireito = myreader(1)
        DireitoDoUsuario50.NomeDeUsuario = myreader(2)
        DireitoDoUsuario50.NomeDoDireito = myreader(3)

        Return DireitoDoUsuario50
        Finally
        MyConnection.Close()
        End Try

    End Function


    ''' <summary>
    ''' Works in two steps: it gathers the user's row codes, then loads each full row through
    ''' BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO. The Excluido flag is not filtered here.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_DIREITOS_DESTE_USUARIO(String_de_Conexao50 As String,
                                                               ByVal NomeDeUsuario50 As String) _
    As List(Of DireitosDoUsuario)

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        Dim Condicao As String = " where NomeDeUsuario = ?"

        Dim SQLString As String = "SELECT CodigoDireitoDoUsuario FROM Tb00DireitosDoUsuario" &
            Condicao & ""
        SQLString = SQLString
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        ' This reader stays open while each loop pass calls a lookup that opens a second, separate
        ' connection. So n rows cost n extra connections.
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        Dim ListaDeDireitosDesteUsuario As New List(Of DireitosDoUsuario)

        Dim cont As Integer = 0
        Dim Direito50 As DireitosDoUsuario
        Dim CodigoDeisiuDioUsuario50 As String
        While (myreader.Read = True)

            Direito50 = New DireitosDoUsuario
            CodigoDeisiuDioUsuario50 = myreader(0)
            ' The lookup returns its own object, which replaces the one created just above.
            Direito50 = BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50,
                                                                        CodigoDeisiuDioUsuario50,
                                                                        NomeDeUsuario50)

            ListaDeDireitosDesteUsuario.Add(Direito50)

        End While

        MyConnection.Close()
        Return ListaDeDireitosDesteUsuario
    End Function

    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String) As List(Of String)

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        Dim Condicao As String = " WHERE Excluido = False"

        ' Reads Designacao from every row of the table, for all users.
        Dim SQLString As String = "SELECT Designacao FROM Tb00DireitosDoUsuario"

        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        Dim ListaDeNomesAserRetornada As New List(Of String)

        While (myreader.Read = True)

            ' GetString(0) expects each value to be a non-null string.
            ListaDeNomesAserRetornada.Add(myreader.GetString(0))

        End While

        MyConnection.Close()
        Return ListaDeNomesAserRetornada
    End Function
    Public Shared Function LISTAR_TODOS_NOMES_DESTE_USUARIO(String_de_Conexao50 As String,
                                                               ByVal NomeDeUsuario50 As String) As List(Of String)

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        ' Only the given user's rows that are not marked Excluido are returned.
        Dim Condicao As String = " WHERE NomeDeUsuario = ? and Excluido = False"

        Dim SQLString As String = "SELECT Designacao FROM Tb00DireitosDoUsuario" & Condicao & ""

        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        Dim ListaDeNomesAserRetornada As New List(Of String)

        While (myreader.Read = True)

            ListaDeNomesAserRetornada.Add(myreader.GetString(0))

        End While

        MyConnection.Close()
        Return ListaDeNomesAserRetornada
    End Function
    Public Shared Function BUSCAR_UMA_AUTORIZACAO(String_de_Conexao50 As String,
                                                 ByVal NomeDeusuario50 As String, ByVal IdDireito50 As String) As Boolean

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        Dim Condicao As String = " WHERE NomeDeUsuario = ? AND CodigoDireito = ?"

        ' COUNT always yields exactly one row, so the single Read below always finds a value,
        ' including 0 when nothing matches.
        Dim SQLString As String = "SELECT COUNT (CodigoDireito) FROM Tb00DireitosDoUsuario" &
         Condicao & ""
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(NomeDeusuario50, ""))
        Command.Parameters.AddWithValue("?", If(IdDireito50, ""))
        Dim myReader As OleDbDataReader = Command.ExecuteReader
        myReader.Read()
        Dim Result As Integer = myReader(0)
        MyConnection.Close()


        ' Any count above zero means the user holds the right. For example, a count of 2 from
        ' duplicated rows still gives True.
        Return Result > 0

    End Function

    Public Shared Function EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50 As String, ByVal CodigoDireito50 As String, ByVal Username50 As String) _
     As Boolean
        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()
        'Pode mandar um direito especifico ou "TODOS" 
        Dim Condicao As String
        If (UCase(CodigoDireito50) <> "TODOS") Then
            Condicao = " WHERE CodigoDireito = ? and NomeDeUsuario = ?"
            ' Parameters are added before the SQL text is set, which is allowed. Their order must
            ' still match the "?" placeholders of the chosen condition.
            Command.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
            Command.Parameters.AddWithValue("?", If(Username50, ""))
        Else
            Condicao = " WHERE NomeDeUsuario = ?"
            Command.Parameters.AddWithValue("?", If(Username50, ""))
        End If

        Dim SQLString As String = "DELETE FROM Tb00DireitosDoUsuario" &
          Condicao & ""
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Dim myReader As OleDbDataReader = Command.ExecuteReader
        ' RecordsAffected reports how many rows the DELETE removed.
        Dim RowsAffecteds As Integer = myReader.RecordsAffected
        MyConnection.Close()

        ' Both branches return True, so the result is True for zero, one or many deleted rows. A
        ' caller cannot use it to tell whether anything was removed.
        If (RowsAffecteds = 1) Then
            Return True
        Else 'Sao varios
            Return True
        End If

    End Function

    Public Shared Function LISTAR_POR_USERNAME(String_de_Conexao50 As String,
                                                           ByVal Username50 As String) _
   As List(Of DireitosDoUsuario)
    End Function

#End Region

    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String,
                                                     Designacao50 As String) As String


        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        ' Reads the Tb00Direitos table, not the per-user table, and returns CodigoDireito from the
        ' first row with this Designacao. A missing row raises an exception before Finally closes
        ' the connection.
        Dim SQLString As String = "SELECT CodigoDireito FROM Tb00Direitos WHERE Designacao = ?"
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(Designacao50, ""))
        Try
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        myreader.Read()
        Dim Code As String = myreader(0)

        Return Code
        Finally
        MyConnection.Close()
        End Try

    End Function

    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50 As String,
                                                        CodigoDireito50 As String) As String


        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()

        ' This is the reverse lookup of BUSCAR_CODIGO_POR_DESIGNACAO on the same table, again
        ' reading only the first matching row.
        Dim SQLString As String = "SELECT Designacao FROM Tb00Direitos WHERE CodigoDireito = ?"
        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Command.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
        Try
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        myreader.Read()
        Dim Code As String = myreader(0)

        Return Code
        Finally
        MyConnection.Close()
        End Try

    End Function

    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(String_de_Conexao50 As String) As List(Of String)

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()


        ' Only rights not marked Excluido are listed.
        Dim SQLString As String = "SELECT CodigoDireito FROM Tb00Direitos where Excluido = False"

        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Dim myreader As OleDbDataReader = Command.ExecuteReader
        Dim ListaDeNomesAserRetornada As New List(Of String)

        While (myreader.Read = True)

            ListaDeNomesAserRetornada.Add(myreader.GetString(0))

        End While

        MyConnection.Close()
        Return ListaDeNomesAserRetornada

    End Function
    Public Shared Sub LISTAR_NO_COMBO_BOX(String_de_Conexao50 As String, comboDesignacao50 As ComboBox)

        Dim MyConnection As New OleDbConnection
        Dim Command As New OleDbCommand
        MyConnection.ConnectionString = String_de_Conexao50
        MyConnection.Open()


        ' Concatenating the Boolean False makes VB insert its text form, so the statement ends in
        ' "WHERE Excluido = False".
        Dim SQLString As String = "SELECT Designacao FROM Tb00Direitos WHERE Excluido = " & False & ""

        Command.CommandText = SQLString
        Command.CommandType = CommandType.Text
        Command.Connection = MyConnection
        Dim myreader As OleDbDataReader = Command.ExecuteReader

        ' The items are cleared first, so calling this again on the same combo box reloads the
        ' list instead of appending to it.
        comboDesignacao50.Items.Clear()

        While (myreader.Read = True)

            ' Each Designacao value is added as the raw object the reader returns.
            comboDesignacao50.Items.Add(myreader(0))

        End While

        MyConnection.Close()

    End Sub

End Class
