Imports System.Data.OleDb
Imports Torvalor.ACCESS.Buscas
''' <summary>
''' Represents one product category row with the fields below, and also reads and writes
''' tb03CategoriaProdutos through OleDb. Each method opens its own connection from the string given
''' to the constructor and runs one query. Positional "?" parameters are bound in the order they are
''' added. Text arguments that are Nothing are sent as empty strings.
''' </summary>
Public Class CategoriaProdutos22


    ''' <summary>
    ''' Only Listar_Todas_Categorias sets this property, and there it holds the row's 1-based
    ''' position in the sorted result, not the stored Numeracao column. Busca_uma_Categoria leaves
    ''' it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property Codigo_Categoria As String
    Public Property Designacao As String
    Public Property Nome_Super_Categoria As String
    Public Property Codigo_Super_Categoria As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    Public Property Foi_Excluido As Boolean
    ''' <summary>
    ''' Set once by the constructor and reused by every method. It is also passed on to each
    ''' instance built by the lookup methods, so those instances can run queries too.
    ''' </summary>
    Private Property String_de_conexao_local80 As String


    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Takes the new Numeracao value from BUSCAR_NOVA_NUMERACAO on tb03CategoriaProdutos and builds
    ''' the code by prefixing "CAT0". For example, N = 12 gives "CAT012". Returns that code, which
    ''' callers use as the key for ACTUALIZAR, EXCLUIR and the lookups.
    ''' </summary>
    Public Function ADICIONAR1(Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_Super_Categoria50 As String) As String

        Dim N As Integer = BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03CategoriaProdutos", "Numeracao")
        Dim Codigo As String = "CAT0" & N

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim p As String = "Numeracao, CodigoCategoriaProduto, Designacao, Comentario, Expira, CodigoSuperCategoriaProduto"
        ' The number, the code and the Expira flag are written into the SQL text itself. Expira50
        ' concatenates as the word True or False. Only the three text columns are bound as
        ' parameters.
        Dim a As String = N & ", '" & Codigo & "', ?,"
        Dim b As String = " ?, " & Expira50 & ", ?"
        Dim v As String = a & b

        Dim c As String = "INSERT INTO tb03CategoriaProdutos (" & p & ") VALUES (" & v & ")"
        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        ' OleDb matches "?" by position, so these three calls must stay in the column order
        ' Designacao, Comentario, CodigoSuperCategoriaProduto.
        cmd.Parameters.AddWithValue("?", If(Designacao50, ""))
        cmd.Parameters.AddWithValue("?", If(Comentario50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Super_Categoria50, ""))
        ' The INSERT runs through ExecuteReader and nothing is read from it. The Finally closes
        ' the connection whether or not the insert throws.
        dr = cmd.ExecuteReader()
        Finally
            conn.Close()
        End Try

        Return Codigo
    End Function
    ''' <summary>
    ''' Returns True only when exactly one row changed. An unknown code (0 rows) or a code shared by
    ''' several rows returns False. The parameters bind the three SET values first, then the WHERE
    ''' code, matching the order of the "?" marks.
    ''' </summary>
    Public Function ACTUALIZAR(CodigoCategoria50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_Super_categoria50 As String) As Boolean

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim c1 As String = "UPDATE tb03CategoriaProdutos"
        Dim c2 As String = " SET Designacao = ?, Comentario = ?, Expira = " & Expira50 & ", CodigoSuperCategoriaProduto = ?"
        Dim c3 As String = " WHERE CodigoCategoriaProduto = ?"
        Dim c As String = c1 & c2 & c3

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Designacao50, ""))
        cmd.Parameters.AddWithValue("?", If(Comentario50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Super_categoria50, ""))
        cmd.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        dr = cmd.ExecuteReader()
        ' RecordsAffected is taken before the connection closes. Closing again in the Finally is
        ' harmless, because OleDbConnection.Close can be called on a closed connection.
        Dim risca As Integer = dr.RecordsAffected()
        conn.Close()

        If risca = 1 Then
            Return True
        Else
            Return False
        End If
        Finally
            conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Marks the row with Excluido = True instead of deleting it. The listing methods filter on
    ''' Excluido = False, so they stop showing the row, while Busca_uma_Categoria and the BUSCAR_
    ''' lookups still find it. Returns True only when exactly one row was updated.
    ''' </summary>
    Public Function EXCLUIR(CodigoCategoria50 As String) As Boolean

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim c2 As String = " WHERE CodigoCategoriaProduto = ?"
        Dim c1 As String = "UPDATE tb03CategoriaProdutos SET Excluido = True" & c2
        Dim c As String = c1 & "" & ""

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        dr = cmd.ExecuteReader()
        Dim risca As Integer = dr.RecordsAffected()
        conn.Close()

        If risca = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Joins the category to its super-category through the WHERE clause. A code that is unknown,
    ''' or one whose super-category code has no matching row, returns Nothing. Excluded categories
    ''' are still returned, with Foi_Excluido set.
    ''' </summary>
    Public Function Busca_uma_Categoria(CodigoCategoria50 As String) As CategoriaProdutos22


        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim c2 As String = " WHERE C.CodigoCategoriaProduto = ? and C.CodigoSuperCategoriaProduto = S.CodigoSuperCategoriaProduto"
        Dim c1 As String = "C.CodigoCategoriaProduto, C.Designacao, C.Comentario, C.Expira, C.Excluido, S.CodigoSuperCategoriaProduto, S.Designacao"
        Dim c As String = "SELECT " & c1 & " FROM tb03CategoriaProdutos as C, tb03SuperCategoriaProdutos as S" & c2 & " ORDER BY C.Designacao"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        dr = cmd.ExecuteReader()

        ' A Return inside the Try still runs the Finally, so the connection is closed on the
        ' not-found path too.
        If Not dr.Read() Then Return Nothing
        Dim Categoria As New CategoriaProdutos22(String_de_conexao_local80)
        ' These indexes follow the column order in c1, so reordering the SELECT requires the same
        ' change here. GetString throws on a DBNull value.
        Categoria.Codigo_Categoria = dr.GetString(0)
        Categoria.Designacao = dr.GetString(1)
        Categoria.Comentario = dr.GetString(2)
        Categoria.Expira = dr.GetBoolean(3)
        Categoria.Foi_Excluido = dr.GetBoolean(4)
        Categoria.Codigo_Super_Categoria = dr.GetString(5)
        Categoria.Nome_Super_Categoria = dr.GetString(6)
        conn.Close()

        Return Categoria
        Finally
            conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' The filter is appended right after the join condition and before ORDER BY. It must therefore
    ''' start with " and " and refer to the tables by the aliases C and S, for example " and
    ''' C.Expira = True". An empty string lists every category that is not excluded.
    ''' </summary>
    Public Function Listar_Todas_Categorias(Filtro_com_and_aliase_C50 As String) As List(Of CategoriaProdutos22)

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim c0 As String = " WHERE C.Excluido = False and C.CodigoSuperCategoriaProduto = S.CodigoSuperCategoriaProduto"
        Dim c2 As String = c0 & Filtro_com_and_aliase_C50
        Dim c1 As String = "C.CodigoCategoriaProduto, C.Designacao, C.Comentario, C.Expira, C.Excluido, S.CodigoSuperCategoriaProduto, S.Designacao"
        Dim c As String = "SELECT " & c1 & " FROM tb03CategoriaProdutos as C, tb03SuperCategoriaProdutos as S" & c2 & " ORDER BY C.Designacao"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        dr = cmd.ExecuteReader()

        Dim categorias As New List(Of CategoriaProdutos22)
        ' Counts rows in Designacao order: the first row read gets 1, the third gets 3, and so on.
        Dim Contador As Integer = 1

        While dr.Read()
            Dim Categoria As New CategoriaProdutos22(String_de_conexao_local80)
            Categoria.Numeracao = Contador
            Categoria.Codigo_Categoria = dr.GetString(0)
            Categoria.Designacao = dr.GetString(1)
            Categoria.Comentario = dr.GetString(2)
            Categoria.Expira = dr.GetBoolean(3)
            Categoria.Foi_Excluido = dr.GetBoolean(4)
            Categoria.Codigo_Super_Categoria = dr.GetString(5)
            Categoria.Nome_Super_Categoria = dr.GetString(6)
            Contador += 1
            categorias.Add(Categoria)
        End While
        conn.Close()

        Return categorias
        Finally
            conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns the Designacao for a code, or Nothing when no row matches. Excluded rows are not
    ''' filtered out.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim c As String = "SELECT Designacao FROM tb03CategoriaProdutos WHERE CodigoCategoriaProduto = ?"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        dr = cmd.ExecuteReader()

        If Not dr.Read() Then Return Nothing
        Dim NomeDacategoria As String
        NomeDacategoria = dr.GetString(0)
        conn.Close()

        Return NomeDacategoria
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Count always yields one row, so the Read needs no check. A category with no micro-categories
    ''' gives 0.
    ''' </summary>
    Public Function QUANTAS_MICRO_CATEGORIAS_USAM_ESTA_CATEGORIA(Codigo_Categoria50 As String) As Integer

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim c As String = "SELECT Count(CodigoMicroCategoriaProduto) FROM tb03MicroCategoriaProdutos WHERE CodigoCategoriaProduto = ?"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        dr = cmd.ExecuteReader()

        dr.Read()
        Dim Quantidade As String = dr.GetInt32(0)
        conn.Close()

        Return Quantidade
    End Function
    ''' <summary>
    ''' Matches the designation exactly, including excluded rows. With no ORDER BY, if several rows
    ''' share the name, the query does not fix which code comes first. Returns Nothing when none
    ''' match.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_CATEGORIA(DesignacaoCategoria50 As String) As String

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim c As String = "SELECT CodigoCategoriaProduto FROM tb03CategoriaProdutos WHERE Designacao = ?"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(DesignacaoCategoria50, ""))
        dr = cmd.ExecuteReader()

        If Not dr.Read() Then Return Nothing
        Dim Codcategoria As String
        Codcategoria = dr.GetString(0)
        conn.Close()

        Return Codcategoria
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' An unknown designation returns False, so a caller cannot tell a missing category from one
    ''' that does not expire.
    ''' </summary>
    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Try

        Dim c As String = "SELECT Expira FROM tb03CategoriaProdutos WHERE Designacao = ?"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        dr = cmd.ExecuteReader()

        If Not dr.Read() Then Return False
        Dim Expira As Boolean = dr.GetBoolean(0)
        conn.Close()

        Return Expira
        Finally
            conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Counts rows with the same designation, leaving out the row whose code is Id50, so an edited
    ''' category does not clash with itself. Excluded rows still count. For example, renaming CAT03
    ''' to "Bebidas" returns False unless another code already uses "Bebidas". For a new category, a
    ''' code matching no row (Nothing becomes "") makes every row count.
    ''' </summary>
    Public Function JA_EXISTE_CATEGORIA_COM_ESTE_NOME(Id50 As String, Designacao_dacategoria50 As String) As Boolean

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim c As String = "SELECT Count(Designacao) FROM tb03CategoriaProdutos WHERE Designacao = ? and CodigoCategoriaProduto <> ?"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        cmd.Parameters.AddWithValue("?", If(Id50, ""))
        dr = cmd.ExecuteReader()

        dr.Read()
        ' dr(0) returns Object, and the assignment relies on VB's implicit conversion to Integer.
        Dim contador As Integer = dr(0)
        conn.Close()

        Return contador > 0

    End Function
    ''' <summary>
    ''' Returns the designations of all categories that are not excluded, sorted alphabetically, or
    ''' an empty list when there are none.
    ''' </summary>
    Public Function LISTAR_NOME_DE_CATEGORIA() As List(Of String)

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()

        Dim c As String = "SELECT Designacao FROM tb03CategoriaProdutos WHERE Excluido = False ORDER BY Designacao"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        dr = cmd.ExecuteReader()

        Dim CONJUNTO_DE_DESIGNACOES As New List(Of String)
        Dim nome_de_categoria As String

        While dr.Read()
            nome_de_categoria = dr.GetString(0)
            CONJUNTO_DE_DESIGNACOES.Add(nome_de_categoria)
        End While
        conn.Close()

        Return CONJUNTO_DE_DESIGNACOES
    End Function

    ''' <summary>
    ''' Same as LISTAR_NOME_DE_CATEGORIA, limited to one super-category code. An unknown code gives
    ''' an empty list.
    ''' </summary>
    Public Function LISTAR_NOMES_DE_CATEGORIAS_DESTA_SUPER_CATEGORIA(Codigo_Super_Categoria50 As String) As List(Of String)

        Dim conn As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader

        conn.ConnectionString = String_de_conexao_local80
        conn.Open()
        Dim c0 As String = " WHERE Excluido = False and CodigoSuperCategoriaProduto = ?"
        Dim c As String = "SELECT Designacao FROM tb03CategoriaProdutos" & c0 & " ORDER BY Designacao"

        cmd.CommandText = c
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Codigo_Super_Categoria50, ""))
        dr = cmd.ExecuteReader()

        Dim CONJUNTO_DE_DESIGNACOES As New List(Of String)
        Dim nome_de_categoria As String

        While dr.Read()
            nome_de_categoria = dr.GetString(0)
            CONJUNTO_DE_DESIGNACOES.Add(nome_de_categoria)
        End While
        conn.Close()

        Return CONJUNTO_DE_DESIGNACOES
    End Function

End Class
