' Reads and writes the Tb00Modulos table through OleDb. Every shared method opens its own
' connection from the string passed in, runs one statement and closes it, so callers keep no
' connection state. Deletion is soft: EXCLUIR sets Excluido, and the list methods return only rows
' where Excluido = False. LISTAR and LISTAR_POR_NOME first read matching codes and then call
' BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO for each code, so every listed row costs one extra
' connection and query. Values go in as positional ? parameters; nothing else is concatenated into
' the SQL except the computed Numeracao.
Imports System.Data.OleDb

Public Class ModulosDoSoftware
    ''' <summary>
    ''' BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO loads CodigoPais from column CodigoModulo and
    ''' CodigoISO from column Observacao; Designacao and Apelido take the columns of the same name.
    ''' </summary>
    Public Property CodigoPais As String
    Public Property Designacao As String
    Public Property CodigoISO As String
    Public Property Apelido As String

    ''' <summary>
    ''' The next Numeracao comes from Buscas.BUSCAR_NOVA_NUMERACAO before the connection opens, and
    ''' the new row starts with Excluido = False. The result is True whenever no exception occurs;
    ''' an error from the insert propagates after Finally has closed the connection.
    ''' </summary>
    Public Shared Function ADICIONAR1(ByVal String_de_Conexao50 As String, ByVal Codigo50 As String, ByVal Designacao50 As String, ByVal Observacao50 As String, ByVal Apelido50 As String) As Boolean

        Dim Str_SQL As String
        Dim Numeracao As Integer

        Numeracao = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00Modulos", "Numeracao")

        Dim Conexao_X As New OleDbConnection()
        Dim CommandX As New OleDbCommand()
        Dim Comando_SQL1, Comando_SQL As String
        Dim Leitor As OleDbDataReader

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()


        Comando_SQL1 = "Numeracao, CodigoModulo, Designacao, Observacao, Apelido, Excluido"

        ' The number is placed into the SQL as a literal, so with Numeracao = 7 the values become
        ' "7, ?, ?, ?, ?, False".
        Comando_SQL = "" & Numeracao & ", ?, ?, ?, ?, False"

        Str_SQL = "INSERT INTO Tb00Modulos (" & Comando_SQL1 & ") VALUES (" & Comando_SQL & ")"

        CommandX.CommandText = Str_SQL
        CommandX.CommandType = CommandType.Text
        CommandX.Connection = Conexao_X
        ' OleDb binds parameters by position, not by name, so these four Add calls must follow the
        ' order of the ? marks in the column list. A Nothing argument is stored as an empty
        ' string.
        CommandX.Parameters.AddWithValue("@CodigoModulo", If(Codigo50, ""))
        CommandX.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        CommandX.Parameters.AddWithValue("@Observacao", If(Observacao50, ""))
        CommandX.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        Try
            Leitor = CommandX.ExecuteReader
        Finally
            Conexao_X.Close()
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Changes Designacao, Observacao and Apelido of the row whose CodigoModulo equals
    ''' CodigoDireito50; Numeracao and Excluido are left as they are.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal String_de_Conexao50 As String, ByVal CodigoDireito50 As String, ByVal Designacao50 As String, ByVal Observavao50 As String, ByVal Apelido50 As String) As Boolean
        Dim Str_SQL As String

        Dim Conexao_X As New OleDbConnection()
        Dim CommandX As New OleDbCommand()

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()

        Str_SQL = "" & _
            "UPDATE Tb00Modulos SET " & _
            " Designacao = ?, " & _
            "Observacao = ?, " & _
            "Apelido = ? " & _
                "WHERE CodigoModulo = ?"

        CommandX.CommandText = Str_SQL
        CommandX.CommandType = CommandType.Text
        CommandX.Connection = Conexao_X
        CommandX.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        CommandX.Parameters.AddWithValue("@Observacao", If(Observavao50, ""))
        CommandX.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        ' The code is added last because its ? is the last one in the statement, inside the WHERE
        ' clause.
        CommandX.Parameters.AddWithValue("@CodigoModulo", If(CodigoDireito50, ""))

        Dim Leitor = CommandX.ExecuteReader
        ' The result is True only when exactly one row changed. For example, 0 rows (unknown code)
        ' gives False, and 2 rows sharing the code also gives False even though both were updated.
        Dim ResultadoAoSalvar As Integer = Leitor.RecordsAffected

        Conexao_X.Close()

        'Se não foi inderido nenhum registro então...
        If ResultadoAoSalvar <> 1 Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Marks the row with the given CodigoModulo as Excluido instead of removing it. The result is
    ''' True whether or not a row matched. The exact-match lookups below do not filter on Excluido,
    ''' so they still find rows marked this way.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String, ByVal CodigoProvincia50 As String) As Boolean
        Dim Str_SQL As String

        Dim Conexao_X As New OleDbConnection()
        Dim CommandX As New OleDbCommand()

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()
        Dim Condicao As String
        Condicao = " WHERE CodigoModulo = ?"

        Str_SQL = "UPDATE Tb00Modulos SET Excluido = True" & Condicao & ""

        CommandX.CommandText = Str_SQL
        CommandX.CommandType = CommandType.Text
        CommandX.Connection = Conexao_X
        CommandX.Parameters.AddWithValue("@CodigoModulo", If(CodigoProvincia50, ""))

        Dim Leitor = CommandX.ExecuteReader
        Dim ResultadoAoSalvar As Integer = Leitor.RecordsAffected

        Conexao_X.Close()

        'Se não foi inderido nenhum registro então...
        If ResultadoAoSalvar <> 1 Then
            Return True
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The list comes out in Designacao order because the code query is sorted and each code is
    ''' then expanded in turn. Only column 0 is used. Each expansion opens a second connection while
    ''' this reader is still open.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of ModulosDoSoftware)
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()
        Dim Coluna1, Str_SQL As String

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()
        Coluna1 = "CodigoModulo, Designacao, Observacao"
        Str_SQL = "SELECT " & Coluna1 & " FROM Tb00Modulos where Excluido = False ORDER BY Designacao"
        Str_SQL = Str_SQL
        Command_X.CommandText = Str_SQL
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X

        Dim Leitor As OleDbDataReader
        Leitor = Command_X.ExecuteReader

        Dim ListaResultado As New List(Of ModulosDoSoftware)



        Dim Contador As Integer = 0

        Do While Leitor.Read

            Dim _Sub As New ModulosDoSoftware()

            _Sub = Torvalor.UniversalForms.ModulosDoSoftware.BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, Leitor.Item(0))
            ListaResultado.Add(_Sub)
        Loop

        Conexao_X.Close()

        Return ListaResultado
    End Function

    ''' <summary>
    ''' Matches CodigoModulo exactly, with no Excluido filter. Read() is not checked, so if no row
    ''' matches, reading Item fails and the exception propagates once Finally has closed the
    ''' connection.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoDoreito50 As String) As ModulosDoSoftware
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()
        Dim Coluna As String
        Dim Str_SQL As String

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()
        Coluna = "CodigoModulo, Designacao, Observacao, Apelido"
        Str_SQL = "SELECT " & Coluna & " FROM Tb00Modulos WHERE CodigoModulo = ?"
        Str_SQL = Str_SQL
        Command_X.CommandText = Str_SQL
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X
        Command_X.Parameters.AddWithValue("@CodigoModulo", If(CodigoDoreito50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Command_X.ExecuteReader

        Try
            Leitor.Read()


            Dim objPais As New ModulosDoSoftware()

            ' Positions follow the SELECT list: 0 CodigoModulo, 1 Designacao, 2 Observacao, 3
            ' Apelido.
            objPais.CodigoPais = Leitor.Item(0)
            objPais.Designacao = Leitor.Item(1)
            objPais.CodigoISO = Leitor.Item(2)
            objPais.Apelido = Leitor.Item(3)

            Return objPais
        Finally
            Conexao_X.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns non-deleted modules whose Designacao contains the given text anywhere, with no
    ''' defined order.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As List(Of ModulosDoSoftware)
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()
        Dim Coluna As String
        Dim Str_SQL As String

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()

        Coluna = "CodigoModulo"

        Str_SQL = "SELECT " & Coluna & " FROM Tb00Modulos where Excluido = False and Designacao like ? "
        Str_SQL = Str_SQL

        Command_X.CommandText = Str_SQL
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X
        ' The text is wrapped in wildcards, so "abc" becomes "%abc%". Nothing or "" concatenates
        ' to "%%", which matches every non-deleted row with a non-null Designacao.
        Command_X.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")

        Dim Leitor As OleDbDataReader
        Leitor = Command_X.ExecuteReader

        Dim ListaResultado As New List(Of ModulosDoSoftware)

        Dim Contador As Integer = 0
        Do While Leitor.Read

            Dim _Sub As New ModulosDoSoftware()

            _Sub = Torvalor.UniversalForms.ModulosDoSoftware.BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, Leitor.Item(0))
            ListaResultado.Add(_Sub)
        Loop

        Conexao_X.Close()

        Return ListaResultado
    End Function

    ''' <summary>
    ''' Exact, case-as-stored match on Designacao, with no Excluido filter. With duplicate names,
    ''' the first row the reader returns wins; with no match, reading Item throws after the
    ''' connection is closed.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO1(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()
        Dim Str_SQL As String

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()

        Str_SQL = "SELECT CodigoModulo FROM Tb00Modulos WHERE Designacao = ?"

        Command_X.CommandText = Str_SQL
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X
        Command_X.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Command_X.ExecuteReader

        Try
            Leitor.Read()
            Dim ResultadoPesquisa As String = Leitor.Item(0)

            Return ResultadoPesquisa
        Finally
            Conexao_X.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reverse of BUSCAR_CODIGO_POR_DESIGNACAO1: finds the row by its exact CodigoModulo, including
    ''' rows marked Excluido, and fails the same way when nothing matches.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoDireito50 As String) As String
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()
        Dim Str_SQL As String

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()

        Str_SQL = "SELECT Designacao FROM Tb00Modulos WHERE CodigoModulo = ?"

        Command_X.CommandText = Str_SQL
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X
        Command_X.Parameters.AddWithValue("@CodigoModulo", If(CodigoDireito50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Command_X.ExecuteReader

        Try
            Leitor.Read()
            Dim ResultadoPesquisa As String = Leitor.Item(0)

            Return ResultadoPesquisa
        Finally
            Conexao_X.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the CodigoModulo of every non-deleted row, in no defined order. GetString requires
    ''' each value to be a non-null text value.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()
        Command_X.CommandText = "SELECT CodigoModulo FROM Tb00Modulos where Excluido = False"
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X

        Dim Leitor_X As OleDbDataReader
        Leitor_X = Command_X.ExecuteReader

        Dim ListaResultado As New List(Of String)
        Do While Leitor_X.Read
            ListaResultado.Add(Leitor_X.GetString(0))
        Loop

        Conexao_X.Close()

        Return ListaResultado
    End Function

    ''' <summary>
    ''' Replaces the combo's items with the Designacao of every non-deleted row; the combo is
    ''' cleared only after the query has run.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(ByVal String_de_Conexao50 As String, ByVal comboDesignacao50 As ComboBox)
        Dim Str_SQL As String
        Dim Conexao_X As New OleDbConnection()
        Dim CommandX As New OleDbCommand()

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()
        ' Concatenating the Boolean renders it as the text "False", so the SQL reads "WHERE
        ' Excluido = False", the same filter used by the other list methods.
        Str_SQL = "SELECT Designacao FROM Tb00Modulos WHERE Excluido = " & False & ""

        CommandX.CommandText = Str_SQL
        CommandX.CommandType = CommandType.Text
        CommandX.Connection = Conexao_X

        Dim Leitor As OleDbDataReader

        Leitor = CommandX.ExecuteReader

        comboDesignacao50.Items.Clear()

        Do While Leitor.Read

            comboDesignacao50.Items.Add(Leitor.Item(0))

        Loop

        Conexao_X.Close()
    End Sub

    ''' <summary>
    ''' Returns the same names that LISTAR_NO_COMBO_BOX puts into a combo, but as a list of strings,
    ''' unordered. GetString fails on a null Designacao.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(ByVal String_de_Conexao50 As String) As List(Of String)
        Dim Conexao_X As New OleDbConnection()
        Dim Command_X As New OleDbCommand()

        Conexao_X.ConnectionString = String_de_Conexao50
        Conexao_X.Open()
        Command_X.CommandText = "SELECT Designacao FROM Tb00Modulos where Excluido = False"
        Command_X.CommandType = CommandType.Text
        Command_X.Connection = Conexao_X

        Dim Leitor_X As OleDbDataReader
        Leitor_X = Command_X.ExecuteReader

        Dim ListaResultado As New List(Of String)

        Do While Leitor_X.Read
            ListaResultado.Add(Leitor_X.GetString(0))
        Loop

        Conexao_X.Close()

        Return ListaResultado
    End Function
End Class
