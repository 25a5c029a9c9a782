' Moves named configuration variables between a local staging table, VariaveisADD, reached through
' Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL, and six typed configuration tables on a connection
' string the caller passes in. Rows are read from the typed tables into UpDateVariaveis objects
' tagged with their source table, staged or cleared in VariaveisADD, and read back by Numeracao.
' Inserts and existence checks on typed tables first check the table name against the fixed table
' list, because that name is concatenated into the SQL. Two lookup functions turn table names into
' display labels and small numbers into table names.
Imports System.Data.OleDb
Imports System.Globalization
''' <summary>
''' Each property holds one column of a VariaveisADD row: NomeGrupo maps to Grupo, DescricaoGrupo to
''' DescricaoDoGrupo and NomeTabela to Tabela.
''' </summary>
Public Class UpDateVariaveis
    Public Property Numeracao As Integer
    Public Property Nome As String
    Public Property Valor As String
    Public Property NomeGrupo As String
    Public Property Observacao As String
    Public Property DescricaoGrupo As String
    Public Property NomeTabela As String

    ''' <summary>
    ''' OleDb placeholders are positional, so the seven AddWithValue calls must stay in the same
    ''' order as STNomeDasCOlunas. Nothing strings are stored as "". The function returns True once
    ''' the command has run; any failure throws instead of returning False.
    ''' </summary>
    Public Shared Function ADICIONAR10000(Tebela50 As String, Numeracao50 As Integer, Grupo50 As String, Nome50 As String, Valor50 As String, Observacao50 As String, DescricaoGrupo50 As String) As Boolean
        Dim StSQLFuncinario10000 As String
        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor10000 As OleDbDataReader

        ConexaoLocal10000.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL 'CONEXAO LOCAL OLEDB
        ConexaoLocal10000.Open()

        Dim STNomeDasCOlunas As String = "Numeracao, Grupo, Nome, Valor, Observacao, DescricaoDoGrupo, Tabela"
        Dim T1 As String = "?, ?,"
        Dim T2 As String = "?, ?, ?,"
        Dim T3 As String = "?, ?"
        ' T4 concatenates to "?, ?,?, ?, ?,?, ?", which is seven placeholders, one for each of the
        ' seven listed columns.
        Dim T4 = T1 & T2 & T3

        StSQLFuncinario10000 = "INSERT INTO VariaveisADD (" & STNomeDasCOlunas & ") VALUES (" & T4 & ")"

        Comando10000.CommandText = StSQLFuncinario10000
        Comando10000.CommandType = CommandType.Text
        Comando10000.Connection = ConexaoLocal10000
        Comando10000.Parameters.AddWithValue("?", Numeracao50)
        Comando10000.Parameters.AddWithValue("?", If(Grupo50, ""))
        Comando10000.Parameters.AddWithValue("?", If(Nome50, ""))
        Comando10000.Parameters.AddWithValue("?", If(Valor50, ""))
        Comando10000.Parameters.AddWithValue("?", If(Observacao50, ""))
        Comando10000.Parameters.AddWithValue("?", If(DescricaoGrupo50, ""))
        Comando10000.Parameters.AddWithValue("?", If(Tebela50, ""))

        ' ExecuteReader runs the INSERT; the returned reader is never read.
        leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''

        ConexaoLocal10000.Close()
        Return True
    End Function
    ''' <summary>
    ''' Empties VariaveisADD completely, with no condition, and returns True once the DELETE has
    ''' run.
    ''' </summary>
    Public Shared Function ZERRAR_TABELA_DE_VAIRIAVEIS_LOCAIS() As Boolean
        Dim StSQLFuncinario10000 As String
        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor10000 As OleDbDataReader

        ConexaoLocal10000.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL 'CONEXAO LOCAL OLEDB
        ConexaoLocal10000.Open()

        StSQLFuncinario10000 = "DELETE FROM VariaveisADD"
        StSQLFuncinario10000 = StSQLFuncinario10000

        Comando10000.CommandText = StSQLFuncinario10000
        Comando10000.CommandType = CommandType.Text
        Comando10000.Connection = ConexaoLocal10000

        leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''

        ConexaoLocal10000.Close()

        Return True

    End Function
    Public Shared Function BUSCAR_REGISTO_POR_NUMERACAO(nUMERACAO50 As Integer) As UpDateVariaveis
        Dim LocVariavel As UpDateVariaveis

        Dim StSQLFuncinario10000 As String
        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor10000 As OleDbDataReader

        ConexaoLocal10000.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL 'CONEXAO LOCAL OLEDB
        ConexaoLocal10000.Open()

        Dim STNomeDasCOlunas As String = "Numeracao, Grupo, Nome, Valor, Observacao, DescricaoDoGrupo, Tabela"
        ' The Integer parameter is concatenated directly, so only digits and an optional sign can
        ' reach the SQL.
        Dim STCondicao As String = " WHERE Numeracao = " & nUMERACAO50 & ""

        StSQLFuncinario10000 = " SELECT " & STNomeDasCOlunas & " FROM VariaveisADD" & STCondicao & ""
        StSQLFuncinario10000 = StSQLFuncinario10000

        Comando10000.CommandText = StSQLFuncinario10000
        Comando10000.CommandType = CommandType.Text
        Comando10000.Connection = ConexaoLocal10000

        leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''

        ' Only the first matching row is used. The row must exist and its seven columns must be
        ' non-null, because Item is assigned to Integer and String properties through implicit
        ' conversion.
        leitor10000.Read()
        LocVariavel = New UpDateVariaveis

        LocVariavel.Numeracao = leitor10000.Item(0)
        LocVariavel.NomeGrupo = leitor10000.Item(1)
        LocVariavel.Nome = leitor10000.Item(2)
        LocVariavel.Valor = leitor10000.Item(3)
        LocVariavel.Observacao = leitor10000.Item(4)
        LocVariavel.DescricaoGrupo = leitor10000.Item(5)
        LocVariavel.NomeTabela = leitor10000.Item(6)

        ConexaoLocal10000.Close()
        Return LocVariavel
    End Function
    ''' <summary>
    ''' Collects every Numeracao in VariaveisADD in the order the provider returns them, since there
    ''' is no ORDER BY; an empty table gives an empty list.
    ''' </summary>
    Public Shared Function LISTAR_TODAS_NUMERACOES() As List(Of Integer)

        Dim StSQLFuncinario10000 As String
        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor10000 As OleDbDataReader

        ConexaoLocal10000.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL 'CONEXAO LOCAL OLEDB
        ConexaoLocal10000.Open()


        StSQLFuncinario10000 = " SELECT Numeracao FROM VariaveisADD"
        StSQLFuncinario10000 = StSQLFuncinario10000

        Comando10000.CommandText = StSQLFuncinario10000
        Comando10000.CommandType = CommandType.Text
        Comando10000.Connection = ConexaoLocal10000

        leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''


        Dim nUMERAO As Integer

        Dim ListaNumercoes As New List(Of Integer)
        While leitor10000.Read()
            nUMERAO = leitor10000.Item(0)
            ListaNumercoes.Add(nUMERAO)
        End While
        ConexaoLocal10000.Close()
        Return ListaNumercoes
    End Function
    Public Shared Function CORRIGIR_ERRO_DE_TERRITORIO_DO_CLIENTE(StringRemota50 As String) As Integer
        '-----------------------------------------------------------------------------------------------------------
    End Function
    ''' <summary>
    ''' These six names are the whitelist used by VALIDAR_NOME_DA_TABELA and also set the order in
    ''' which LISTAR_VARIAVEIS reads the tables.
    ''' </summary>
    Public Shared Function LISTA_DE_TABELAS() As List(Of String)
        Dim Tab1, Tab2, Tab3, Tab4, Tab5, Tab6 As String

        Tab1 = "tbConfVariveisInteiras"
        Tab2 = "tb00PreferenciasGerais"
        Tab3 = "tbConfVariaveisstring"
        Tab4 = "tbConfVariaveisStringRich"
        Tab5 = "tbConfVariveisDatas"
        Tab6 = "tbConfVariveisBoleanas"

        Dim lista As New List(Of String)
        lista.Add(Tab1)
        lista.Add(Tab2)
        lista.Add(Tab3)
        lista.Add(Tab4)
        lista.Add(Tab5)
        lista.Add(Tab6)

        Return lista
    End Function
    ''' <summary>
    ''' Opens a fresh connection for each table and reads every Nome/Valor pair, filling the fields
    ''' those tables lack with "---". Example: 3 rows in tbConfVariveisInteiras and 2 in
    ''' tb00PreferenciasGerais give 5 entries, with the first three tagged tbConfVariveisInteiras.
    ''' </summary>
    Public Shared Function LISTAR_VARIAVEIS(StConecaoLocalDaRAIZ50 As String) As List(Of UpDateVariaveis)
        '-----------------------------------------------------------------------------------------------------------
        Dim LocVariavel As UpDateVariaveis
        Dim ListaVariaveis As New List(Of UpDateVariaveis)
        Dim i As Integer = 0
        '******************************************************
        Dim ListaTabelas As New List(Of String)
        ListaTabelas = LISTA_DE_TABELAS()
        '------------------------------
        For Each Tabela10000 As String In ListaTabelas
            Dim StSQLFuncinario10000 As String
            Dim ConexaoLocal10000 As New OleDbConnection
            Dim Comando10000 As New OleDbCommand
            Dim leitor10000 As OleDbDataReader

            '------------------------------------------

            ConexaoLocal10000.ConnectionString = StConecaoLocalDaRAIZ50
            ConexaoLocal10000.Open()

            Dim STNomeDasCOlunas As String = "Nome, Valor"
            Dim STCondicao As String = ""

            ' The table name comes only from LISTA_DE_TABELAS, and STCondicao is empty, so every
            ' row is selected.
            StSQLFuncinario10000 = " SELECT " & STNomeDasCOlunas & " FROM " & Tabela10000 & "" & STCondicao & ""
            StSQLFuncinario10000 = StSQLFuncinario10000

            Comando10000.CommandText = StSQLFuncinario10000
            Comando10000.CommandType = CommandType.Text
            Comando10000.Connection = ConexaoLocal10000

            leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''

            '-----------------------------------------------------------------------------------------------
            While leitor10000.Read()
                i = i + 1
                LocVariavel = New UpDateVariaveis
                LocVariavel.NomeGrupo = "---"
                LocVariavel.Nome = leitor10000.Item(0)        ' 0
                ' Valor is a String property, so values from the numeric, date and boolean tables
                ' are converted to their string form on assignment.
                LocVariavel.Valor = leitor10000.Item(1)       ' 1
                LocVariavel.NomeTabela = Tabela10000
                LocVariavel.Observacao = "---"
                LocVariavel.DescricaoGrupo = "---"
                ListaVariaveis.Add(LocVariavel)
            End While
            ConexaoLocal10000.Close()
        Next


        Return ListaVariaveis

    End Function
    ''' <summary>
    ''' Table names cannot be OleDb parameters, so the name is validated before it is concatenated
    ''' into the SQL, while the variable name travels as a parameter. COUNT always yields one row,
    ''' so Read is safe, and any count above 0 means the variable exists.
    ''' </summary>
    Public Shared Function ESTA_VARIAVEL_EXISTE(StConecaoREMOTA50 As String, Tebela50 As String, NomeVariavel50 As String) As Boolean

        Dim StSQLFuncinario10000 As String
        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor10000 As OleDbDataReader

        '------------------------------------------

        VALIDAR_NOME_DA_TABELA(Tebela50)

        ConexaoLocal10000.ConnectionString = StConecaoREMOTA50
        ConexaoLocal10000.Open()

        Dim STNomeColuna As String = " WHERE Nome = ?"

        StSQLFuncinario10000 = " SELECT COUNT(Nome) FROM " & Tebela50 & "" & STNomeColuna & ""
        StSQLFuncinario10000 = StSQLFuncinario10000

        Comando10000.CommandText = StSQLFuncinario10000
        Comando10000.CommandType = CommandType.Text
        Comando10000.Connection = ConexaoLocal10000
        Comando10000.Parameters.AddWithValue("?", If(NomeVariavel50, ""))

        leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''


        '---------------------------------------------------------------------------------------------
        leitor10000.Read()

        Dim NumRegistos10000 As Integer = leitor10000.Item(0)
        ConexaoLocal10000.Close()


        Return (NumRegistos10000 > 0)


    End Function
    ''' <summary>
    ''' Inserts one Nome/Valor pair into a validated table. For the integer and boolean tables, the
    ''' value is converted by VALOR_TIPADO first; for the other tables it is stored as the given
    ''' text. The parameters are added before CommandText is set, which works because OleDb binds
    ''' them only by position.
    ''' </summary>
    Public Shared Function ADICIONAR1(StCon50 As String, Tebela50 As String, Nome50 As String, Valor50 As String) As Boolean
        Dim StSQLFuncinario10000 As String
        Dim ConexaoLocal10000 As New OleDbConnection
        Dim Comando10000 As New OleDbCommand
        Dim leitor10000 As OleDbDataReader

        VALIDAR_NOME_DA_TABELA(Tebela50)

        ConexaoLocal10000.ConnectionString = StCon50
        ConexaoLocal10000.Open()

        Dim STNomeDasCOlunas As String = "Nome, Valor"
        Dim T2 As String
        ' Both branches use the same placeholders; they differ only in the type of the value
        ' parameter.
        If Tebela50 = "tbConfVariveisInteiras" Or Tebela50 = "tbConfVariveisBoleanas" Then
            T2 = "?, ?"
            Comando10000.Parameters.AddWithValue("?", If(Nome50, ""))
            Comando10000.Parameters.AddWithValue("?", VALOR_TIPADO(Tebela50, Valor50))
        Else
            T2 = "?, ?"
            Comando10000.Parameters.AddWithValue("?", If(Nome50, ""))
            Comando10000.Parameters.AddWithValue("?", If(Valor50, ""))
        End If

        StSQLFuncinario10000 = "INSERT INTO " & Tebela50 & " (" & STNomeDasCOlunas & ") VALUES (" & T2 & ")"

        Comando10000.CommandText = StSQLFuncinario10000
        Comando10000.CommandType = CommandType.Text
        Comando10000.Connection = ConexaoLocal10000

        leitor10000 = Comando10000.ExecuteReader  ''''''''''''' AQUI '''''''''

        ConexaoLocal10000.Close()
        Return True
    End Function
    Private Shared Sub VALIDAR_NOME_DA_TABELA(Tebela50 As String)
        If Not LISTA_DE_TABELAS().Contains(Tebela50) Then
            Throw New ArgumentException("Tabela inexistente: " & Tebela50)
        End If
    End Sub
    ''' <summary>
    ''' Converts trimmed text for the two typed tables. For booleans, "true"/"False" parse directly;
    ''' otherwise the text is read as a number, and anything non-zero is True, so "0" gives False
    ''' and "2" gives True. Any other table is treated as integer: "42" gives 42, while "4.2", "" or
    ''' "abc" throw FormatException, and out-of-range values throw OverflowException.
    ''' </summary>
    Private Shared Function VALOR_TIPADO(Tebela50 As String, Valor50 As String) As Object
        Dim texto As String = If(Valor50, "").Trim()
        If Tebela50 = "tbConfVariveisBoleanas" Then
            Dim logico As Boolean
            If Boolean.TryParse(texto, logico) Then Return logico
            Return Convert.ToDouble(texto, CultureInfo.InvariantCulture) <> 0
        End If
        Return Convert.ToInt32(texto, CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Maps an internal table name to its display label. An unknown name shows a message box and
    ''' returns "VAZIO" rather than throwing.
    ''' </summary>
    Public Shared Function DEFINIR_O_NOME_EXTERNO_DA_TABELA(NomeInterno5050 As String) As String
        Dim nomeEXterno As String = ""
        If NomeInterno5050 = "tbConfVariaveisstring" Then
            nomeEXterno = "TEXTO CURTO"
        ElseIf NomeInterno5050 = "tbConfVariaveisStringRich" Then
            nomeEXterno = "TEXTO LONGO"
        ElseIf NomeInterno5050 = "tbConfVariveisInteiras" Then
            nomeEXterno = "INTEIRO"
        ElseIf NomeInterno5050 = "tb00PreferenciasGerais" Then
            nomeEXterno = "DOUBLE"
        ElseIf NomeInterno5050 = "tbConfVariveisBoleanas" Then
            nomeEXterno = "LÓGICO"
        ElseIf NomeInterno5050 = "tbConfVariveisDatas" Then
            nomeEXterno = "DATA"
        Else
            nomeEXterno = "VAZIO"
            MessageBox.Show("Informou nome de uma tabela inexistente!")
        End If

        Return nomeEXterno
    End Function
    ''' <summary>
    ''' Numbers 1–6 follow a different order from LISTA_DE_TABELAS: for example, 3 gives
    ''' tbConfVariveisInteiras, which is first in that list, and 5 gives the boolean table. Any
    ''' other number shows a message box and returns "VAZIO".
    ''' </summary>
    Public Shared Function CONVERTER_NUMERO_EMNOME_DA_TABELA1(NomeInterno50 As Integer) As String
        Dim nomeEXterno As String = ""
        If NomeInterno50 = 1 Then
            nomeEXterno = "tbConfVariaveisstring"
        ElseIf NomeInterno50 = 2 Then
            nomeEXterno = "tbConfVariaveisStringRich"
        ElseIf NomeInterno50 = 3 Then
            nomeEXterno = "tbConfVariveisInteiras"
        ElseIf NomeInterno50 = 4 Then
            nomeEXterno = "tb00PreferenciasGerais"
        ElseIf NomeInterno50 = 5 Then
            nomeEXterno = "tbConfVariveisBoleanas"
        ElseIf NomeInterno50 = 6 Then
            nomeEXterno = "tbConfVariveisDatas"
        Else
            nomeEXterno = "VAZIO"
            MessageBox.Show("Informou nome de uma tabela inexistente!")
        End If

        Return nomeEXterno
    End Function
End Class
