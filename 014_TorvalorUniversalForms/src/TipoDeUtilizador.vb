' Reads and maintains user types in the Tb00TiposDeUtilizadores table over OLE DB. Each shared
' method opens its own connection from the connection string passed in and closes it at the end.
' Lookups by code or name use only the first row read. The two list methods first read the codes
' and then rebuild each entry through BUSCAR_UMA_CATEGORIA_POR_CODIGO, so every listed row costs
' one more connection and query. ADICIONAR derives the number and text code of a new row, while
' ACTUALIZA and EXCLUIR report success only when exactly one row changed. Most string arguments
' pass through If(x, ""), so Nothing is bound as an empty string.
Imports System.Data.OleDb
Imports System.Windows
Imports System.Windows.Forms
Imports Torvalor.Forms
Imports Torvalor


Public Class TipoDeUtilizador

    ''' <summary>
    ''' Filled from CodigoTipoUtilizador, column 0 of the lookup query.
    ''' </summary>
    Property CodigoCategoria As String
    ''' <summary>
    ''' Filled from Designacao, column 1 of the lookup query.
    ''' </summary>
    Property NomeCategoria As String


    ''' <summary>
    ''' Returns the type whose CodigoTipoUtilizador equals the code, with both properties taken from
    ''' the single row read. Only the first matching row is used. If no row matches, reading cust(0)
    ''' with no current row throws, so callers get an exception rather than Nothing.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_CATEGORIA_POR_CODIGO(ByVal StCon50 As String, ByVal CodigoTipo50 As String) As TipoDeUtilizador
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand
        Dim sql As String

        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()


        Dim Campos, Condicao As String
        Campos = "CodigoTipoUtilizador, Designacao"
        Condicao = " WHERE CodigoTipoUtilizador = ?"
        sql = "SELECT " & Campos & " FROM Tb00TiposDeUtilizadores" & Condicao & ""

        sql = sql


        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        ' OLE DB binds ? placeholders by position, not by the @ name, so the name is only a label
        ' here. A Nothing code becomes an empty string, which matches only a row stored with an
        ' empty code.
        comm.Parameters.AddWithValue("@CodigoTipo", If(CodigoTipo50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader

        ' LE CADA LINHA
        cust.Read()
        Dim ItemCategoria As New TipoDeUtilizador

        ItemCategoria.CodigoCategoria = cust(0)
        ItemCategoria.NomeCategoria = cust(1)


        conn.Close()
        Return ItemCategoria

    End Function

    ''' <summary>
    ''' Builds the list in two passes. This query yields only the codes, and each code goes back
    ''' through BUSCAR_UMA_CATEGORIA_POR_CODIGO, which opens a second connection per row while this
    ''' reader stays open. With no ORDER BY, the list follows the provider's row order and includes
    ''' rows whose Excluido is True. An empty table gives an empty list.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of TipoDeUtilizador)

        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand
        Dim Campos As String
        ' BUSCAR OS CODIGOS
        conn.ConnectionString = String_de_Conexao50
        conn.Open()

        Campos = "CodigoTipoUtilizador"

        Dim sql As String = "SELECT " & Campos & " FROM Tb00TiposDeUtilizadores"
        sql = sql


        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = conn

        Dim cust As OleDbDataReader = comm.ExecuteReader

        Dim ListaDeCategorias As New List(Of TipoDeUtilizador)
        Dim kk As Integer = 0
        While cust.Read

            Dim ItemCategoria As New TipoDeUtilizador

            ' adicionar na lista
            ItemCategoria = BUSCAR_UMA_CATEGORIA_POR_CODIGO(String_de_Conexao50, cust(0))
            ListaDeCategorias.Add(ItemCategoria)

        End While
        conn.Close()

        Return ListaDeCategorias
    End Function
    ''' <summary>
    ''' Uses the same two-pass build as LISTAR, restricted to designations that contain the given
    ''' text anywhere.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, ByVal nOME50 As String) As List(Of TipoDeUtilizador)

        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand
        Dim Campos As String
        ' BUSCAR OS CODIGOS
        conn.ConnectionString = String_de_Conexao50
        conn.Open()

        Campos = "CodigoTipoUtilizador"

        Dim Criterios As String = " where Designacao Like ?"
        Dim sql As String = "SELECT " & Campos & " FROM Tb00TiposDeUtilizadores" & Criterios & ""
        sql = sql

        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        ' Wrapping the text in % turns LIKE into a substring match, so "adm" becomes "%adm%" and
        ' matches "Administrador". A Nothing argument concatenates as empty, giving "%%", which
        ' matches every non-null Designacao.
        comm.Parameters.AddWithValue("@Nome", "%" & nOME50 & "%")

        Dim cust As OleDbDataReader = comm.ExecuteReader

        Dim ListaDeCategorias As New List(Of TipoDeUtilizador)
        Dim kk As Integer = 0
        While cust.Read

            Dim ItemCategoria As New TipoDeUtilizador

            ' adicionar na lista
            ItemCategoria = BUSCAR_UMA_CATEGORIA_POR_CODIGO(String_de_Conexao50, cust(0))
            ListaDeCategorias.Add(ItemCategoria)

        End While
        conn.Close()

        Return ListaDeCategorias
    End Function

    ' CRUD
    ' C - CRIAR NOVO DIREITO
    Public Shared Function ADICIONAR(ByVal String_de_Conexao50 As String, _
                       ByVal Designacao50 As String) As String

        ' Creates a row and returns its text code. The next number comes from
        ' Buscas.BUSCAR_NOVA_NUMERACAO over the Numeracao column. The text code is derived from
        ' that same number with a length argument of 2, and the number is also stored in
        ' Numeracao, so the two columns stay paired.
        Dim ProximoCodigo As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00TiposDeUtilizadores", "Numeracao")

        Dim CodigoTexto As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ProximoCodigo, 2)

        ' Criar um novo id de Permissao
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = String_de_Conexao50
        conn.Open()


        Dim sqlGetClientNames As String

        ' MONTAR SQL PARA CARREGAR
        Dim NOME_DA_TABELA As String = "Tb00TiposDeUtilizadores"

        ' A new type starts with the literal text Vazio as its privilege list and with Excluido
        ' False. ACTUALIZA is the method here that writes a real list.
        Dim Vazio As String = "Vazio"
        Dim NomeDosCampos As String = "Numeracao, CodigoTipoUtilizador, Designacao, Excluido, ListaDePrivilegios"

        ' Only the designation is a parameter. The number is concatenated as an integer literal
        ' and the text code is placed inside quotes, so number 7 gives VALUES (7, '<text code>',
        ' ?, False,'Vazio').
        Dim Campos = ProximoCodigo & _
                                  ", '" & CodigoTexto & "', " & _
                                  "?, " & _
                                   "False" & _
                                   ",'" & Vazio & "'"

        Dim Criterio As String = "INSERT INTO " & NOME_DA_TABELA _
                            & " (" & NomeDosCampos & ")" _
                            & " VALUES (" & Campos & ")"
        sqlGetClientNames = Criterio


        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        ' Binds the single ? in the VALUES list, and a Nothing designation is stored as an empty
        ' string.
        comm.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader

        ' FECHA CONEXAO

        conn.Close()
        ' Returns the text code built above, not a value read back from the table.
        Return CodigoTexto

    End Function


    ''' <summary>
    ''' Replaces the designation and privilege list of one type. Returns True only when exactly one
    ''' row changed: an unknown code changes 0 rows and gives False, and a code shared by several
    ''' rows would also give False.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal StCon50 As String,
                                     ByVal CodigoDireito50 As String,
                                     ByVal Designacao50 As String,
                                     ByVal ListaDePrivilegios50 As String) As Boolean

        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        conn.ConnectionString = StCon50
        conn.Open()
        Dim sql, sqlvalores, sql_criterio As String

        Dim Valores As String = "Designacao = ?, ListaDePrivilegios = ?"

        sql_criterio = " WHERE CodigoTipoUtilizador = ?"

        sqlvalores = "UPDATE Tb00TiposDeUtilizadores SET " & Valores & "" & sql_criterio & ""


        sql = sqlvalores.ToString
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        ' Parameters are added in the order of the ? marks in SET and WHERE: designation,
        ' privilege list, then code. OLE DB matches them by position, so reordering these lines
        ' would write values into the wrong columns.
        comm.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        comm.Parameters.AddWithValue("@ListaDePrivilegios", If(ListaDePrivilegios50, ""))
        comm.Parameters.AddWithValue("@CodigoDireito", If(CodigoDireito50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader
        ' RecordsAffected on the reader returned for an UPDATE reports how many rows the statement
        ' changed.
        Dim Linhas As Integer = cust.RecordsAffected

        conn.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Deletes the type with the given code and returns True only when exactly one row was removed.
    ''' Rows in Tb00Utilizadores that still hold the code are not looked at here;
    ''' QUANTOS_UTILIZADORES_TEM gives that count.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String,
                                    ByVal CodigoCategoria50 As String) As Boolean



        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = String_de_Conexao50
        conn.Open()


        Dim sqlGetClientNames As String

        ' MONTAR CRITERIOS
        Dim Criterio As String = " WHERE CodigoTipoUtilizador = ?"

        ' MONTAR SQL PARA CARREGAR
        sqlGetClientNames = "DELETE FROM Tb00TiposDeUtilizadores " _
                            & Criterio & ""

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("@CodigoCategoria", If(CodigoCategoria50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader
        Dim Linhas As Integer = cust.RecordsAffected

        ' FECHA CONEXAO

        conn.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Returns the code of the first type whose Designacao equals the name. If no row matches,
    ''' reading cust(0) throws. The Finally block closes the connection both on a normal return and
    ''' when that exception reaches the caller.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = String_de_Conexao50
        conn.Open()


        Dim sqlGetClientNames As String

        sqlGetClientNames = "SELECT CodigoTipoUtilizador FROM Tb00TiposDeUtilizadores WHERE Designacao = ?"

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))


        ' CRIA READER

        Try
            Dim cust As OleDbDataReader = comm.ExecuteReader

            ' LE CADA LINHA
            cust.Read()


            Dim CodigoCategoria As String = cust(0)
            Return CodigoCategoria
        Finally
            ' FECHA CONEXAO
            conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Works the other way from BUSCAR_CODIGO_POR_NOME and returns the designation of the first row
    ''' with the code. An unknown code makes cust(0) throw because there is no current row.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_POR_CODIGO(ByVal StCon50 As String, ByVal CodigoTipo50 As String) As String
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()


        Dim sqlGetClientNames As String

        ' MONTAR SQL PARA CARREGAR
        sqlGetClientNames = "SELECT Designacao FROM Tb00TiposDeUtilizadores WHERE CodigoTipoUtilizador = ?"

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("@CodigoTipo", If(CodigoTipo50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader

        ' LE CADA LINHA
        cust.Read()


        Dim Nome As String = cust(0)

        ' FECHA CONEXAO

        conn.Close()
        Return Nome

    End Function


    ''' <summary>
    ''' Counts rows in Tb00Utilizadores, not in the types table, that carry this type code. COUNT
    ''' always yields one row, so Read succeeds and a type with no users gives 0.
    ''' </summary>
    Public Shared Function QUANTOS_UTILIZADORES_TEM(ByVal StCon50 As String, ByVal CodigoTipo50 As String) As Integer


        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()


        Dim sqlGetClientNames As String

        ' MONTAR SQL PARA CARREGAR
        Dim Criterio As String = " WHERE CodigoTipoUtilizador = ?"
        sqlGetClientNames = "SELECT COUNT(CodigoTipoUtilizador) FROM Tb00Utilizadores" _
                            & Criterio & ""

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("@CodigoTipo", If(CodigoTipo50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader

        ' LE CADA LINHA
        cust.Read()


        ' The count arrives as an object and is converted implicitly to Integer.
        Dim Quantos As Integer = cust(0)

        ' FECHA CONEXAO

        conn.Close()
        Return Quantos
    End Function
    ''' <summary>
    ''' Tells whether a type with a different code already uses this designation, as when checking a
    ''' rename. Renaming type 02 to a name already held by type 05 counts 1 and gives True. Keeping
    ''' type 02's own name counts 0 and gives False.
    ''' </summary>
    Public Shared Function EXISTE_UMA_CATEGORIA_ALEM_DESTA(ByVal StCon50 As String, ByVal IdTipo50 As String, ByVal Nome50 As String) As Boolean
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()


        Dim sqlGetClientNames As String

        ' MONTAR SQL PARA CARREGAR
        Dim Criterio As String = " WHERE Designacao = ? AND CodigoTipoUtilizador <> ?"
        sqlGetClientNames = "SELECT COUNT(CodigoTipoUtilizador) FROM Tb00TiposDeUtilizadores" _
                            & Criterio & ""

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        ' The name is added before the code because the WHERE clause has Designacao = ? first and
        ' CodigoTipoUtilizador <> ? second, and the positions must line up.
        comm.Parameters.AddWithValue("@Nome", If(Nome50, ""))
        comm.Parameters.AddWithValue("@IdTipo", If(IdTipo50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader

        ' LE CADA LINHA
        cust.Read()


        Dim Quantos As Integer = cust(0)

        ' FECHA CONEXAO

        conn.Close()
        If Quantos > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns True when at least one row has this code and False when the count is 0.
    ''' </summary>
    Public Shared Function EXISTE_UMA_CATEGORIA_COM_ESTE_CODIGO(ByVal StCon50 As String, ByVal IdTipo50 As String) As Boolean
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()


        Dim sqlGetClientNames As String

        ' MONTAR SQL PARA CARREGAR
        Dim Criterio As String = " WHERE CodigoTipoUtilizador = ?"
        sqlGetClientNames = "SELECT COUNT(CodigoTipoUtilizador) FROM Tb00TiposDeUtilizadores" _
                            & Criterio & ""

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("@IdTipo", If(IdTipo50, ""))


        ' CRIA READER

        Dim cust As OleDbDataReader = comm.ExecuteReader

        ' LE CADA LINHA
        cust.Read()


        Dim Quantos As Integer = cust(0)

        ' FECHA CONEXAO

        conn.Close()
        If Quantos > 0 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Collects CodigoModulo from rows not marked Excluido, in reader order. GetString needs each
    ''' value to be non-null text.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)

        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = String_de_Conexao50
        conn.Open()

        ' SETAR SQL
        comm.CommandText = "SELECT CodigoModulo FROM Tb00TiposDeUtilizadores where Excluido = False"
        comm.CommandType = CommandType.Text
        comm.Connection = conn


        ' CRIA READER
        Dim reader As OleDbDataReader = comm.ExecuteReader

        Dim ListaDeCodigos As New List(Of String)
        ' LE CADA LINHA
        While reader.Read

            ' adicionar na lista
            ListaDeCodigos.Add(reader.GetString(0))

        End While
        conn.Close()
        Return ListaDeCodigos

    End Function


    ' LISTAGEM NO COMBOBOX
    Public Shared Sub LISTAR_NO_COMBO_BOX(ByVal StCon50 As String, _
                                          ByVal comboDesignacao50 As ComboBox)

        ' Fills the combo with the designations of types not marked Excluido. The combo is cleared
        ' first, so repeated calls do not duplicate entries.
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand

        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()


        Dim sqlGetClientNames As String

        ' Concatenating the Boolean False inserts its text, so the SQL ends with WHERE Excluido =
        ' False, the same filter the list methods write literally.
        sqlGetClientNames = "SELECT Designacao FROM Tb00TiposDeUtilizadores " _
                            & "WHERE Excluido = " & False & ""

        ' SETAR SQL
        comm.CommandText = sqlGetClientNames
        comm.CommandType = CommandType.Text
        comm.Connection = conn


        ' CRIA READER

        Dim reader As OleDbDataReader = comm.ExecuteReader
        comboDesignacao50.Items.Clear() ' LIMPA LISTA


        ' CARREGA LINHAS

        While reader.Read

            ' Each item is the raw column value as an object, not a TipoDeUtilizador, so a
            ' selection gives back only the designation.
            comboDesignacao50.Items.Add(reader.Item(0))
        End While

        conn.Close()


    End Sub

    ''' <summary>
    ''' Uses the same filter and column as LISTAR_NO_COMBO_BOX but returns a list of strings instead
    ''' of filling a control. GetString needs each Designacao to be non-null.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(ByVal StCon50 As String) As List(Of String)
        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand


        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()

        ' SETAR SQL
        comm.CommandText = "SELECT Designacao FROM Tb00TiposDeUtilizadores where Excluido = False"
        comm.CommandType = CommandType.Text
        comm.Connection = conn


        ' CRIA READER
        Dim reader As OleDbDataReader = comm.ExecuteReader

        Dim ListaDeNomes As New List(Of String)
        ' LE CADA LINHA
        While reader.Read

            ' adicionar na lista
            ListaDeNomes.Add(reader.GetString(0))

        End While
        conn.Close()
        Return ListaDeNomes

    End Function

End Class
