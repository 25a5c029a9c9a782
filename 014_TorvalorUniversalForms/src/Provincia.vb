' Reads and writes province rows in Tb00Provincias through OleDb. Each method opens its own
' connection from the string given to the constructor and closes it once the result has been read.
' Removal is a soft delete that sets Excluido: the list and name queries skip flagged rows, but
' the lookups by code or designation do not. The methods that return Provincia objects first
' select only CodigoProvincia in the wanted order, then rebuild each item through
' BUSCAR_UMA_PROVINCIA, so every listed item costs one more query on its own connection. All SQL
' uses positional ? placeholders, so the AddWithValue calls must follow the order of the
' placeholders in the text.
Imports System.Data.OleDb
Public Class Provincia


    ''' <summary>
    ''' Set to 1 on every object built by BUSCAR_UMA_PROVINCIA, including those in the lists.
    ''' </summary>
    Public Property NumeroOrdem As Integer
    Public Property Designacao As String
    Public Property CodigoProvincia As String
    ''' <summary>
    ''' Holds the EhCapital column as read. EhCapitalPT holds the text that
    ''' Converter.BOLEANO_para_PORTUGUES makes from it.
    ''' </summary>
    Public Property EhCapitalEN As Boolean
    Public Property CodigoPais As String
    Public Property NomePais As String
    ''' <summary>
    ''' BUSCAR_UMA_PROVINCIA fills this with the same value as CodigoPais.
    ''' </summary>
    Public Property CodigoIsoDoPais As String
    Public Property EhCapitalPT As String

    ''' <summary>
    ''' Kept for every query in the class and handed to each Provincia object the class creates.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Inserts a new row that is not flagged as excluded and returns its CodigoProvincia. Numeracao
    ''' comes from Buscas.BUSCAR_NOVA_NUMERACAO over Tb00Provincias.Numeracao. The code is that
    ''' number passed through Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO
    ''' with length 2. CodigoISO50 is stored in the CodigoPais column.
    ''' </summary>
    Public Function ADICIONAR(Designacao50 As String, CodigoISO50 As String, EhCapital50 As Boolean) As String
        Dim StCon As String

        Dim NovoNumero As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "Tb00Provincias", "Numeracao")
        Dim Novo_codigo As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovoNumero, 2)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim campos As String = "Numeracao, CodigoProvincia, Designacao, Excluido, EhCapital, CodigoPais"
        ' The number, the code and the boolean are written into the SQL text itself. Only the
        ' designation and the country code are placeholders, in that order. For example, with
        ' NovoNumero 7, code C and EhCapital50 True, the text reads 7, 'C', ?, False, True,?.
        Dim valor As String = "" _
                             & NovoNumero & ", '" _
                              & Novo_codigo & "', ?, False, " _
                             & EhCapital50 & ",?"
        StCon = "INSERT INTO Tb00Provincias (" _
                      & campos & ") VALUES (" _
                      & valor & ")"
        comando.CommandText = StCon
        ' The first parameter fills Designacao and the second fills CodigoPais. A Nothing argument
        ' is stored as an empty string.
        comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        comando.Parameters.AddWithValue("?", If(CodigoISO50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        maquinaDeConexao.Close()
        Return Novo_codigo
    End Function
    ''' <summary>
    ''' Rewrites the designation, country and capital flag of the row with the given code, without
    ''' touching Excluido. It returns True only when exactly one row changed. An unknown code (0
    ''' rows) or a duplicated code (2 or more rows) gives False, although in the second case the
    ''' rows are still updated.
    ''' </summary>
    Public Function ACTUALIZA(CodigoProvincia50 As String, _
                               Designacao50 As String, _
                               CodigoISO50 As String, _
                               EhCapital50 As Boolean _
                        ) As Boolean
        Dim StCon As String

        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        StCon = "UPDATE Tb00Provincias SET " _
        & " Designacao = ?," _
        & " CodigoPais = ?," _
        & " EhCapital = " & EhCapital50 _
        & " WHERE CodigoProvincia = ?"
        comando.CommandText = StCon
        ' The order here must match the three ? in StCon: Designacao, then CodigoPais, then the
        ' WHERE code. Swapping two calls would write a value into the wrong column.
        comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        comando.Parameters.AddWithValue("?", If(CodigoISO50, ""))
        comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        ' RecordsAffected is taken from the reader before the connection is closed.
        Dim NumeroDelinhasAfectadas = LeitorDaBaseDeDados.RecordsAffected
        maquinaDeConexao.Close()

        If NumeroDelinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes by setting Excluido, so the row stays and the lookups by code still find it. It
    ''' returns True when exactly one row matched. Calling it again on a row that is already flagged
    ''' matches that row again and also returns True.
    ''' </summary>
    Public Function EXCLUIR(CodigoProvincia50 As String) As Boolean


        Dim StCon As String
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim criterio As String = " WHERE CodigoProvincia = ?"
        StCon = "UPDATE Tb00Provincias " _
                & "SET Excluido = True" _
                & criterio _
                & ""

        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim NumeroDeLinhasAfectadas = LeitorDaBaseDeDados.RecordsAffected
        maquinaDeConexao.Close()

        If NumeroDeLinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds one Provincia from its code. The argument is matched against P.CodigoProvincia. The
    ''' join with Tb00Paises on CodigoPais means a province whose country has no row there returns
    ''' no row. Excluded provinces are still returned.
    ''' </summary>
    Public Function BUSCAR_UMA_PROVINCIA(CodigoMunicipio50 As String) As Provincia
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim campos As String = "P.CodigoProvincia, P.Designacao, P.EhCapital, P.CodigoPais"
        Dim criterio As String = " WHERE P.CodigoPais = M.CodigoPais AND P.CodigoProvincia = ?"
        Dim StCon As String = "SELECT " _
                              & campos _
                              & " FROM Tb00Provincias as P, Tb00Paises as M" _
                              & criterio _
                              & ""
        StCon = StCon
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(CodigoMunicipio50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        Try
            LeitorDaBaseDeDados = comando.ExecuteReader
            ' The result of Read is not checked. If no row came back, Item(0) raises an exception,
            ' and the Finally still closes the connection.
            LeitorDaBaseDeDados.Read()
            Dim Obj As New Provincia(String_de_conexao_local80)
            Obj.NumeroOrdem = 1
            Obj.CodigoProvincia = LeitorDaBaseDeDados.Item(0)
            Obj.Designacao = LeitorDaBaseDeDados.Item(1)
            Obj.EhCapitalEN = LeitorDaBaseDeDados.Item(2)
            Obj.CodigoPais = LeitorDaBaseDeDados.Item(3)

            ' NomePais comes from Pais.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO, called with CodigoPais
            ' on the same connection string.
            Obj.CodigoIsoDoPais = Obj.CodigoPais
            ' The boolean goes through CStr, so the converter receives "True" or "False".
            Obj.EhCapitalPT = Converter.BOLEANO_para_PORTUGUES(CStr(Obj.EhCapitalEN))
            Obj.NomePais = Pais.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_conexao_local80, Obj.CodigoPais)

            Return Obj
        Finally
            maquinaDeConexao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the non-excluded provinces of one country, ordered by Designacao, each rebuilt in
    ''' full through BUSCAR_UMA_PROVINCIA.
    ''' </summary>
    Public Function LISTAR_PROVINCIAS_DESTE_PAIS(CodigoPais50 As String) As List(Of Provincia)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim campos As String = "CodigoProvincia"
        Dim criterio As String = " where Excluido = False AND CodigoPais = ? ORDER BY Designacao"
        If UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "VAZIO" Then
            criterio = " where Excluido = False ORDER BY Designacao"
        Else
            comando.Parameters.AddWithValue("?", If(CodigoPais50, ""))
        End If
        Dim StCon As String = "SELECT " _
                              & campos _
                              & " FROM Tb00Provincias" _
                              & criterio _
                              & ""
        StCon = StCon
        comando.CommandText = StCon
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of Provincia)
        Dim Contador As Integer = 0
        ' The outer reader stays open while each BUSCAR_UMA_PROVINCIA call opens a second
        ' connection. Items are appended in read order, so the Designacao order is kept. If any
        ' province's country is missing from Tb00Paises, that call raises and the whole list
        ' fails.
        Do While LeitorDaBaseDeDados.Read()
            Contador += 1

            Dim Obj As New Provincia(String_de_conexao_local80)
            Obj.CodigoProvincia = LeitorDaBaseDeDados.Item(0)


            Obj = BUSCAR_UMA_PROVINCIA(Obj.CodigoProvincia)
            Lista.Add(Obj)
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function


    ''' <summary>
    ''' Same shape as LISTAR_PROVINCIAS_DESTE_PAIS, with an extra substring filter on Designacao.
    ''' </summary>
    Public Function LISTAR_POR_NOME(Designacao50 As String, CodigoPais50 As String) As List(Of Provincia)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim campos As String = "CodigoProvincia"
        ' Added first because its ? comes before the country ? in criterio. The text is wrapped in
        ' %, so "ang" becomes "%ang%" and matches anywhere in the name. A Nothing argument gives
        ' "%%", which matches every designation.
        comando.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        Dim criterio As String = " where Excluido = False and designacao like ? AND CodigoPais = ?"
        If UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "TODOS" Or UCase(CodigoPais50) = "VAZIO" Then
            criterio = " where Excluido = False and designacao like ?"
        Else
            comando.Parameters.AddWithValue("?", If(CodigoPais50, ""))
        End If
        Dim StCon As String = "SELECT " _
                              & campos _
                              & " FROM Tb00Provincias" _
                              & criterio _
                              & " ORDER BY Designacao"
        StCon = StCon
        comando.CommandText = StCon
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of Provincia)
        Dim Contador As Integer = 0
        Do While LeitorDaBaseDeDados.Read()
            Contador += 1
            Dim Obj As New Provincia(String_de_conexao_local80)
            Obj.CodigoProvincia = LeitorDaBaseDeDados.Item(0)
            Obj = BUSCAR_UMA_PROVINCIA(Obj.CodigoProvincia)
            Lista.Add(Obj)
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Exact match on Designacao, including excluded rows. There is no ORDER BY, so if several rows
    ''' share the name, the one returned is whichever is read first. With no match, Item(0) raises
    ''' and the Finally closes the connection.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(Designacao50 As String) As String
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim StCon As String = "SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao = ?"
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        Try
            LeitorDaBaseDeDados = comando.ExecuteReader
            LeitorDaBaseDeDados.Read()
            Return LeitorDaBaseDeDados.Item(0)
        Finally
            maquinaDeConexao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the Designacao of the given code, excluded rows included. The local named Codigo
    ''' holds that designation. A matching row must exist, or Item(0) raises.
    ''' </summary>
    Public Function BUSCAR_DESIGNACAO_POR_CODIGO(Codigo_Provincia50 As String) As String
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim StCon As String = "SELECT Designacao FROM Tb00Provincias WHERE CodigoProvincia = ?"
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(Codigo_Provincia50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        LeitorDaBaseDeDados.Read()
        Dim Codigo As String = LeitorDaBaseDeDados.Item(0)
        maquinaDeConexao.Close()
        Return Codigo
    End Function

    ''' <summary>
    ''' Counts the non-excluded capitals whose code differs from the argument, across the whole
    ''' table and not per country. The comparison is returned through the String return type as
    ''' "True" or "False". For example, if one other row is a capital, the count is 1 and the result
    ''' is "True".
    ''' </summary>
    Public Function JA_EXISTE_UMA_PROVINCIA_CAPITAL_ALEM_DESTA(CodigoProvincia50 As String) As String
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim criterio As String = " WHERE EhCapital = True and CodigoProvincia <> ? and Excluido = False"
        Dim StCon As String = "SELECT COUNT(CodigoProvincia) FROM Tb00Provincias" _
                              & criterio _
                              & ""
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDb.OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        LeitorDaBaseDeDados.Read()
        ' COUNT always yields exactly one row, so Read needs no check here.
        Dim Numero_de_registos As Integer = LeitorDaBaseDeDados.Item(0)
        maquinaDeConexao.Close()
        Return Numero_de_registos > 0
    End Function
    ''' <summary>
    ''' Counts municipalities in Tb00Municipios that point at the code, with no Excluido condition.
    ''' The result is 0 when there are none.
    ''' </summary>
    Public Function QUANTOS_MUNICIPIOS_TEM_ESTA_PROVINCIA(IdProvincia50 As String) As Integer
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim criterio As String = " WHERE CodigoProvincia = ?"
        Dim StCon As String = "SELECT COUNT(CodigoMunicipio) FROM Tb00Municipios" _
                              & criterio _
                              & ""
        comando.CommandText = StCon
        comando.Parameters.AddWithValue("?", If(IdProvincia50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDb.OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        LeitorDaBaseDeDados.Read()
        Dim Numero_de_registos As Integer = LeitorDaBaseDeDados.Item(0)
        maquinaDeConexao.Close()
        Return Numero_de_registos
    End Function
    ''' <summary>
    ''' Returns the codes of non-excluded provinces ordered by their designation. GetString requires
    ''' a non-null text value in each row.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        comando.CommandText = "SELECT CodigoProvincia FROM Tb00Provincias where Excluido = False ORDER BY Designacao"
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of String)
        Do While LeitorDaBaseDeDados.Read()
            Lista.Add(LeitorDaBaseDeDados.GetString(0))
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Clears the combo first, so repeated calls replace its items rather than adding to them. The
    ''' False literal is concatenated into the text as False.
    ''' </summary>
    Public Sub LISTAR_NO_COMBO_BOX(comboDesignacao50 As ComboBox)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim StCon As String = "SELECT Designacao FROM Tb00Provincias WHERE Excluido = " & False & " ORDER BY Designacao"
        comando.CommandText = StCon
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        comboDesignacao50.Items.Clear()
        Do While LeitorDaBaseDeDados.Read()
            comboDesignacao50.Items.Add(LeitorDaBaseDeDados.Item(0))
        Loop
        maquinaDeConexao.Close()
    End Sub
    ''' <summary>
    ''' Returns the designations of non-excluded provinces in alphabetical order of the column.
    ''' GetString requires non-null values.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES() As List(Of String)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        comando.CommandText = "SELECT Designacao FROM Tb00Provincias where Excluido = False ORDER BY Designacao"
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of String)
        Do While LeitorDaBaseDeDados.Read()
            Lista.Add(LeitorDaBaseDeDados.GetString(0))
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' The argument is matched against CodigoPais, not against a province code.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES_DE_PROVINCIAS_DESTE_PAIS_POR_CODIGO_PAIS(CodigoProvincia50 As String) As List(Of String)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        Dim criterio As String = " where CodigoPais = ? AND Excluido = False"
        comando.CommandText = "SELECT Designacao FROM Tb00Provincias" & criterio & " ORDER BY Designacao"
        comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of String)
        Do While LeitorDaBaseDeDados.Read()
            Lista.Add(LeitorDaBaseDeDados.GetString(0))
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function


    Public Function LISTAR_TODOS_NOMES_DE_PROVINCIAS_DESTE_PAIS_POR_NOME_PAIS(NomePais50 As String) As List(Of String)
        Dim maquinaDeConexao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        maquinaDeConexao.ConnectionString = String_de_conexao_local80
        maquinaDeConexao.Open()
        ' The subquery turns a country name from Tb00Paises into its CodigoPais. An unknown name
        ' gives NULL, which matches no row, so the list comes back empty.
        Dim criterio As String = " where CodigoPais = (SELECT CodigoPais FROM Tb00Paises WHERE Designacao = ?) AND Excluido = False"
        comando.CommandText = "SELECT Designacao FROM Tb00Provincias" & criterio & " ORDER BY Designacao"
        comando.Parameters.AddWithValue("?", If(NomePais50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = maquinaDeConexao
        Dim LeitorDaBaseDeDados As OleDbDataReader
        LeitorDaBaseDeDados = comando.ExecuteReader
        Dim Lista As New List(Of String)
        Do While LeitorDaBaseDeDados.Read()
            Lista.Add(LeitorDaBaseDeDados.GetString(0))
        Loop
        maquinaDeConexao.Close()
        Return Lista
    End Function
End Class
