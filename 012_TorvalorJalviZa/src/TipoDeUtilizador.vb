''' <summary>
''' Manages the Tb00TiposDeUtilizadores table of user types through shared OleDb methods, each
''' opening and closing its own connection from the string passed in. Objects carry only the type
''' code and its Designacao, loaded by BUSCAR_UMA_CATEGORIA_POR_CODIGO; LISTAR and LISTAR_POR_NOME
''' read codes and call it once per row. ADICIONAR builds the type code from a new Numeracao and
''' returns it, while EXCLUIR physically deletes the row. The counting methods let a caller check
''' for users referencing a type in Tb00Utilizadores, or for name and code clashes, before it
''' changes or removes types.
''' </summary>
Public Class TipoDeUtilizador

#Region "Aributos"
    ''' <summary>
    ''' Holds the CodigoTipoUtilizador column.
    ''' </summary>
    Property CodigoCategoria As String
    ''' <summary>
    ''' Holds the Designacao column.
    ''' </summary>
    Property NomeCategoria As String
#End Region

#Region "Metodos-CRUD"

    ''' <summary>
    ''' Reads the code and Designacao of the first row with this code, ignoring Excluido.
    ''' ExecuteReader sits inside the Try, so the connection is closed even if the query itself
    ''' fails. When no row matches, reading a column throws and p is never returned.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_CATEGORIA_POR_CODIGO(ByVal StCon50 As String, ByVal CodigoTipo50 As String) As TipoDeUtilizador

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        Dim Criterio As String
        'Define a zona das colunas
        Campos = "CodigoTipoUtilizador, Designacao"

        'Define a zona de "WHERE ..." da Query SQL
        Criterio = " WHERE CodigoTipoUtilizador = ?"

        'Monta a QUERY SQL
        Dim Sql_Command As String = "SELECT " & Campos & " FROM Tb00TiposDeUtilizadores" & Criterio & ""

        Sql_Command = Sql_Command
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoTipo50, ""))
        Dim p As New TipoDeUtilizador
        Try
            Leitor = Comando.ExecuteReader()
            Leitor.Read()
            p.CodigoCategoria = Leitor(0)
            p.NomeCategoria = Leitor(1)
        Finally
            Ligacao.Close()
        End Try
        Return p
    End Function

    ''' <summary>
    ''' Lists every type, including rows with Excluido True, unlike LISTAR_NO_COMBO_BOX and
    ''' LISTAR_TODOS_NOMES, which filter them out. There is no ORDER BY. Each row's lookup opens a
    ''' second connection while this reader is still open.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of TipoDeUtilizador)

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_Conexao50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        'Define a zona das colunas
        Campos = "CodigoTipoUtilizador"

        'Monta a QUERY SQL
        Dim Sql_SELECT As String = "SELECT " & Campos & " FROM Tb00TiposDeUtilizadores"

        Sql_SELECT = Sql_SELECT
        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader()
        Dim ListaDeTipos As New List(Of TipoDeUtilizador)
        Dim Indice_de_Leitura As Integer = 0
        Do While Leitor.Read()
            Dim t As New TipoDeUtilizador
            t = BUSCAR_UMA_CATEGORIA_POR_CODIGO(String_de_Conexao50, Leitor(0)) ' Buscar toda a linha onde foi encontrado o código
            ListaDeTipos.Add(t)
        Loop
        Ligacao.Close()
        Return ListaDeTipos

    End Function

    ''' <summary>
    ''' Contains match on Designacao: "adm" becomes "%adm%", and Nothing becomes "%%", which matches
    ''' every non-null name. Excluido is not checked.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, nOME50 As String) As List(Of TipoDeUtilizador)

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_Conexao50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        Dim Criterio As String
        'Define a zona das colunas
        Campos = "CodigoTipoUtilizador"

        'Define a zona de "WHERE ..." da Query SQL
        Criterio = " where Designacao Like ?"

        'Monta a QUERY SQL
        Dim Sql_SELECT As String = "SELECT " & Campos & " FROM Tb00TiposDeUtilizadores" & Criterio & ""

        Sql_SELECT = Sql_SELECT
        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", "%" & nOME50 & "%")
        Leitor = Comando.ExecuteReader()
        Dim ListaDeTipos As New List(Of TipoDeUtilizador)
        Dim Indice_de_Leitura As Integer = 0
        Do While Leitor.Read()
            Dim t As New TipoDeUtilizador
            t = BUSCAR_UMA_CATEGORIA_POR_CODIGO(String_de_Conexao50, Leitor(0)) ' Buscar toda a linha onde foi encontrado o código

            ListaDeTipos.Add(t)
        Loop
        Ligacao.Close()
        Return ListaDeTipos

    End Function

    ''' <summary>
    ''' Gets the next Numeracao from Buscas and derives the type code by passing that number and 2
    ''' to Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO. It then inserts the
    ''' row and returns the code, which the caller can use straight away. The number, the code and
    ''' the privilege text are written into the SQL as literals; only Designacao is passed as a
    ''' parameter.
    ''' </summary>
    Public Shared Function ADICIONAR(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String
        Dim senha As String

        Dim NovoNumero As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00TiposDeUtilizadores", "Numeracao")

        Dim CodigoDoTipo As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovoNumero, 2)

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_Conexao50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader

        ' ListaDePrivilegios starts as the literal text Vazio; ACTUALIZA later replaces it with
        ' whatever string it receives.
        Dim ListaVazia = "Vazio"
        Dim Campos As String = "Numeracao, CodigoTipoUtilizador, Designacao, Excluido, ListaDePrivilegios"
        Dim Valores As String = "" & NovoNumero & ", '" & CodigoDoTipo & "', ?, False,'" & ListaVazia & "'"
        Dim Sql_Command As String = "INSERT INTO Tb00TiposDeUtilizadores (" & Campos & ") VALUES (" & Valores & ")"
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Leitor = Comando.ExecuteReader()
        Ligacao.Close()

        Return CodigoDoTipo

    End Function

    ''' <summary>
    ''' Replaces Designacao and the whole ListaDePrivilegios string; nothing is merged with the
    ''' stored value. Returns True only when exactly one row was updated. No match gives False, and
    ''' so does a code shared by two rows.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal StCon50 As String, ByVal CodigoDireito50 As String, ByVal Designacao50 As String, ListaDePrivilegios50 As String) As Boolean

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        Dim Criterio As String
        Dim Valores As String

        Campos = "Designacao = ?, " & "ListaDePrivilegios = ?"

        Criterio = " WHERE CodigoTipoUtilizador = ?"
        Dim Sql_Command As String = "UPDATE Tb00TiposDeUtilizadores SET " & Campos & Criterio & ""

        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' Positional binding: Designacao, then the privilege list, then the WHERE code, matching
        ' the three ? markers in order.
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando.Parameters.AddWithValue("?", If(ListaDePrivilegios50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
        Leitor = Comando.ExecuteReader()
        Dim Linhas As Integer = Leitor.RecordsAffected()
        Ligacao.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Removes the row permanently, unlike the soft delete in ModulosDoSoftware. Rows in
    ''' Tb00Utilizadores that carry this code are left as they are; QUANTOS_UTILIZADORES_TEM reports
    ''' how many there are. Returns True only when exactly one row was deleted.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String, ByVal CodigoCategoria50 As String) As Boolean
        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim Criterio As String

        Criterio = " WHERE CodigoTipoUtilizador = ?"
        Dim Sql_Command As String = "DELETE FROM Tb00TiposDeUtilizadores " & Criterio & ""

        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        Leitor = Comando.ExecuteReader()
        Dim Linhas As Integer = Leitor.RecordsAffected()
        Ligacao.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Exact match on Designacao, ignoring Excluido; with duplicates, the first row read wins. When
    ''' nothing matches, reading the column throws, and the exception propagates after Finally has
    ''' closed the connection.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String

        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim Sql_SELECT As String = "SELECT CodigoTipoUtilizador FROM Tb00TiposDeUtilizadores WHERE Designacao = ?"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Dim s As String = Nothing
        Try
            Leitor = Comando.ExecuteReader()
            Leitor.Read()
            s = Leitor(0)
        Finally
            Ligacao.Close()
        End Try
        Return s


    End Function

    ''' <summary>
    ''' The Using block disposes the connection on every exit path. That includes the exception
    ''' raised by reading the column when no row matches.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_POR_CODIGO(ByVal StCon50 As String, ByVal CodigoTipo50 As String) As String

        Using Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader

        'Monta a QUERY SQL
        Dim Sql_Command As String = "SELECT Designacao FROM Tb00TiposDeUtilizadores WHERE CodigoTipoUtilizador = ?"

        Sql_Command = Sql_Command
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoTipo50, ""))
        Leitor = Comando.ExecuteReader()
        Leitor.Read()
        Dim tipo As String = Leitor(0)

        Ligacao.Close()
        Return tipo
        End Using
    End Function

    ''' <summary>
    ''' Counts rows in Tb00Utilizadores, not in the types table. COUNT always returns exactly one
    ''' row, so Read succeeds and the result is 0 when no user has this type.
    ''' </summary>
    Public Shared Function QUANTOS_UTILIZADORES_TEM(ByVal StCon50 As String, ByVal CodigoTipo50 As String) As Integer

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        Dim Criterio As String
        Criterio = " WHERE CodigoTipoUtilizador = ?"

        'Monta a QUERY SQL
        Dim Sql_Command As String = "SELECT COUNT(CodigoTipoUtilizador) FROM Tb00Utilizadores" & Criterio & ""

        Sql_Command = Sql_Command
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoTipo50, ""))
        Leitor = Comando.ExecuteReader()
        Leitor.Read()

        Dim total As Integer = Leitor(0)
        Ligacao.Close()
        Return total


    End Function

    ''' <summary>
    ''' True when a different type already uses this Designacao. The row with code IdTipo50 itself
    ''' is excluded, so keeping a type's current name is not a clash. Example: rows 01 Admin and 02
    ''' Admin, called with 01 and Admin, count 1 and return True; called for 01 alone, they count 0.
    ''' </summary>
    Public Shared Function EXISTE_UMA_CATEGORIA_ALEM_DESTA(ByVal StCon50 As String, ByVal IdTipo50 As String, Nome50 As String) As Boolean

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        Dim Criterio As String
        Criterio = " WHERE Designacao = ? AND CodigoTipoUtilizador <> ?"

        'Monta a QUERY SQL
        Dim Sql_Command As String = "SELECT COUNT(CodigoTipoUtilizador) FROM Tb00TiposDeUtilizadores" & Criterio & ""

        Sql_Command = Sql_Command
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' Name is bound first and code second, following the ? markers, which is the opposite of
        ' the argument order.
        Comando.Parameters.AddWithValue("?", If(Nome50, ""))
        Comando.Parameters.AddWithValue("?", If(IdTipo50, ""))
        Leitor = Comando.ExecuteReader()
        Leitor.Read()

        Dim total As Integer = Leitor(0)
        Ligacao.Close()
        Return total > 0


    End Function

    ''' <summary>
    ''' True when any row has this code, whatever its Excluido value. COUNT guarantees the one row
    ''' that Read needs.
    ''' </summary>
    Public Shared Function EXISTE_UMA_CATEGORIA_COM_ESTE_CODIGO(ByVal StCon50 As String, ByVal IdTipo50 As String) As Boolean

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String
        Dim Criterio As String
        Criterio = " WHERE CodigoTipoUtilizador = ?"

        'Monta a QUERY SQL
        Dim Sql_Command As String = "SELECT COUNT(CodigoTipoUtilizador) FROM Tb00TiposDeUtilizadores" & Criterio & ""

        Sql_Command = Sql_Command
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(IdTipo50, ""))
        Leitor = Comando.ExecuteReader()
        Leitor.Read()

        Dim total As Integer = Leitor(0)
        Ligacao.Close()
        Return total > 0


    End Function

    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)
        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Sql_SELECT As String = "SELECT CodigoModulo FROM Tb00TiposDeUtilizadores where Excluido = False"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao

        Dim Leitor As OleDb.OleDbDataReader = Comando.ExecuteReader()

        Dim Lista_Designacao_Tipos As New List(Of String)
        Do While Leitor.Read()

            Lista_Designacao_Tipos.Add(Leitor.GetString(0))

        Loop
        Ligacao.Close()

        Return Lista_Designacao_Tipos

    End Function

    ''' <summary>
    ''' Clears the ComboBox, then adds the Designacao of types whose Excluido is False;
    ''' concatenating False yields the text "False". Items come in database order.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(ByVal StCon50 As String, ByVal comboDesignacao50 As ComboBox)
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = StCon50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader
        'Monta a QUERY SQL
        Dim QUERY As String = "SELECT Designacao FROM Tb00TiposDeUtilizadores WHERE Excluido = " & False & ""

        QUERY = QUERY
        Comando.CommandText = QUERY
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader()
        comboDesignacao50.Items.Clear()
        Do While (Leitor.Read() = True)
            comboDesignacao50.Items.Add(Leitor(0))
        Loop
        Ligacao.Close()
    End Sub

    ''' <summary>
    ''' Returns the designations of non-deleted types, unsorted. GetString throws on a DBNull value.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(ByVal StCon50 As String) As List(Of String)

        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = StCon50

        Ligacao.Open()

        Dim Sql_SELECT As String = "SELECT Designacao FROM Tb00TiposDeUtilizadores where Excluido = False"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao

        Dim Leitor As OleDb.OleDbDataReader = Comando.ExecuteReader()

        Dim Lista_Designacao_Paises As New List(Of String)
        Do While Leitor.Read()

            Lista_Designacao_Paises.Add(Leitor.GetString(0))

        Loop
        Ligacao.Close()

        Return Lista_Designacao_Paises

    End Function

#End Region


End Class
