''' <summary>
''' Keeps the communes of the Tb00Comunas table in an OleDb database. Each instance holds one
''' commune's data plus the connection string its methods use. Every method opens its own connection
''' from that string, runs one parameterised or fixed SQL statement, and closes the connection
''' before returning, so calls can come in any order and share no open state. Deletion is soft: rows
''' are flagged through Excluido, and every list and name query except BUSCAR and the two lookups
''' skips flagged rows. Lists are joined with Tb00Municipios to carry the municipality's name, and
''' each result object gets the same connection string so it can run these queries itself.
''' </summary>
Public Class Comuna
    Public Property NumeroOrdem As Integer
    Public Property Designacao As String
    Public Property CodigoMunicipio As String
    Public Property CodigoComuna As String
    Public Property NomeMunicipio As String
    Public Property ProvinciaMunicipio As String
    Public Property EhCapital As Boolean
    ''' <summary>
    ''' Every method of this instance, and of each Comuna it builds, opens a new connection from
    ''' this string.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' The connection string is the only thing set here; the data properties stay empty until a
    ''' query fills them.
    ''' </summary>
    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

#Region "CRUD"
    Public Function ADICIONAR(ByVal Designacao50 As String, ByVal CodigoMunicipio50 As String) As String
        ' The new row's number comes from BUSCAR_NOVA_NUMERACAO, called for the Numeracao column
        ' of Tb00Comunas before the insert runs.
        Dim Numeracao As Integer = BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "Tb00Comunas", "Numeracao")
        Dim String_de_SQL80 As String
        ' The commune code is built from that same number with a length argument of 2, so
        ' Numeracao and CodigoComuna are derived together and stay linked.
        Dim CodigoComuna80 As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 2)
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        Dim Campos_a_inserir As String = "Numeracao, CodigoComuna, CodigoMunicipio, Designacao, Excluido"

        ' Excluido is written as the literal False so a new commune shows up at once in every list
        ' that filters on Excluido = False.
        Dim Dados_a_inserir As String = "?, ?, ?, ?, False"

        String_de_SQL80 = "INSERT INTO Tb00Comunas (" & Campos_a_inserir & ") VALUES (" & Dados_a_inserir & ")"
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        ' OleDb binds "?" markers by position, not by name, so these four calls must follow the
        ' field order in Campos_a_inserir; the "@" names are only labels.
        Comando_Local80.Parameters.AddWithValue("@Numeracao", Numeracao)
        ' A null argument is stored as an empty string, here and in the parameters below, never as
        ' a database null.
        Comando_Local80.Parameters.AddWithValue("@CodigoComuna", If(CodigoComuna80, ""))
        Comando_Local80.Parameters.AddWithValue("@CodigoMunicipio", If(CodigoMunicipio50, ""))
        Comando_Local80.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Dim reader_local = Comando_Local80.ExecuteReader()

        Coneccao_Local80.Close()
        ' The caller receives the generated code, which is the key the update, delete and lookup
        ' methods expect.
        Return CodigoComuna80
    End Function
    ''' <summary>
    ''' The first argument is compared with CodigoComuna, whatever its name says; both the name and
    ''' the municipality are overwritten.
    ''' </summary>
    Public Function ACTUALIZA(ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, ByVal CodigoMunicipio50 As String) As Boolean
        Dim String_de_SQL80 As String
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        String_de_SQL80 = "UPDATE Tb00Comunas SET  Designacao = ?, CodigoMunicipio = ? WHERE CodigoComuna = ?"
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        ' Parameter order must match the markers: Designacao, then CodigoMunicipio, then the WHERE
        ' key last.
        Comando_Local80.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Comando_Local80.Parameters.AddWithValue("@CodigoMunicipio", If(CodigoMunicipio50, ""))
        Comando_Local80.Parameters.AddWithValue("@CodigoComuna", If(CodigoProvincia50, ""))
        Dim reader_local = Comando_Local80.ExecuteReader()
        ' RecordsAffected reports how many rows the UPDATE changed.
        Dim Registos_tocados As Integer = reader_local.RecordsAffected
        Coneccao_Local80.Close()

        ' Success means exactly one row changed; no match, or several rows sharing the code, gives
        ' False.
        If (Registos_tocados = 1) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The row is flagged rather than removed, so its code can still be found through BUSCAR and
    ''' the two lookup methods.
    ''' </summary>
    Public Function EXCLUIR(ByVal CodigoProvincia50 As String) As Boolean
        Dim String_de_SQL80 As String
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        Dim Parte_da_String_de_SQL80 As String = " WHERE CodigoComuna = ?"
        ' Concatenating the Boolean True writes the text True into the SQL, giving "SET Excluido =
        ' True WHERE CodigoComuna = ?".
        String_de_SQL80 = "UPDATE Tb00Comunas SET Excluido = " & True & Parte_da_String_de_SQL80 & ""
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        Comando_Local80.Parameters.AddWithValue("@CodigoComuna", If(CodigoProvincia50, ""))
        Dim reader_local = Comando_Local80.ExecuteReader()
        Dim Registos_tocados As Integer = reader_local.RecordsAffected
        Coneccao_Local80.Close()

        ' As in ACTUALIZA, only exactly one changed row counts as success.
        If (Registos_tocados = 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns active communes with their municipality's name, sorted by commune name.
    ''' </summary>
    Public Function LISTAR_TODAS_COMUNAS() As List(Of Comuna)
        Dim String_de_SQL80 As String
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        Dim Campos_de_Pesquisa As String = "C.CodigoComuna, C.CodigoMunicipio, C.Designacao, M.Designacao"

        ' The WHERE join means a commune whose CodigoMunicipio matches no row in Tb00Municipios is
        ' left out of the list.
        String_de_SQL80 = "SELECT " & Campos_de_Pesquisa & " FROM Tb00Comunas as C, Tb00Municipios as M where C.CodigoMunicipio = M.CodigoMunicipio and C.Excluido = False ORDER BY C.Designacao"
        String_de_SQL80 = "" & String_de_SQL80
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        Dim leitor80 = Comando_Local80.ExecuteReader()

        Dim Lista_de_Resultados80 As New List(Of Comuna)
        ' The counter is the 1-based position in the sorted result, not a stored number: the third
        ' row read gets NumeroOrdem 3.
        Dim Contador80 As Integer = 0

        While leitor80.Read
            Contador80 += 1
            ' Each result gets the connection string so it can run the same methods without extra
            ' setup.
            Dim Comuna80 As New Comuna(String_de_conexao_local80)
            Comuna80.NumeroOrdem = Contador80
            Comuna80.CodigoComuna = leitor80(0)
            Comuna80.CodigoMunicipio = leitor80(1)
            Comuna80.Designacao = leitor80(2)
            ' Column 3 is M.Designacao, the municipality's name, not the commune's own name in
            ' column 2.
            Comuna80.NomeMunicipio = leitor80(3)
            Lista_de_Resultados80.Add(Comuna80)
        End While
        Coneccao_Local80.Close()

        Return Lista_de_Resultados80
    End Function
    ''' <summary>
    ''' Same as the full list, narrowed by one more marker to a single municipality's code.
    ''' </summary>
    Public Function LISTAR_COMUNAS_DESTE_MUNICIPIO(ByVal Codigo_Municipio50 As String) As List(Of Comuna)
        Dim String_de_SQL80 As String
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        Dim Campos_de_Pesquisa As String = "C.CodigoComuna, C.CodigoMunicipio, C.Designacao, M.Designacao"
        Dim Parte_da_String_de_SQL80 As String = " where C.CodigoMunicipio = M.CodigoMunicipio and C.Excluido = False and C.CodigoMunicipio = ?"


        String_de_SQL80 = "SELECT " & Campos_de_Pesquisa & " FROM Tb00Comunas as C, Tb00Municipios as M" & Parte_da_String_de_SQL80 & " ORDER BY C.Designacao"
        String_de_SQL80 = "" & String_de_SQL80
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        ' The only marker sits at the end of the WHERE clause, so this single parameter binds to
        ' C.CodigoMunicipio.
        Comando_Local80.Parameters.AddWithValue("@CodigoMunicipio", If(Codigo_Municipio50, ""))
        Dim leitor80 = Comando_Local80.ExecuteReader()

        Dim Lista_de_Resultados80 As New List(Of Comuna)
        Dim Contador80 As Integer = 0

        While leitor80.Read
            Contador80 += 1
            Dim Comuna80 As New Comuna(String_de_conexao_local80)
            Comuna80.NumeroOrdem = Contador80
            Comuna80.CodigoComuna = leitor80(0)
            Comuna80.CodigoMunicipio = leitor80(1)
            Comuna80.Designacao = leitor80(2)
            Comuna80.NomeMunicipio = leitor80(3)
            Lista_de_Resultados80.Add(Comuna80)
        End While
        Coneccao_Local80.Close()

        Return Lista_de_Resultados80
    End Function

    ''' <summary>
    ''' The argument is matched against C.CodigoComuna, so this looks up one commune by its code;
    ''' Excluido is not checked, so flagged rows are found too.
    ''' </summary>
    Public Function BUSCAR(ByVal CodigoMunicipio50 As String) As Comuna
        Dim String_de_SQL80 As String
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        Dim Campos_de_Pesquisa As String = "C.CodigoComuna, C.CodigoMunicipio, C.Designacao, M.Designacao"
        Dim Parte_da_String_de_SQL80 As String = " WHERE C.CodigoMunicipio = M.CodigoMunicipio AND C.CodigoComuna = ?"


        String_de_SQL80 = "SELECT " & Campos_de_Pesquisa & " FROM Tb00Comunas as C, Tb00Municipios as M" & Parte_da_String_de_SQL80 & " ORDER BY C.Designacao"
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        Comando_Local80.Parameters.AddWithValue("@CodigoComuna", If(CodigoMunicipio50, ""))
        Dim leitor50 = Comando_Local80.ExecuteReader()

        Dim Comuna80 As New Comuna(String_de_conexao_local80)
        Try
            ' The result of Read is not checked; if no row matches, reading column 0 raises an
            ' exception, the Finally still closes the connection, and the exception reaches the
            ' caller.
            leitor50.Read()
            ' A single lookup is always given position 1.
            Comuna80.NumeroOrdem = 1
            Comuna80.CodigoComuna = leitor50(0)
            Comuna80.CodigoMunicipio = leitor50(1)
            Comuna80.Designacao = leitor50(2)
            Comuna80.NomeMunicipio = leitor50(3)
        Finally
            Coneccao_Local80.Close()
        End Try

        Return Comuna80
    End Function
    ''' <summary>
    ''' Matches names that contain the text anywhere, among active communes only.
    ''' </summary>
    Public Function LISTAR_POR_NOME(ByVal Designacao50 As String) As List(Of Comuna)
        Dim String_de_SQL80 As String
        Dim Coneccao_Local80 As New OleDb.OleDbConnection
        Dim Comando_Local80 As New OleDb.OleDbCommand

        Coneccao_Local80.ConnectionString = String_de_conexao_local80
        Coneccao_Local80.Open()

        Dim Campos_de_Pesquisa As String = "C.CodigoComuna, C.CodigoMunicipio, C.Designacao, M.Designacao"

        String_de_SQL80 = "SELECT " & Campos_de_Pesquisa & " FROM Tb00Comunas as C, Tb00Municipios as M where C.CodigoMunicipio = M.CodigoMunicipio and C.Excluido = False and C.designacao like ? ORDER BY C.Designacao"
        String_de_SQL80 = "" & String_de_SQL80
        Comando_Local80.CommandText = String_de_SQL80
        Comando_Local80.CommandType = CommandType.Text
        Comando_Local80.Connection = Coneccao_Local80
        ' The argument is wrapped in "%" wildcards, so "Luanda" becomes "%Luanda%"; a null
        ' argument becomes "%%", which matches every non-null name.
        Comando_Local80.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")
        Dim leitor80 = Comando_Local80.ExecuteReader()

        Dim Lista_de_Resultados80 As New List(Of Comuna)
        Dim Contador80 As Integer = 0

        While leitor80.Read
            Contador80 += 1
            Dim Comuna80 As New Comuna(String_de_conexao_local80)
            Comuna80.NumeroOrdem = Contador80
            Comuna80.CodigoComuna = leitor80(0)
            Comuna80.CodigoMunicipio = leitor80(1)
            Comuna80.Designacao = leitor80(2)
            ' NomeMunicipio is not filled here even though column 3 is selected, so results from
            ' this method carry no municipality name.
            Lista_de_Resultados80.Add(Comuna80)
        End While
        Coneccao_Local80.Close()

        Return Lista_de_Resultados80
    End Function
    ''' <summary>
    ''' Exact name match with no Excluido filter; if several rows share the name, the first one the
    ''' reader returns is used, in no stated order.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(ByVal Designacao50 As String) As String
        Dim String_de_SQL50 As String
        Dim Coneccao_local As New OleDb.OleDbConnection
        Dim Comando_Local As New OleDb.OleDbCommand

        Coneccao_local.ConnectionString = String_de_conexao_local80
        Coneccao_local.Open()

        String_de_SQL50 = "SELECT CodigoComuna FROM Tb00Comunas  WHERE Designacao = ?"
        Comando_Local.CommandText = String_de_SQL50
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Coneccao_local
        Comando_Local.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Dim leitor = Comando_Local.ExecuteReader()
        Dim Codigo_Comuna As String = Nothing
        Try
            ' With no matching row, the read of column 0 throws and the Finally closes the
            ' connection.
            leitor.Read()
            Codigo_Comuna = leitor(0)
        Finally
            Coneccao_local.Close()
        End Try

        Return Codigo_Comuna
    End Function
    ''' <summary>
    ''' Reverse of the lookup above: code to name, also without the Excluido filter.
    ''' </summary>
    Public Function BUSCAR_DESIGNACAO_POR_CODIGO(ByVal Codigo_Comuna50 As String) As String
        Dim String_de_SQL50 As String
        Dim Coneccao_local As New OleDb.OleDbConnection
        Dim Comando_Local As New OleDb.OleDbCommand

        Coneccao_local.ConnectionString = String_de_conexao_local80
        Coneccao_local.Open()

        String_de_SQL50 = "SELECT Designacao FROM Tb00Comunas WHERE CodigoComuna = ?"
        Comando_Local.CommandText = String_de_SQL50
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Coneccao_local
        Comando_Local.Parameters.AddWithValue("@CodigoComuna", If(Codigo_Comuna50, ""))
        Dim leitor = Comando_Local.ExecuteReader()
        Dim Designacao80 As String = Nothing
        Try
            leitor.Read()
            Designacao80 = leitor(0)
        Finally
            Coneccao_local.Close()
        End Try

        Return Designacao80
    End Function
    ''' <summary>
    ''' Codes come back sorted by commune name, not by code.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)
        Dim Coneccao_local As New OleDb.OleDbConnection
        Dim Comando_Local As New OleDb.OleDbCommand

        Coneccao_local.ConnectionString = String_de_conexao_local80
        Coneccao_local.Open()

        Comando_Local.CommandText = "SELECT CodigoComuna FROM Tb00Comunas where Excluido = False ORDER BY Designacao"
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Coneccao_local
        Dim leitor = Comando_Local.ExecuteReader()
        Dim Lista As New List(Of String)
        While leitor.Read
            ' GetString reads column 0 as text with no conversion, so CodigoComuna must be stored
            ' as a text column.
            Lista.Add(leitor.GetString(0))
        End While
        Coneccao_local.Close()

        Return Lista
    End Function
    ''' <summary>
    ''' Fills the given combo box with active commune names, sorted alphabetically.
    ''' </summary>
    Public Sub LISTAR_NOMES_NO_COMBO_BOX(ByVal comboDesignacao50 As ComboBox)
        Dim String_de_SQL50 As String
        Dim Coneccao_local As New OleDb.OleDbConnection
        Dim Comando_Local As New OleDb.OleDbCommand

        Coneccao_local.ConnectionString = String_de_conexao_local80
        Coneccao_local.Open()

        ' Concatenating False writes the text False, giving "WHERE Excluido = False", the same
        ' filter as the other lists.
        String_de_SQL50 = "SELECT Designacao FROM Tb00Comunas WHERE Excluido = " & False & " ORDER BY Designacao"
        Comando_Local.CommandText = String_de_SQL50
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Coneccao_local
        Dim leitor = Comando_Local.ExecuteReader()
        ' Existing items are cleared first, so calling this again refreshes the box without
        ' duplicating names.
        comboDesignacao50.Items.Clear()
        While leitor.Read
            comboDesignacao50.Items.Add(leitor(0))
        End While

        Coneccao_local.Close()
    End Sub
    ''' <summary>
    ''' Same filter and order as the combo box fill, returned as a list instead of being written to
    ''' a control.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES() As List(Of String)
        Dim Coneccao_local As New OleDb.OleDbConnection
        Dim Comando_Local As New OleDb.OleDbCommand

        Coneccao_local.ConnectionString = String_de_conexao_local80
        Coneccao_local.Open()

        Comando_Local.CommandText = "SELECT Designacao FROM Tb00Comunas where Excluido = False ORDER BY Designacao"
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Coneccao_local
        Dim leitor = Comando_Local.ExecuteReader()
        Dim Lista As New List(Of String)
        While leitor.Read
            Lista.Add(leitor.GetString(0))
        End While
        Coneccao_local.Close()

        Return Lista
    End Function
#End Region
End Class
