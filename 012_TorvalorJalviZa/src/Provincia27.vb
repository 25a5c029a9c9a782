''' <summary>
''' Reads and writes rows of the Tb00Provincias table through OleDb, with each method opening its
''' own connection from the connection string given to the constructor. An instance is both the data
''' holder for one province and the gateway that fills such holders. The list methods first select
''' matching province codes, then call BUSCAR_UMA_PROVINCIA for each code; that method joins with
''' Tb00Paises and asks Pais27 for the country name. Deletion is logical: EXCLUIR sets Excluido to
''' True, the list queries keep only rows with Excluido = False, and the single-row lookups by code
''' or name apply no such filter. New codes are derived from the next number in the Numeracao
''' column.
''' </summary>
Public Class Provincia27
    Public Property NumeroOrdem As Integer
    Public Property Designacao As String
    Public Property CodigoProvincia As String
    ''' <summary>
    ''' Raw boolean read from the EhCapital column; EhCapitalPT holds its text form, produced by
    ''' Converter.BOLEANO_para_PORTUGUES when a row is loaded.
    ''' </summary>
    Public Property EhCapitalEN As Boolean
    Public Property CodigoPais As String
    Public Property NomePais As String
    ''' <summary>
    ''' Filled in BUSCAR_UMA_PROVINCIA with the same value as CodigoPais.
    ''' </summary>
    Public Property CodigoIsoDoPais As String
    'Novas Colunas
    Public Property EhCapitalPT As String
    ''' <summary>
    ''' Connection string used by every instance query. It is set only in the constructor and is
    ''' passed into each Provincia27 built by the lookups, so returned objects can run queries too.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    'fim das Novas Colunas
    Public Sub New(String_de_conexao_local50 As String)
        'Associar String de conexão
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Asks Buscas for the next Numeracao, formats it through Numeros with length 2 to get the
    ''' province code, inserts a non-deleted row with that number and code, and returns the code.
    ''' Designacao and the country code are bound as parameters; null arguments become empty
    ''' strings.
    ''' </summary>
    Function ADICIONAR(Designacao50 As String, CodigoISO50 As String, EhCapital50 As Boolean) As String
        'procura a ultima numeração usada na tabela =BUSCA_NOVA_NUMERACAO()
        Dim NumeracaoInt As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "Tb00Provincias", "Numeracao")
        Dim CodigoString As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NumeracaoInt, 2)
        'CodigoProvincia, Designacao, Excluido, EhCapital, CodigoPais
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Colunas As String = "Numeracao, CodigoProvincia, Designacao, Excluido, EhCapital, CodigoPais"
        ' The number, the code and the capital flag are written into the SQL text. A VB Boolean
        ' concatenated to a string becomes "True" or "False", which the SQL reads as a literal.
        Dim Valores As String = NumeracaoInt & ", '" & CodigoString & "', ?, False, " & EhCapital50 & ",?"
        Dim sql As String = "INSERT INTO Tb00Provincias (" & Colunas & ") VALUES (" & Valores & ")"
        COMANDO_SQL.CommandText = sql
        ' OleDb ignores parameter names and binds by position, so these two calls must stay in the
        ' order of the ? placeholders: Designacao first, then CodigoPais.
        COMANDO_SQL.Parameters.AddWithValue("?", If(Designacao50, ""))
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoISO50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        CONEXAO.Close()
        Return CodigoString
    End Function
    ''' <summary>
    ''' Updates the name, country code and capital flag of the row with the given code. It returns
    ''' True only when exactly one row changed, so an unknown code, which changes zero rows, gives
    ''' False. Parameters are bound in placeholder order: Designacao, CodigoPais, CodigoProvincia.
    ''' </summary>
    Function ACTUALIZA(CodigoProvincia50 As String, Designacao50 As String, CodigoISO50 As String, EhCapital50 As Boolean) As Boolean
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim sql As String = "UPDATE Tb00Provincias SET  Designacao = ?, CodigoPais = ?, EhCapital = " & EhCapital50 & " WHERE CodigoProvincia = ?"
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(Designacao50, ""))
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoISO50, ""))
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        ' RecordsAffected on the reader returned by an UPDATE gives the number of rows the
        ' statement changed.
        Dim qtd As Integer = Leitor.RecordsAffected
        CONEXAO.Close()
        If qtd = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks the row as deleted instead of removing it. It then drops out of every list query, but
    ''' BUSCAR_UMA_PROVINCIA and the code and name lookups can still find it. It returns True only
    ''' when one row matched.
    ''' </summary>
    Function EXCLUIR(CodigoProvincia50 As String) As Boolean
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim WHERE As String = " WHERE CodigoProvincia = ?"
        Dim sql As String = "UPDATE Tb00Provincias SET Excluido = True" & WHERE & ""
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        Dim qtd As Integer = Leitor.RecordsAffected
        CONEXAO.Close()
        If qtd = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Loads one province by code and returns a new instance that shares this connection string,
    ''' with NumeroOrdem fixed at 1. Only the first row is read. When no row matches, Read returns
    ''' False and the Item access raises an exception; Finally closes the connection before that
    ''' exception propagates.
    ''' </summary>
    Function BUSCAR_UMA_PROVINCIA(CodigoMunicipio50 As String) As Provincia27
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim SELECIONAR As String = "P.CodigoProvincia, P.Designacao, P.EhCapital, P.CodigoPais"
        ' This condition turns the comma join into an inner join, so a province whose CodigoPais
        ' has no row in Tb00Paises is not returned.
        Dim WHERE As String = " WHERE P.CodigoPais = M.CodigoPais AND P.CodigoProvincia = ?"
        Dim sql As String = "SELECT " & SELECIONAR & " FROM Tb00Provincias as P, Tb00Paises as M" & WHERE & ""
        sql = sql
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoMunicipio50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Try
            Leitor = COMANDO_SQL.ExecuteReader()
            Leitor.Read()
            Dim ES As New Provincia27(String_de_conexao_local80)
            ES.NumeroOrdem = 1
            ES.CodigoProvincia = Leitor.Item(0)
            ES.Designacao = Leitor.Item(1)
            ES.EhCapitalEN = Leitor.Item(2)
            ES.CodigoPais = Leitor.Item(3)
            ES.CodigoIsoDoPais = ES.CodigoPais
            ES.EhCapitalPT = Converter.BOLEANO_para_PORTUGUES(ES.EhCapitalEN)
            ' The country name comes from a separate Pais27 call that uses the same connection
            ' string, not from the joined Tb00Paises row.
            ES.NomePais = Pais27.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_conexao_local80, ES.CodigoPais)
            Return ES
        Finally
            CONEXAO.Close()
        End Try
    End Function
    ''' <summary>
    ''' Selects the codes of non-deleted provinces ordered by Designacao, then loads each one fully
    ''' through BUSCAR_UMA_PROVINCIA. That call opens its own connection for each row while this
    ''' reader is still open, and the list keeps the order of the names.
    ''' </summary>
    Function LISTAR_PROVINCIAS_DESTE_PAIS(CodigoPais50 As String) As List(Of Provincia27)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim SELECIONAR As String = "CodigoProvincia"
        Dim WHERE As String = " where Excluido = False AND CodigoPais = ? ORDER BY Designacao"
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoPais50, ""))
        If UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "VAZIO" Then
            WHERE = " where Excluido = False ORDER BY Designacao"
            COMANDO_SQL.Parameters.Clear()
        End If
        Dim sql As String = "SELECT " & SELECIONAR & " FROM Tb00Provincias" & WHERE & ""
        sql = sql
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        Dim Lista_De_Emp As New List(Of Provincia27)
        Dim Contador As Int32 = 0
        While Leitor.Read()
            Contador += 1
            Dim ES As New Provincia27(String_de_conexao_local80)
            ES.CodigoProvincia = Leitor.Item(0)
            ' Replaces the object that holds only the code with the fully loaded one from
            ' BUSCAR_UMA_PROVINCIA.
            ES = BUSCAR_UMA_PROVINCIA(ES.CodigoProvincia)
            Lista_De_Emp.Add(ES)
        End While
        CONEXAO.Close()
        Return Lista_De_Emp
    End Function
    ''' <summary>
    ''' Matches names that contain the given text anywhere; for example "ua" becomes the pattern
    ''' "%ua%". The results are non-deleted provinces ordered by Designacao, each loaded through
    ''' BUSCAR_UMA_PROVINCIA. The country filter is optional, as in LISTAR_PROVINCIAS_DESTE_PAIS.
    ''' </summary>
    Function LISTAR_POR_NOME(Designacao50 As String, CodigoPais50 As String) As List(Of Provincia27)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim SELECIONAR As String = "CodigoProvincia"
        Dim WHERE As String = " where Excluido = False and designacao like ?" &
            " AND CodigoPais = ?"
        COMANDO_SQL.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoPais50, ""))
        If UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "VAZIO" Then
            WHERE = " where Excluido = False and designacao like ?"
            ' Removes the country parameter at index 1 and keeps the LIKE pattern at index 0 for
            ' the one remaining placeholder.
            COMANDO_SQL.Parameters.RemoveAt(1)
        End If
        Dim sql As String = "SELECT " & SELECIONAR & " FROM Tb00Provincias" & WHERE & " ORDER BY Designacao"
        sql = sql
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        Dim Lista_De_Emp As New List(Of Provincia27)
        Dim Contador As Int32 = 0
        While Leitor.Read()
            Contador += 1
            Dim ES As New Provincia27(String_de_conexao_local80)
            ES.CodigoProvincia = Leitor.Item(0)
            ES = BUSCAR_UMA_PROVINCIA(ES.CodigoProvincia)
            Lista_De_Emp.Add(ES)
        End While
        CONEXAO.Close()
        Return Lista_De_Emp
    End Function
    ''' <summary>
    ''' Returns the code of the first row whose name equals the argument exactly, including deleted
    ''' rows. When several rows share the name, the one the database returns first wins. When none
    ''' matches, the Item access raises an exception after the connection is closed in Finally.
    ''' </summary>
    Function BUSCAR_CODIGO_POR_DESIGNACAO(Designacao50 As String) As String
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim sql As String = "SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao = ?"
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(Designacao50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Try
            Leitor = COMANDO_SQL.ExecuteReader()
            Leitor.Read()
            Dim r As String = Leitor.Item(0)
            Return r
        Finally
            CONEXAO.Close()
        End Try
    End Function
    ''' <summary>
    ''' Shared lookup that takes the connection string as an argument, so it needs no instance. It
    ''' returns the name for a code, deleted rows included, and the Using block disposes the
    ''' connection even if the read fails.
    ''' </summary>
    Shared Function BUSCAR_DESIGNACAO_POR_CODIGO11(St50 As String, Codigo_Provincia50 As String) As String
        Using CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = St50
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim sql As String = "SELECT Designacao FROM Tb00Provincias WHERE CodigoProvincia = ?"
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(Codigo_Provincia50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        Leitor.Read()
        Dim r As String = Leitor.Item(0)
        CONEXAO.Close()
        Return r
        End Using
    End Function
    ''' <summary>
    ''' Counts non-deleted capitals other than the given code, across every country. The result is
    ''' returned as the String "True" or "False". Example: if only "05" is a capital, passing "05"
    ''' counts 0 and gives "False", while passing "03" counts 1 and gives "True".
    ''' </summary>
    Function JA_EXISTE_UMA_PROVINCIA_CAPITAL_ALEM_DESTA(CodigoProvincia50 As String) As String
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim WHERE As String = " WHERE EhCapital = True and CodigoProvincia <> ? and Excluido = False"
        Dim sql As String = "SELECT COUNT(CodigoProvincia) FROM Tb00Provincias" & WHERE & ""
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        Leitor.Read()
        Dim qtd As Integer = Leitor.Item(0)
        CONEXAO.Close()
        Return qtd > 0
    End Function
    ''' <summary>
    ''' Counts every Tb00Municipios row with this CodigoProvincia and a non-null CodigoMunicipio; no
    ''' other filter applies.
    ''' </summary>
    Function QUANTOS_MUNICIPIOS_TEM_ESTA_PROVINCIA(IdProvincia50 As String) As Integer
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim WHERE As String = " WHERE CodigoProvincia = ?"
        Dim sql As String = "SELECT COUNT(CodigoMunicipio) FROM Tb00Municipios" & WHERE & ""
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.Parameters.AddWithValue("?", If(IdProvincia50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        Leitor.Read()
        Dim qtd As Integer = Leitor.Item(0)
        CONEXAO.Close()
        Return qtd
    End Function
    ''' <summary>
    ''' Returns the codes of non-deleted provinces, ordered by name. GetString needs the column to
    ''' hold text.
    ''' </summary>
    Function LISTAR_TODOS_CODIGOS() As List(Of String)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        COMANDO_SQL.CommandText = "SELECT CodigoProvincia FROM Tb00Provincias where Excluido = False ORDER BY Designacao"
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Dim READER As OleDb.OleDbDataReader = COMANDO_SQL.ExecuteReader
        Dim R As New List(Of String)
        While READER.Read
            R.Add(READER.GetString(0))
        End While
        CONEXAO.Close()
        Return R
    End Function
    ''' <summary>
    ''' Clears the combo box first so repeated calls do not add duplicates, then adds the names of
    ''' non-deleted provinces in alphabetical order. False is concatenated into the SQL as the
    ''' literal "False".
    ''' </summary>
    Sub LISTAR_NO_COMBO_BOX(comboDesignacao50 As ComboBox)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim sql As String = "SELECT Designacao FROM Tb00Provincias WHERE Excluido = " & False & " ORDER BY Designacao"
        COMANDO_SQL.CommandText = sql
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader()
        comboDesignacao50.Items.Clear()
        While Leitor.Read()
            comboDesignacao50.Items.Add(Leitor.Item(0))
        End While
        CONEXAO.Close()
    End Sub
    ''' <summary>
    ''' Same query as LISTAR_NO_COMBO_BOX, but the names are returned as a list instead of filling a
    ''' control.
    ''' </summary>
    Function LISTAR_TODOS_NOMES() As List(Of String)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        COMANDO_SQL.CommandText = "SELECT Designacao FROM Tb00Provincias where Excluido = False ORDER BY Designacao"
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Dim READER As OleDb.OleDbDataReader = COMANDO_SQL.ExecuteReader
        Dim R As New List(Of String)
        While READER.Read
            R.Add(READER.GetString(0))
        End While
        CONEXAO.Close()
        Return R
    End Function
    ''' <summary>
    ''' The argument is compared with CodigoPais, so a country code must be passed. The result is
    ''' the names of that country's non-deleted provinces.
    ''' </summary>
    Function LISTAR_TODOS_NOMES_DE_PROVINCIAS_DESTE_PAIS_POR_CODIGO_PAIS(CodigoProvincia50 As String) As List(Of String)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim WHERE As String = " where CodigoPais = ? AND Excluido = False"
        COMANDO_SQL.CommandText = "SELECT Designacao FROM Tb00Provincias" & WHERE & " ORDER BY Designacao"
        COMANDO_SQL.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader
        Dim R As New List(Of String)
        While Leitor.Read
            R.Add(Leitor.GetString(0))
        End While
        CONEXAO.Close()
        Return R
    End Function
    ''' <summary>
    ''' The subquery finds the country code from the country's name. If no country has that name,
    ''' the subquery yields Null, the equality never holds, and the list comes back empty.
    ''' </summary>
    Function LISTAR_TODOS_NOMES_DE_PROVINCIAS_DESTE_PAIS_POR_NOME_PAIS(NomePais50 As String) As List(Of String)
        Dim CONEXAO As New OleDb.OleDbConnection
        Dim COMANDO_SQL As New OleDb.OleDbCommand
        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim WHERE As String = " where CodigoPais = (SELECT CodigoPais FROM Tb00Paises WHERE Designacao = ?) AND Excluido = False"
        COMANDO_SQL.CommandText = "SELECT Designacao FROM Tb00Provincias" & WHERE & " ORDER BY Designacao"
        COMANDO_SQL.Parameters.AddWithValue("?", If(NomePais50, ""))
        COMANDO_SQL.CommandType = CommandType.Text
        COMANDO_SQL.Connection = CONEXAO
        Leitor = COMANDO_SQL.ExecuteReader
        Dim R As New List(Of String)
        While Leitor.Read
            R.Add(Leitor.GetString(0))
        End While
        CONEXAO.Close()
        Return R
    End Function
End Class
