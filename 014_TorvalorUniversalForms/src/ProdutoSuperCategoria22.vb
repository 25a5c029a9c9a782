' Reads and writes product super-categories in the tb03SuperCategoriaProdutos table through OleDb,
' and each instance also serves as one row of results. Every method opens its own connection from
' the string given to the constructor, runs one command with positional "?" parameters, and closes
' the connection before returning. Deletion is logical: EXCLUIR sets Excluido, and the listing
' methods skip those rows. The lookups by code or by name do not filter on Excluido. Each result
' row becomes a new instance that carries the same connection string, so it can run queries too.
Imports System.Data.OleDb
Imports System.Math
Imports Torvalor.Semantics
Public Class ProdutoSuperCategoria22

    ''' <summary>
    ''' Only the two listing methods set this, and there it is the row's 1-based position in the
    ''' sorted result. Busca_uma_Categoria leaves it at 0, and it is never read back from the
    ''' table's own Numeracao column.
    ''' </summary>
    Public Property Numeracao As Int32
    Public Property Codigo_da_super_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    Public Property Foi_Excluido As Boolean

    ''' <summary>
    ''' Set once by the constructor and used to open a fresh connection in every method. It is
    ''' copied into every instance the query methods build.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(ByVal String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    Public Function ADICIONAR1(ByVal Designacao50 As String, ByVal Comentario50 As String, ByVal Expira50 As Boolean) As String
        ' The number returned for the table's Numeracao column becomes both the numeric key and,
        ' with a leading zero, the text code stored in CodigoSuperCategoriaProduto.
        Dim Codigo_novo As Integer = BUSCAR_NOVA_NUMERACAO(Me.String_de_conexao_local80, "tb03SuperCategoriaProdutos", "Numeracao")
        ' Prefixes a zero to the number without padding to a fixed width, so 7 becomes "07" and 12
        ' becomes "012". Callers get this text back and use it as the category code.
        Dim Codigo_Inteiro As String = "0" & Codigo_novo
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim Array_de_Nomes As String = "Numeracao, CodigoSuperCategoriaProduto, Designacao, Comentario, Expira"
        ' The placeholders are split over two strings and joined on the next line into five "?"
        ' marks, one per column named above.
        Dim Array_de_Campos_1 As String = "?, ?, ?,"
        Dim Array_de_Campos_2 As String = " ?, ?"
        Dim Array_de_campos As String = Array_de_Campos_1 & Array_de_Campos_2
        Dim SQL = "INSERT INTO tb03SuperCategoriaProdutos (" & Array_de_Nomes & ") VALUES (" & Array_de_campos & ")"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' OleDb binds "?" placeholders by position and ignores these names, so the five Add calls
        ' must stay in the same order as the column list. A Nothing name or comment is stored as
        ' an empty string.
        Cmd.Parameters.AddWithValue("@Numeracao", Codigo_novo)
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", Codigo_Inteiro)
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        Cmd.Parameters.AddWithValue("@Expira", Expira50)
        Try
            ' The INSERT runs through ExecuteReader. Finally closes the connection even when the
            ' insert throws, and the new code is returned only if no exception occurred.
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        Finally
            Conn.Close()
        End Try
        Return Codigo_Inteiro
    End Function
    ''' <summary>
    ''' Returns True only when exactly one row has the given code. An unknown code gives 0 affected
    ''' rows and returns False, and so would duplicate codes.
    ''' </summary>
    Public Function ACTUALIZAR(ByVal CodigoCategoria50 As String, ByVal Designacao50 As String, ByVal Comentario50 As String, ByVal Expira50 As Boolean) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL1 = "UPDATE tb03SuperCategoriaProdutos SET Designacao = ?, Comentario = ?, Expira = ? WHERE CodigoSuperCategoriaProduto = ?"
        Cmd.CommandText = SQL1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        Cmd.Parameters.AddWithValue("@Expira", Expira50)
        ' The code goes last because its placeholder is the last one, in the WHERE clause, and
        ' binding is by position.
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", If(CodigoCategoria50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        ' RecordsAffected is read while the connection is still open, before Conn.Close on the
        ' next line.
        Dim Linhas_afectadas As Integer = Reader.RecordsAffected
        Conn.Close()
        If Linhas_afectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks the row as deleted instead of removing it, so the row remains visible to
    ''' Busca_uma_Categoria, BUSCAR_NOME_DE_CATEGORIA and the other lookups that do not filter on
    ''' Excluido. Returns True only when exactly one row was updated.
    ''' </summary>
    Public Function EXCLUIR(ByVal CodigoCategoria50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim filtro20 As String = " WHERE CodigoSuperCategoriaProduto = ?"
        Dim SQL1 = "UPDATE tb03SuperCategoriaProdutos SET Excluido = True" & filtro20 & ""
        Cmd.CommandText = SQL1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", If(CodigoCategoria50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        Dim Linhas_afectadas As Integer = Reader.RecordsAffected
        Conn.Close()
        If Linhas_afectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the first row with the given code, including logically deleted ones, and
    ''' Foi_Excluido shows which. If no row matches, Read returns False and the first GetString
    ''' raises an exception. That exception reaches the caller after Finally has closed the
    ''' connection.
    ''' </summary>
    Public Function Busca_uma_Categoria(ByVal CodigoCategoria50 As String) As ProdutoSuperCategoria22
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL = "SELECT CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido FROM tb03SuperCategoriaProdutos WHERE CodigoSuperCategoriaProduto = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", If(CodigoCategoria50, ""))
        Try
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader
            Reader.Read()
            ' A new instance is built rather than filling Me, so the caller's object is left
            ' unchanged. Numeracao stays 0 here.
            Dim Linha_de_Valor_De_Lista_De_Grupos_me_Respeita As New ProdutoSuperCategoria22(Me.String_de_conexao_local80)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Codigo_da_super_Categoria = Reader.GetString(0)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Designacao = Reader.GetString(1)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Comentario = Reader.GetString(2)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Expira = Reader.GetBoolean(3)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Foi_Excluido = Reader.GetBoolean(4)
            Return Linha_de_Valor_De_Lista_De_Grupos_me_Respeita
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists non-deleted super-categories sorted by Designacao. An empty result gives an empty
    ''' list, not Nothing.
    ''' </summary>
    Public Function Listar_Todas_Categorias() As List(Of ProdutoSuperCategoria22)
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim Arr_conmpos As String = "CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido"
        Dim SQL = "SELECT " & Arr_conmpos & " FROM tb03SuperCategoriaProdutos where Excluido = False ORDER BY Designacao"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        Dim lista_de_Grupos_me_Respeita As New List(Of ProdutoSuperCategoria22)
        ' A position counter, not the stored key. For three rows the items get 1, 2 and 3 in
        ' alphabetical order of Designacao.
        Dim Numeracao As Integer = 1
        While Reader.Read
            Dim Linha_de_Valor_De_Lista_De_Grupos_me_Respeita As New ProdutoSuperCategoria22(Me.String_de_conexao_local80)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Numeracao = Numeracao
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Codigo_da_super_Categoria = Reader.GetString(0)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Designacao = Reader.GetString(1)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Comentario = Reader.GetString(2)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Expira = Reader.GetBoolean(3)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Foi_Excluido = Reader.GetBoolean(4)
            Numeracao = Numeracao + 1
            lista_de_Grupos_me_Respeita.Add(Linha_de_Valor_De_Lista_De_Grupos_me_Respeita)
        End While
        Conn.Close()
        Return lista_de_Grupos_me_Respeita
    End Function
    ''' <summary>
    ''' Same mapping as Listar_Todas_Categorias, restricted to names containing the filter text
    ''' anywhere.
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(ByVal Filtro_Nome50 As String) As List(Of ProdutoSuperCategoria22)
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim filtro20 As String = " WHERE Designacao LIKE ? AND Excluido = False"
        Dim Arr_conmpos As String = "CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido"
        Dim SQL = "SELECT " & Arr_conmpos & " FROM tb03SuperCategoriaProdutos" & filtro20 & " ORDER BY Designacao"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' Wrapping the filter in "%" on both sides makes LIKE match a substring, so "ali" matches
        ' "Alimentos" if the database compares case-insensitively. A Nothing filter concatenates
        ' to "%%", which matches every non-deleted row.
        Cmd.Parameters.AddWithValue("@Designacao", "%" & Filtro_Nome50 & "%")
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        Dim lista_de_Grupos_me_Respeita As New List(Of ProdutoSuperCategoria22)
        Dim Numeracao As Integer = 1
        While Reader.Read
            Dim Linha_de_Valor_De_Lista_De_Grupos_me_Respeita As New ProdutoSuperCategoria22(Me.String_de_conexao_local80)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Numeracao = Numeracao
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Codigo_da_super_Categoria = Reader.GetString(0)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Designacao = Reader.GetString(1)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Comentario = Reader.GetString(2)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Expira = Reader.GetBoolean(3)
            Linha_de_Valor_De_Lista_De_Grupos_me_Respeita.Foi_Excluido = Reader.GetBoolean(4)
            Numeracao = Numeracao + 1
            lista_de_Grupos_me_Respeita.Add(Linha_de_Valor_De_Lista_De_Grupos_me_Respeita)
        End While
        Conn.Close()
        Return lista_de_Grupos_me_Respeita
    End Function
    ''' <summary>
    ''' Returns the Designacao of the first row with this code, deleted or not. A missing code makes
    ''' GetString throw after Read returns False, and the connection is still closed by Finally.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_CATEGORIA(ByVal CodigoCategoria50 As String) As String
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL = "SELECT Designacao FROM tb03SuperCategoriaProdutos WHERE CodigoSuperCategoriaProduto = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", If(CodigoCategoria50, ""))
        Try
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader
            Reader.Read()
            Dim Nome_da_categoria50 As String = Reader.GetString(0)
            Return Nome_da_categoria50
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Checks whether another row, deleted rows included, already has this exact name. Rows with
    ''' the given code are excluded so an edited record does not count itself. For example, renaming
    ''' "07" to a name held only by "07" gives a count of 0 and returns False.
    ''' </summary>
    Public Function JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME11(ByVal CodigoSuperCategoria50 As String, ByVal Designacao_dacategoria50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim filtro3 As String = " WHERE Designacao = ? AND CodigoSuperCategoriaProduto <> ?"
        Dim SQL999 = "SELECT COUNT(Designacao) FROM tb03SuperCategoriaProdutos" & filtro3 & ""
        Cmd.CommandText = SQL999
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", If(CodigoSuperCategoria50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        ' COUNT always yields one row, so Read succeeds even when no name matches, and the count
        ' is 0.
        Reader.Read() : Dim Quantidade As Integer = Reader(0)
        Conn.Close() : Return Quantidade > 0
    End Function
    ''' <summary>
    ''' Counts rows in tb03CategoriaProdutos that reference the given super-category code, whether
    ''' or not those rows are marked deleted. Only the count is returned.
    ''' </summary>
    Public Function QUANTAS_CATEGORIAS_USAM_ESTA_SUPER_CATEGORIA_USAM_ESTA_CATEGORIA(ByVal Codigo_super_Categoria50 As String) As Integer
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL = "SELECT Count(CodigoSuperCategoriaProduto) FROM tb03CategoriaProdutos WHERE CodigoSuperCategoriaProduto = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@CodigoSuperCategoriaProduto", If(Codigo_super_Categoria50, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        Reader.Read()
        ' The integer count passes through a String variable and is converted back to Integer by
        ' the Return, so a count of 3 returns 3.
        Dim Quantidade As String = Reader.GetInt32(0)
        Conn.Close()
        Return Quantidade

    End Function

    ''' <summary>
    ''' Reverse of BUSCAR_NOME_DE_CATEGORIA: it finds the code by exact name. If several rows share
    ''' the name, the first one read wins. Deleted rows are included.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_CATEGORIA(ByVal DesignacaoCategoria50 As String) As String
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL = "SELECT CodigoSuperCategoriaProduto FROM tb03SuperCategoriaProdutos WHERE Designacao = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(DesignacaoCategoria50, ""))
        Try
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader
            Reader.Read()
            Dim Codigo_da_categoria50 As String = Reader.GetString(0)
            Return Codigo_da_categoria50
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the Expira flag by exact Designacao, not by code, taking the first matching row. An
    ''' unknown name makes GetBoolean throw once Read has returned False.
    ''' </summary>
    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(ByVal Designacao_dacategoria50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL = "SELECT Expira FROM tb03SuperCategoriaProdutos WHERE Designacao = ?"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        Try
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader
            Reader.Read()
            Dim Expira_50 As Boolean = Reader.GetBoolean(0)
            Return Expira_50
        Finally
            Conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Names only, from non-deleted rows in alphabetical order, as Listar_Todas_Categorias returns
    ''' them but without building row objects.
    ''' </summary>
    Public Function LISTAR_NOME_DE_SUPER_CATEGORIA() As List(Of String)
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim SQL = "SELECT Designacao FROM tb03SuperCategoriaProdutos WHERE Excluido = False ORDER BY Designacao"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        Dim lista_de_Grupos_me_Respeita As New List(Of String)
        Dim Designacao50 As String
        While Reader.Read
            Designacao50 = Reader.GetString(0)
            lista_de_Grupos_me_Respeita.Add(Designacao50)
        End While
        Conn.Close()
        Return lista_de_Grupos_me_Respeita
    End Function
End Class
