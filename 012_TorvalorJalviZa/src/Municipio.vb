' Reads and writes municipio rows in the Tb00Municipios table of an OLE DB database. Each method
' opens its own connection from the string given to the constructor and closes it before it
' returns. Deletion is soft: EXCLUIR sets Excluido, and the listing methods keep only rows where
' Excluido = False, while BUSCAR, ACTUALIZA and the two code/name lookups do not check it. The
' detailed queries join Tb00Provincias on CodigoProvincia to fill NomeProvincia, so a municipio
' whose province code is absent there is left out of them.
Imports System.Data.OleDb
Public Class Municipio
    Public Property NumeroOrdem As Integer
    Public Property CodigoMunicipio As String
    Public Property Designacao As String
    Public Property CodigoProvincia As String
    Public Property NomeProvincia As String
    Public Property EhCapital As Boolean
    ''' <summary>
    ''' Connection string used by every method here. It is copied into each Municipio that the list
    ''' and lookup methods create, so those instances can call these methods themselves.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(ByVal String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Inserts a new municipio and returns its code. Numeracao comes from BUSCAR_NOVA_NUMERACAO for
    ''' the table's Numeracao column. The code is what
    ''' CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO builds from it with length 2.
    ''' Both are computed before the connection opens and are written into the SQL text.
    ''' </summary>
    Public Function ADICIONAR(ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, ByVal Capital50 As Boolean) As String
        Dim Numeracao50 As Integer, CodigoMunicipio As String
        Numeracao50 = BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "Tb00Municipios", "Numeracao")
        CodigoMunicipio = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao50, 2)

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Campos As String = "Numeracao, CodigoMunicipio, CodigoProvincia, Designacao, EhCapital"
        ' Concatenating Capital50 writes the Boolean as the text True or False, which the SQL
        ' reads as a literal. The two ? markers are filled by position, so the AddWithValue calls
        ' below must stay in column order: province first, then name.
        Dim Dados As String = Numeracao50 & ", '" & CodigoMunicipio & "', ?, ?, " & Capital50 & ""

        SQLStringFim = "INSERT INTO Tb00Municipios (" & Campos & ") VALUES (" & Dados & ")"

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))

        ' The insert runs through ExecuteReader, and the Finally closes the connection even when
        ' the command throws.
        Try
            Leitor = Comando.ExecuteReader
        Finally
            Conexao.Close()
        End Try
        Return CodigoMunicipio
    End Function
    ''' <summary>
    ''' Counts every row whose Excluido is False and returns whether that count is above zero. The
    ''' Boolean is turned into the text True or False to fit the String return type.
    ''' </summary>
    Public Function JA_EXISTE_UMA_PROVINCIA_CAPITAL() As String

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As Integer

        SQLStringFim = "SELECT COUNT(CodigoMunicipio) FROM Tb00Municipios WHERE Excluido = " & False & ""

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader
        Leitor.Read()

        Resultado = Leitor.Item(0)
        Conexao.Close()
        Return Resultado > 0
    End Function
    ''' <summary>
    ''' Overwrites the name, province and capital flag of the row with the given code. It reports
    ''' True only when exactly one row changed, so an unknown code gives 0 rows and False. Excluido
    ''' is not checked, so a deleted row is still updated.
    ''' </summary>
    Public Function ACTUALIZA(ByVal CodigoMunicipio50 As String, ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, ByVal Capital50 As Boolean) As Boolean

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        ' The three ? markers are bound in the order name, province, code, matching the
        ' AddWithValue calls below. EhCapital is written inline as True or False.
        SQLStringFim = "UPDATE Tb00Municipios SET " & " Designacao = ?, CodigoProvincia = ?, EhCapital =" & Capital50 & " WHERE CodigoMunicipio = ?"

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoMunicipio50, ""))

        Leitor = Comando.ExecuteReader
        Dim VeSeExecutou As Integer = Leitor.RecordsAffected
        Conexao.Close()
        If VeSeExecutou = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Soft-deletes by setting Excluido = True, comparing the argument with CodigoMunicipio. It
    ''' returns True only when exactly one row was marked.
    ''' </summary>
    Public Function EXCLUIR(ByVal CodigoProvincia50 As String) As Boolean

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim, SQLCodigo As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        SQLCodigo = " WHERE CodigoMunicipio = ?"

        SQLStringFim = "UPDATE Tb00Municipios SET Excluido = True" & SQLCodigo & ""

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))

        Leitor = Comando.ExecuteReader
        Dim VeSeExecutou As Integer = Leitor.RecordsAffected
        Conexao.Close()
        If VeSeExecutou = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Lists non-deleted municipios ordered by name. NomeProvincia comes from the joined province,
    ''' and NumeroOrdem is each row's 1-based position in that order.
    ''' </summary>
    Public Function LISTAR_MUNICIPIOS_DESTA_PROVINCIA(ByVal Codigo_da_Provincia50 As String) As List(Of Municipio)


        Dim Filtra_por_Provincia As String = ""
        If UCase(Codigo_da_Provincia50) <> "TODAS" And UCase(Codigo_da_Provincia50) <> "TODOS" And UCase(Codigo_da_Provincia50) <> "VAZIO" And UCase(Codigo_da_Provincia50) <> "" Then
            Filtra_por_Provincia = " and M.CodigoProvincia = ?"
        End If


        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Campos As String = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        SQLString = "SELECT " & Campos & " FROM Tb00Municipios as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia " & Filtra_por_Provincia & " and M.Excluido = False ORDER BY M.Designacao"
        SQLStringFim = SQLString

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' The parameter is added only when the filter text is present, which keeps the number of
        ' values equal to the number of ? markers.
        If Filtra_por_Provincia <> "" Then
            Comando.Parameters.AddWithValue("?", Codigo_da_Provincia50)
        End If
        Leitor = Comando.ExecuteReader
        Dim Lista As New List(Of Municipio)
        Dim i As Integer = 0
        Dim this As Municipio
        While Leitor.Read()
            i = i + 1
            this = New Municipio(String_de_conexao_local80)
            ' Example: three returned rows get NumeroOrdem 1, 2 and 3. The number is a position in
            ' this result, not a stored value.
            this.NumeroOrdem = i
            this.CodigoMunicipio = Leitor.Item(0)
            this.CodigoProvincia = Leitor.Item(1)
            this.Designacao = Leitor.Item(2)
            this.EhCapital = Leitor.Item(3)
            this.NomeProvincia = Leitor.Item(4)
            Lista.Add(this)
        End While
        Conexao.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' This has no Excluido filter, so deleted rows are found too. If no row matches, it returns
    ''' Nothing.
    ''' </summary>
    Public Function BUSCAR(ByVal CodigoMunicipio50 As String) As Municipio

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()


        Dim Campos As String = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        SQLString = "SELECT " & Campos & " FROM Tb00Municipios as M, Tb00Provincias as P WHERE M.CodigoProvincia = P.CodigoProvincia and CodigoMunicipio = ?"
        SQLStringFim = SQLString

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoMunicipio50, ""))
        ' The Finally closes the connection on both returns, including the Nothing return when no
        ' row matches.
        Try
            Leitor = Comando.ExecuteReader
            If Not Leitor.Read() Then Return Nothing

            Dim this As New Municipio(String_de_conexao_local80)
            ' A single result is always numbered 1.
            this.NumeroOrdem = 1
            this.CodigoMunicipio = Leitor.Item(0)
            this.CodigoProvincia = Leitor.Item(1)
            this.Designacao = Leitor.Item(2)
            this.EhCapital = Leitor.Item(3)
            this.NomeProvincia = Leitor.Item(4)
            Return this
        Finally
            Conexao.Close()
        End Try
    End Function

    Public Function LISTAR_POR_NOME(Designacao50 As String, Codigo_da_Provincia50 As String) As List(Of Municipio)
        Dim Filtra_por_Provincia As String = ""
        If UCase(Codigo_da_Provincia50) <> "TODAS" Then
            Filtra_por_Provincia = " and M.CodigoProvincia = ?"
        End If

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Campos As String = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        SQLString = "SELECT " & Campos & " FROM Tb00Municipios as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia " & Filtra_por_Provincia & " and M.Excluido = False and M.Designacao like ? ORDER BY m.Designacao"
        SQLStringFim = SQLString

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' Binding follows the SQL text: the province ? comes before the LIKE ?, so the province
        ' value must be added first.
        If Filtra_por_Provincia <> "" Then
            Comando.Parameters.AddWithValue("?", If(Codigo_da_Provincia50, ""))
        End If
        ' Wrapping in % makes a contains match: "ala" becomes "%ala%". Nothing gives "%%", which
        ' matches every name.
        Comando.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        Leitor = Comando.ExecuteReader
        Dim Lista As New List(Of Municipio)
        Dim i As Integer = 0
        Dim this As Municipio
        While Leitor.Read()
            i = i + 1
            this = New Municipio(String_de_conexao_local80)
            this.NumeroOrdem = i
            this.CodigoMunicipio = Leitor.Item(0)
            this.CodigoProvincia = Leitor.Item(1)
            this.Designacao = Leitor.Item(2)
            this.EhCapital = Leitor.Item(3)
            this.NomeProvincia = Leitor.Item(4)
            Lista.Add(this)
        End While
        Conexao.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Returns the code of the first row whose name equals Designacao50, deleted rows included. No
    ''' ORDER BY is given, so when names are equal, which code comes back is not fixed.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(Designacao50 As String) As String

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        SQLStringFim = "SELECT CodigoMunicipio FROM Tb00Municipios WHERE Designacao = ?"

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))

        Leitor = Comando.ExecuteReader
        Leitor.Read()

        Dim Resultado As String = Leitor.Item(0)
        Conexao.Close()
        Return Resultado
    End Function
    ''' <summary>
    ''' Deleted rows are included. An unknown code gives "".
    ''' </summary>
    Public Function BUSCAR_DESIGNACAO_POR_CODIGO(Codigo_Municipio50 As String) As String

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        SQLStringFim = "SELECT Designacao FROM Tb00Municipios WHERE CodigoMunicipio = ?"

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Municipio50, ""))

        Leitor = Comando.ExecuteReader
        ' With no row, the connection is closed here, because this method has no Finally to do it.
        If Not Leitor.Read() Then
            Conexao.Close()
            Return ""
        End If

        Dim Resultado As String = Leitor.Item(0)
        Conexao.Close()
        Return Resultado
    End Function

    ''' <summary>
    ''' Returns codes of non-deleted municipios sorted by name rather than by code. It uses the same
    ''' filter and order as LISTAR_TODOS_NOMES. GetString needs the column to hold text.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader

        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = (String_de_conexao_local80)

        Conexao.Open()
        Comando.CommandText = "SELECT CodigoMunicipio FROM Tb00Municipios where Excluido = False ORDER BY Designacao"

        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        Dim Lista As New List(Of String)
        While (Leitor.Read())
            Lista.Add(Leitor.GetString(0))
        End While
        Conexao.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Fills the given ComboBox with the names of non-deleted municipios, replacing its items. With
    ''' no ORDER BY, the items come in whatever order the database returns.
    ''' </summary>
    Public Sub BUSCAR_DESIGNACAO(comboDesignacao50 As ComboBox)
        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader
        Dim SQLString, SQLStringFim As String
        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        SQLStringFim = "SELECT Designacao FROM Tb00Municipios WHERE Excluido = " & False & ""

        Comando.CommandText = SQLStringFim
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader
        ' Items are cleared only after the query has run, so a query that throws leaves the old
        ' list in place.
        comboDesignacao50.Items.Clear()
        While Leitor.Read()
            comboDesignacao50.Items.Add(Leitor.Item(0))
        End While
        Conexao.Close()
    End Sub

    ''' <summary>
    ''' Returns names of non-deleted municipios in alphabetical order. The two lists line up by
    ''' index with LISTAR_TODOS_CODIGOS, except where names are equal and their order is not set.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES() As List(Of String)

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader

        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = (String_de_conexao_local80)

        Conexao.Open()
        Comando.CommandText = "SELECT Designacao FROM Tb00Municipios where Excluido = False ORDER BY Designacao"

        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        Dim Lista As New List(Of String)
        While (Leitor.Read())
            Lista.Add(Leitor.GetString(0))
        End While
        Conexao.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Returns the names for one province code, non-deleted only and sorted. An unknown code gives
    ''' an empty list.
    ''' </summary>
    Public Function LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_CODIGO_PROVINCIA(IdProvincia50 As String) As List(Of String)

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader

        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = (String_de_conexao_local80)

        Conexao.Open()
        Comando.CommandText = "SELECT Designacao FROM Tb00Municipios where CodigoProvincia = ? and Excluido = False ORDER BY Designacao"

        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdProvincia50, ""))

        Leitor = Comando.ExecuteReader()

        Dim Lista As New List(Of String)
        While (Leitor.Read())
            Lista.Add(Leitor.GetString(0))
        End While
        Conexao.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' The province is found by its Designacao in a subquery, so a name matching no province gives
    ''' an empty list.
    ''' </summary>
    Public Function LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_NOME_PROVINCIA(NomeProvincia50 As String) As List(Of String)

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader

        Conexao = New OleDbConnection
        Comando = New OleDbCommand

        Conexao.ConnectionString = (String_de_conexao_local80)

        Conexao.Open()
        Comando.CommandText = "SELECT Designacao FROM Tb00Municipios where CodigoProvincia = (SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao = ?) and Excluido = False ORDER BY Designacao"

        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(NomeProvincia50, ""))

        Leitor = Comando.ExecuteReader()

        Dim Lista As New List(Of String)
        While (Leitor.Read())
            Lista.Add(Leitor.GetString(0))
        End While
        Conexao.Close()
        Return Lista
    End Function

End Class
