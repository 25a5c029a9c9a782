' Reads and writes neighbourhood rows in Tb00Bairros through OleDb, and the same class is both the
' record and the code that loads and saves it. The query methods build new Bairro instances, pass
' the same connection string on to each one, and fill them from a join with Tb00Comunas. Each
' method opens its own connection, runs one command and then closes that connection, so no
' connection state is shared between calls. Deleting a row only sets the Excluido flag. The list
' methods and the combo fill leave flagged rows out, while the single-row lookups by code or by
' name still find them.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class Bairro

	''' <summary>
	''' One-based position of the record in the result of the query that built it, counted on the
	''' client; BUSCAR always sets it to 1.
	''' </summary>
	Public Property NumeroOrdem As Integer
	''' <summary>
	''' Holds the CodigoBairro column in every query that fills it, despite its name.
	''' </summary>
	Public Property CodigoMunicipio As String
	Public Property Designacao As String
	Public Property CodigoComuna As String
	Public Property NomeComuna As String
	Public Property EhCapital As Boolean
	''' <summary>
	''' Set only by the constructor; each method uses it to open a fresh connection, and every
	''' Bairro built by a query receives the same value.
	''' </summary>
	Private Property String_de_conexao_local80 As String

	

	Public Sub New(ByVal String_de_conexao_local50 As String)
		String_de_conexao_local80 = String_de_conexao_local50
	End Sub


    ''' <summary>
    ''' Returns the code built from the next Numeracao value, so the caller can refer to the new row
    ''' without querying it again.
    ''' </summary>
    Public Function ADICIONAR(ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, ByVal Capital50 As Boolean) As String
        Dim Sql As String
        ' The same number fills both Numeracao and, once formatted, CodigoBairro, so the two
        ' columns stay in step for rows added here.
        Dim Numero As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "Tb00Bairros", "Numeracao")
        ' The length argument 2 controls the string form that becomes CodigoBairro.
        Dim CodigoMunicipio50 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numero, 2)

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim CAMPOS_COM_CONTEUDOS As String = "Numeracao, CodigoBairro, CodigoComuna, Designacao, Excluido, EhCapital"
        ' Numeracao and CodigoBairro are written as literals in the SQL text, and Excluido starts
        ' as False so the new row shows up in the lists at once. The three ? placeholders bind in
        ' the order the parameters are added below: CodigoProvincia50 to CodigoComuna,
        ' Designacao50 to Designacao and Capital50 to EhCapital.
        Dim CamposConteudos As String = "" & Numero & ", '" & CodigoMunicipio50 & "', ?, ?, False, ?"
        Sql = "INSERT INTO Tb00Bairros (" & CAMPOS_COM_CONTEUDOS & ") VALUES (" & CamposConteudos & ")"
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        ' OleDb binds parameters by position, not by name, so the order of these AddWithValue
        ' calls must match the order of the ? marks.
        cmd.Parameters.AddWithValue("?", CodigoProvincia50)
        cmd.Parameters.AddWithValue("?", Designacao50)
        cmd.Parameters.AddWithValue("?", Capital50)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        conn.Close()
        Return CodigoMunicipio50
    End Function


    'actualiza
    'retorna True - Dados gravados.

    Public Function ACTUALIZA(ByVal CodigoMunicipio50 As String, ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, Capital50 As Boolean) As Boolean
        Dim Sql As String

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        ' Placeholder order is Designacao, CodigoComuna, EhCapital and then the key, and the
        ' parameters below follow that order.
        Sql = "UPDATE Tb00Bairros SET " & " Designacao = ?, CodigoComuna = ?, EhCapital = ? WHERE CodigoBairro = ?"
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", Designacao50)
        cmd.Parameters.AddWithValue("?", CodigoProvincia50)
        cmd.Parameters.AddWithValue("?", Capital50)
        cmd.Parameters.AddWithValue("?", CodigoMunicipio50)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        ' RecordsAffected reports how many rows the UPDATE changed. It is read before the
        ' connection is closed.
        Dim contador As Integer = dr.RecordsAffected
        conn.Close()
        ' True only for exactly one changed row. No match gives 0 and returns False; more than one
        ' match also returns False, but those rows have already been changed.
        If contador = 1 Then
            Return True
        Else
            'se contador >1 entao existe erro
            Return False
        End If
    End Function


    'excluir
    'retorna True - Dados Excluidos.

    Public Function EXCLUIR(ByVal CodigoProvincia50 As String) As Boolean
        Dim Sql As String

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Dim Condicao As String = " WHERE CodigoBairro = ?"
        ' This is a soft delete. The row stays in the table and only the Excluido flag changes, so
        ' the code can still be resolved by BUSCAR and BUSCAR_DESIGNACAO_POR_CODIGO.
        Sql = "UPDATE Tb00Bairros SET Excluido = True" & Condicao & ""

        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", CodigoProvincia50)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim contador As Integer = dr.RecordsAffected
        conn.Close()
        ' Same rule as ACTUALIZA: an unknown code gives 0 rows and False.
        If contador = 1 Then
            Return True
        Else
            'contador deve ser igual a 1
            Return False
        End If
    End Function


    'listar
    'retorna as representações

    Public Function LISTAR() As List(Of Bairro)
        Dim Sql As String
        Dim Campos As String = "M.CodigoBairro, M.CodigoComuna, M.Designacao, M.EhCapital, P.Designacao"
        ' The comma join with the condition on CodigoComuna acts as an inner join, so a bairro
        ' whose CodigoComuna has no row in Tb00Comunas is left out of the result.
        Sql = "SELECT " & Campos & " FROM Tb00Bairros as M, Tb00Comunas as P where M.CodigoComuna = P.CodigoComuna and M.Excluido = False ORDER BY M.Designacao"


        Sql = Sql

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Dim dr As OleDbDataReader
        ' The Finally block closes the connection even when reading or converting a column throws.
        Try
        dr = cmd.ExecuteReader()
        Dim produtos As New List(Of Bairro)
        Dim seq As Integer
        seq = 0

        Dim municipio As Bairro
        Do While dr.Read()
            ' seq follows the ORDER BY on Designacao, so NumeroOrdem gives the alphabetical
            ' position: 1, 2, 3 and so on.
            seq = seq + 1
            municipio = New Bairro(String_de_conexao_local80)
            municipio.NumeroOrdem = seq
            ' The columns are read by ordinal in the order of Campos. A DBNull value makes the
            ' implicit conversion to the property type throw.
            municipio.CodigoMunicipio = dr(0)
            municipio.CodigoComuna = dr(1)
            municipio.Designacao = dr(2)
            municipio.EhCapital = dr(3)
            municipio.NomeComuna = dr(4)
            produtos.Add(municipio)
        Loop
        Return produtos
        Finally
        conn.Close()
        End Try
    End Function


    'listarPorCodigoDaComuna
    'retorna as representações

    Public Function LISTAR_MUNICIPIOS_DESTA_PROVINCIA(ByVal Codigo_da_Provincia50 As String) As List(Of Bairro)
        Dim Sql As String
        Dim Condicao As String = ""
        ' UCase makes the check case-insensitive. For example, "todas" or "Todas" adds no filter
        ' and lists bairros of every comuna, while "03" adds the CodigoComuna condition.
        If UCase(Codigo_da_Provincia50) <> "TODAS" Then Condicao = " and M.CodigoComuna = ?"
        Dim Campos As String = "M.CodigoBairro, M.CodigoComuna, M.Designacao, M.EhCapital, P.Designacao"
        Sql = "SELECT " & Campos & " FROM Tb00Bairros as M, Tb00Comunas as P where M.CodigoComuna = P.CodigoComuna " & Condicao & " and M.Excluido = False ORDER BY M.Designacao"


        Sql = Sql

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        ' The parameter is added only when the condition holds a ? mark, so the number of
        ' placeholders always matches the number of values.
        If Condicao <> "" Then cmd.Parameters.AddWithValue("?", Codigo_da_Provincia50)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim produtos As New List(Of Bairro)
        Dim seq As Integer
        seq = 0

        Dim municipio As Bairro
        Do While dr.Read()
            seq = seq + 1
            municipio = New Bairro(String_de_conexao_local80)
            municipio.NumeroOrdem = seq
            municipio.CodigoMunicipio = dr(0)
            municipio.CodigoComuna = dr(1)
            municipio.Designacao = dr(2)
            municipio.EhCapital = dr(3)
            municipio.NomeComuna = dr(4)
            produtos.Add(municipio)
        Loop
        conn.Close()
        Return produtos
    End Function


    'buscar
    'retorna a representação do encontrado

    Public Function BUSCAR(ByVal CodigoMunicipio50 As String) As Bairro
        Dim Sql As String
        Dim Campos As String = "M.CodigoBairro, M.CodigoComuna, M.Designacao, M.EhCapital, P.Designacao"
        ' Excluido is not tested here, so a flagged row can still be loaded by its code.
        Sql = "SELECT " & Campos & " FROM Tb00Bairros as M, Tb00Comunas as P WHERE M.CodigoComuna = P.CodigoComuna and M.CodigoBairro = ?"

        Sql = Sql
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", CodigoMunicipio50)
        Dim dr As OleDbDataReader
        Try
        dr = cmd.ExecuteReader()
        ' The return value of Read is ignored. With no matching row, dr(0) throws; with several
        ' rows, only the first is used.
        dr.Read()
        Dim municipio As New Bairro(String_de_conexao_local80)
        municipio.NumeroOrdem = 1
        municipio.CodigoMunicipio = dr(0)
        municipio.CodigoComuna = dr(1)
        municipio.Designacao = dr(2)
        municipio.EhCapital = dr(3)
        municipio.NomeComuna = dr(4)

        Return municipio
        Finally
        conn.Close()
        End Try
    End Function


    'listarPorNome
    'retorna as representações


    Public Function LISTAR_POR_NOME(ByVal Designacao50 As String, Codigo_da_Provincia50 As String) As List(Of Bairro)
        Dim Sql As String
        Dim Condicao As String = ""
        If UCase(Codigo_da_Provincia50) <> "TODAS" Then Condicao = " and M.CodigoComuna = ?"

        Dim Campos As String = "M.CodigoBairro, M.CodigoComuna, M.Designacao, M.EhCapital, P.Designacao"
        ' When a comuna filter is present, its ? comes before the LIKE ?, which is why the comuna
        ' parameter is added first below.
        Sql = "SELECT " & Campos & " FROM Tb00Bairros as M, Tb00Comunas as P where M.CodigoComuna = P.CodigoComuna " & Condicao & " and M.Excluido = False and M.Designacao like ? ORDER BY M.Designacao"


        Sql = Sql


        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        If Condicao <> "" Then cmd.Parameters.AddWithValue("?", Codigo_da_Provincia50)
        ' Wrapping the text in % gives a contains match. For example, "Vila" becomes "%Vila%" and
        ' matches "Nova Vila". An empty Designacao50 becomes "%%" and matches every name.
        cmd.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim produtos As New List(Of Bairro)
        Dim seq As Integer
        seq = 0

        Dim municipio As Bairro
        Do While dr.Read()
            seq = seq + 1
            municipio = New Bairro(String_de_conexao_local80)
            municipio.NumeroOrdem = seq
            municipio.CodigoMunicipio = dr(0)
            municipio.CodigoComuna = dr(1)
            municipio.Designacao = dr(2)
            municipio.EhCapital = dr(3)
            municipio.NomeComuna = dr(4)
            produtos.Add(municipio)
        Loop
        conn.Close()
        Return produtos
    End Function


    '----------------------------------------------------------------------------------------

    'buscar codigo por designacao
    'retorna o valor de codigo do bairro procurado

    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(ByVal Designacao50 As String) As String
        Dim Sql As String
        ' This is an exact match that also includes rows flagged as Excluido. With duplicate names
        ' there is no ORDER BY, so the code returned is whichever row the provider yields first.
        Sql = "SELECT CodigoBairro FROM Tb00Bairros WHERE Designacao = ?"
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", Designacao50)
        Dim dr As OleDbDataReader
        Try
        dr = cmd.ExecuteReader()
        ' When no row matches, Read returns False and dr(0) throws; the Finally block still closes
        ' the connection.
        dr.Read()
        Dim CodigoMunicipio50 As String = dr(0)
        Return CodigoMunicipio50
        Finally
        conn.Close()
        End Try
    End Function


    'buscar designacao por codigo
    'retorna o valor da designacao do bairro

    Public Function BUSCAR_DESIGNACAO_POR_CODIGO(ByVal Codigo_Bairro50 As String) As String
        Dim Sql As String
        ' No Excluido filter is applied, so names of flagged rows can still be resolved from their
        ' codes.
        Sql = "SELECT Designacao FROM Tb00Bairros  WHERE CodigoBairro = ?"
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        cmd.CommandText = Sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", Codigo_Bairro50)
        Dim dr As OleDbDataReader
        Try
        dr = cmd.ExecuteReader()
        dr.Read()
        Dim Designacao50 As String = dr(0)
        Return Designacao50
        Finally
        conn.Close()
        End Try
    End Function


    'listar todos os codigos dos bairros
    'retorna uma lista de codigos
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        ' The WHERE and ORDER BY are the same as in LISTAR_TODOS_NOMES, so index i here matches
        ' index i there as long as no two names are equal.
        cmd.CommandText = "SELECT CodigoBairro FROM Tb00Bairros where Excluido = False ORDER BY Designacao"
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()

        Dim lista As New List(Of String)
        Do While dr.Read()
            ' GetString throws if the column holds DBNull.
            lista.Add(dr.GetString(0))
        Loop
        conn.Close()
        Return lista
    End Function


    'buscar designacao
    'preenche o combo box com a designacao dos bairros
    Public Sub BUSCAR_DESIGNACAO(ByVal comboDesignacao50 As ComboBox)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        ' The Boolean False is turned into the text "False" when concatenated, so the SQL reads
        ' Excluido = False.
        cmd.CommandText = "SELECT Designacao FROM Tb00Bairros WHERE Excluido = " & False & ""
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        ' The combo is cleared before it is filled, so calling this again replaces the items
        ' instead of adding duplicates. With no ORDER BY, the item order is whatever the provider
        ' returns.
        comboDesignacao50.Items.Clear()
        Do While dr.Read()
            comboDesignacao50.Items.Add(dr(0))
        Loop
        conn.Close()
    End Sub


    'listar todos os nomes dos bairros
    'retorna um conjuntos de nomes dos bairros para o combo box 
    Public Function LISTAR_TODOS_NOMES() As List(Of String)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        ' Sorted by name, so this list can be bound straight to a combo box in alphabetical order.
        cmd.CommandText = "SELECT Designacao FROM Tb00Bairros where Excluido = False ORDER BY Designacao"
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()

        Dim lista As New List(Of String)
        Do While dr.Read()
            lista.Add(dr.GetString(0))
        Loop
        conn.Close()
        Return lista
    End Function


    'listar todos os nomes dos bairros desta comuna
    'retorna um conjuntos de nomes dos bairros para o combo box 
    Public Function LISTAR_TODOS_NOMES_DESTA_PROVINCIA(ByVal IdProvincia50 As String) As List(Of String)
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        ' There is no "TODAS" handling here, unlike LISTAR_MUNICIPIOS_DESTA_PROVINCIA. Any value,
        ' "TODAS" included, is compared literally against CodigoComuna.
        cmd.CommandText = "SELECT Designacao FROM Tb00Bairros where CodigoComuna = ? and Excluido = False ORDER BY Designacao"
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", IdProvincia50)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()

        Dim lista As New List(Of String)
        Do While dr.Read()
            lista.Add(dr.GetString(0))
        Loop
        conn.Close()
        Return lista
    End Function

End Class
