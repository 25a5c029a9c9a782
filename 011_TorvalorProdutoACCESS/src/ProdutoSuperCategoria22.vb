' Reads and writes product super-category rows in the OLE DB table tb03SuperCategoriaProdutos.
' Each instance is both a record, through its public properties, and a gateway that keeps a
' connection string. Every query method opens its own connection, runs one command and closes it,
' so calls share no state beyond that string. EXCLUIR does not remove rows; it sets the Excluido
' flag, which the list methods filter out and the single-row lookups do not. Placeholders are
' positional "?" marks, bound in the order the parameters are added, so the AddWithValue order in
' each method must match the marks' order in its SQL text.
Imports System.Data.OleDb

Public Class ProdutoSuperCategoria22

    ''' <summary>
    ''' Not read from the Numeracao column: the list methods set it to the 1-based position of the
    ''' row in their sorted result, and Busca_uma_Categoria leaves it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property Codigo_da_super_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    ''' <summary>
    ''' Mirrors the Excluido column, the soft-delete flag set by EXCLUIR.
    ''' </summary>
    Public Property Foi_Excluido As Boolean

    ''' <summary>
    ''' Every method builds a fresh OleDbConnection from this value, and objects returned by lookups
    ''' get the same value so they can run further queries.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Only stores the connection string; no database work happens until a method is called.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Inserts a new row and returns its generated text code, which callers use as the key for the
    ''' update, delete and lookup methods.
    ''' </summary>
    Public Function ADICIONAR1(Designacao50 As String, Comentario50 As String, Expira50 As Boolean) As String

        ' The next number comes from Buscas.BUSCAR_NOVA_NUMERACAO, given this table and column by
        ' name; this method adds nothing to the value it returns.
        Dim Codigo_de_produto As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03SuperCategoriaProdutos", "Numeracao")
        ' The code is the number with a single "0" in front, not padded to a fixed width: 7
        ' becomes "07" and 12 becomes "012".
        Dim CODIGO_TIPO_SERVICO As String = "0" & Codigo_de_produto

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader

        Dim Campos As String = "Numeracao, CodigoSuperCategoriaProduto, Designacao, Comentario, Expira"
        ' Numeracao and the code are written into the SQL as literals, and only Designacao and
        ' Comentario use "?" marks, so exactly two parameters follow, in that order.
        Dim Valores As String = Codigo_de_produto & ", '" & CODIGO_TIPO_SERVICO & "', ?,"
        ' Concatenating the Boolean writes the text True or False into the SQL, the same literal
        ' form that EXCLUIR and the list queries use for Excluido.
        Dim Valores2 As String = " ?, " & Expira50 & ""
        Dim Valores_TOT As String = Valores & Valores2
        Dim Sql_Command As String = "INSERT INTO tb03SuperCategoriaProdutos (" & Campos & ") VALUES (" & Valores_TOT & ")"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        ' If(x, "") turns a Nothing argument into an empty string, so the column gets "" rather
        ' than a null parameter.
        Sql_CMDOLEDB.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Sql_CMDOLEDB.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        Try
            ' The reader is not consumed. The Finally closes the connection even when the insert
            ' fails, and in that case the exception propagates and no code is returned.
            CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()
        Finally
            Sql_CONNectionOLEDB.Close()
        End Try

        Return CODIGO_TIPO_SERVICO
    End Function
    ''' <summary>
    ''' Rewrites the name, comment and expiry flag of the row with the given code, and reports True
    ''' only when exactly one row changed.
    ''' </summary>
    Public Function ACTUALIZAR(CodigoCategoria50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean) As Boolean

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        ' Three marks, bound below in the order Designacao, Comentario, Codigo; Expira is inlined
        ' as a literal.
        Dim Sql_Command As String = "UPDATE tb03SuperCategoriaProdutos SET Designacao = ?, Comentario = ?, Expira = " & Expira50 & " WHERE CodigoSuperCategoriaProduto = ?"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Sql_CMDOLEDB.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        Sql_CMDOLEDB.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()
        ' RecordsAffected gives the row count of the UPDATE. An unknown code gives 0, and several
        ' rows sharing the code give 2 or more; both yield False even though, in the second case,
        ' rows were changed.
        Dim Operacao_Efectuadas As Integer = CliendeDadosBD.RecordsAffected

        Sql_CONNectionOLEDB.Close()

        If Operacao_Efectuadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table with Excluido = True, so lookups by code or name
    ''' still find it, while the three list methods hide it.
    ''' </summary>
    Public Function EXCLUIR(CodigoCategoria50 As String) As Boolean

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim CondicoesDeFiltragem As String = " WHERE CodigoSuperCategoriaProduto = ?"
        Dim Sql_Command As String = "UPDATE tb03SuperCategoriaProdutos SET Excluido = True" & CondicoesDeFiltragem & ""

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()
        ' As in ACTUALIZAR, only a count of exactly 1 returns True. An already-excluded row is
        ' still matched and counted.
        Dim Operacao_Efectuadas As Integer = CliendeDadosBD.RecordsAffected

        Sql_CONNectionOLEDB.Close()

        If Operacao_Efectuadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads one row by code, including excluded rows. The result of Read is not checked, so a code
    ''' with no row surfaces as an exception from the Get calls rather than as Nothing.
    ''' </summary>
    Public Function Busca_uma_Categoria(CodigoCategoria50 As String) As ProdutoSuperCategoria22

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim Sql_Command As String = "SELECT CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido FROM tb03SuperCategoriaProdutos " &
                                    "WHERE CodigoSuperCategoriaProduto = ?"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        Try
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

        CliendeDadosBD.Read()

        ' Ordinals 0 to 4 follow the SELECT column order, so changing that list means changing
        ' these indexes too.
        Dim Categoria As ProdutoSuperCategoria22 = New ProdutoSuperCategoria22(String_de_conexao_local80) With {
                        .Codigo_da_super_Categoria = CliendeDadosBD.GetString(0),
                        .Designacao = CliendeDadosBD.GetString(1),
                        .Comentario = CliendeDadosBD.GetString(2),
                        .Expira = CliendeDadosBD.GetBoolean(3),
                        .Foi_Excluido = CliendeDadosBD.GetBoolean(4)
        }

        Return Categoria
        Finally
            Sql_CONNectionOLEDB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns every non-excluded super-category ordered by Designacao.
    ''' </summary>
    Public Function Listar_Todas_Categorias() As List(Of ProdutoSuperCategoria22)

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim CAMPOS_PEDIDOS_4_LISTAGEM As String = "CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido"
        Dim Sql_Command As String = "SELECT " & CAMPOS_PEDIDOS_4_LISTAGEM & " FROM tb03SuperCategoriaProdutos where Excluido = False ORDER BY Designacao"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

        Dim Lista_de_Categorias As List(Of ProdutoSuperCategoria22) = New List(Of ProdutoSuperCategoria22)

        ' Cont numbers the rows in sort order: three rows get Numeracao 1, 2 and 3 whatever their
        ' stored numbers are.
        Dim Cont As Integer = 1
        Do While CliendeDadosBD.Read()

            Dim Categoria As ProdutoSuperCategoria22 = New ProdutoSuperCategoria22(String_de_conexao_local80) With {
                        .Numeracao = Cont,
                        .Codigo_da_super_Categoria = CliendeDadosBD.GetString(0),
                        .Designacao = CliendeDadosBD.GetString(1),
                        .Comentario = CliendeDadosBD.GetString(2),
                        .Expira = CliendeDadosBD.GetBoolean(3),
                        .Foi_Excluido = CliendeDadosBD.GetBoolean(4)
        }
            Cont = Cont + 1
            Lista_de_Categorias.Add(Categoria)
        Loop

        Sql_CONNectionOLEDB.Close()

        Return Lista_de_Categorias
    End Function

    ''' <summary>
    ''' Same result shape as Listar_Todas_Categorias, narrowed to designations that contain the
    ''' filter text.
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(Filtro_Nome50 As String) As List(Of ProdutoSuperCategoria22)

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim CondicoesDeFiltragem As String = " WHERE Designacao LIKE ? AND Excluido = False"
        Dim CAMPOS_PEDIDOS_4_LISTAGEM As String = "CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido"
        Dim Sql_Command As String = "SELECT " & CAMPOS_PEDIDOS_4_LISTAGEM & " FROM tb03SuperCategoriaProdutos" & CondicoesDeFiltragem & " ORDER BY Designacao"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        ' Wrapping the filter in % makes it a contains-match, so "lat" becomes "%lat%". An empty
        ' string or Nothing gives "%%", because & treats Nothing as empty text, and that returns
        ' every non-excluded row.
        Sql_CMDOLEDB.Parameters.AddWithValue("@Filtro", "%" & Filtro_Nome50 & "%")
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

        Dim Lista_de_Categorias As List(Of ProdutoSuperCategoria22) = New List(Of ProdutoSuperCategoria22)

        Dim Cont As Integer = 1
        Do While CliendeDadosBD.Read()

            Dim Categoria As ProdutoSuperCategoria22 = New ProdutoSuperCategoria22(String_de_conexao_local80) With {
                        .Numeracao = Cont,
                        .Codigo_da_super_Categoria = CliendeDadosBD.GetString(0),
                        .Designacao = CliendeDadosBD.GetString(1),
                        .Comentario = CliendeDadosBD.GetString(2),
                        .Expira = CliendeDadosBD.GetBoolean(3),
                        .Foi_Excluido = CliendeDadosBD.GetBoolean(4)
        }
            Cont = Cont + 1
            Lista_de_Categorias.Add(Categoria)
        Loop

        Sql_CONNectionOLEDB.Close()

        Return Lista_de_Categorias
    End Function

    ''' <summary>
    ''' Returns only the designation for a code, excluded rows included. A missing code throws from
    ''' GetString, because the result of Read is not checked.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim Sql_Command As String = "SELECT Designacao FROM tb03SuperCategoriaProdutos WHERE CodigoSuperCategoriaProduto = ?"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        Try
            CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

            CliendeDadosBD.Read()

            Dim Nome_Categoria As String = CliendeDadosBD.GetString(0)

            Return Nome_Categoria
        Finally
            Sql_CONNectionOLEDB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reports whether another row already uses this designation. Rows whose code equals the one
    ''' passed in are left out, so while a category is being edited its own current name does not
    ''' count against it. Excluded rows are counted too.
    ''' </summary>
    Public Function JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME11(CodigoSuperCategoria50 As String, Designacao_dacategoria50 As String) As Boolean

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        ' Bound in order: the designation first, then the code to leave out.
        Dim CondicoesDeFiltragem As String = " WHERE Designacao = ? AND CodigoSuperCategoriaProduto <> ?"
        Dim Sql_Command As String = "SELECT COUNT(Designacao) FROM tb03SuperCategoriaProdutos" & CondicoesDeFiltragem & ""

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        Sql_CMDOLEDB.Parameters.AddWithValue("@Codigo", If(CodigoSuperCategoria50, ""))
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

        CliendeDadosBD.Read()

        ' COUNT always returns one row, so Read succeeds even when nothing matches, and the result
        ' is then 0.
        Dim Contagem As Integer = CInt(CliendeDadosBD.Item(0))
        Sql_CONNectionOLEDB.Close()

        Return Contagem > 0
    End Function

    ''' <summary>
    ''' Counts rows in tb03CategoriaProdutos, not in the super-category table, whose
    ''' CodigoSuperCategoriaProduto equals the given code. Excluded categories are not filtered out.
    ''' </summary>
    Public Function QUANTAS_CATEGORIAS_USAM_ESTA_SUPER_CATEGORIA_USAM_ESTA_CATEGORIA(Codigo_super_Categoria50 As String) As Integer

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim Sql_Command As String = "SELECT Count(CodigoSuperCategoriaProduto) FROM tb03CategoriaProdutos WHERE CodigoSuperCategoriaProduto = ?"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Codigo", If(Codigo_super_Categoria50, ""))
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()
        CliendeDadosBD.Read()
        ' GetInt32 expects the provider to return COUNT as a 32-bit integer. The value is held in
        ' a String and converted back by CInt on return.
        Dim Contagem As String = CliendeDadosBD.GetInt32(0)
        Sql_CONNectionOLEDB.Close()

        Return CInt(Contagem)
    End Function

    ''' <summary>
    ''' Reverse of BUSCAR_NOME_DE_CATEGORIA: looks up the code by exact designation, excluded rows
    ''' included. When several rows share the name, the code of whichever row the reader returns
    ''' first is used.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_CATEGORIA(DesignacaoCategoria50 As String) As String

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim Sql_Command As String = "SELECT CodigoSuperCategoriaProduto FROM tb03SuperCategoriaProdutos WHERE Designacao = ?"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Designacao", If(DesignacaoCategoria50, ""))
        Try
            CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

            CliendeDadosBD.Read()

            Dim Codigo_Categoria As String = CliendeDadosBD.GetString(0)

            Return Codigo_Categoria
        Finally
            Sql_CONNectionOLEDB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the Expira flag by exact designation rather than by code. It has the same first-row
    ''' and no-match behaviour as BUSCAR_CODIGO_DE_CATEGORIA.
    ''' </summary>
    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim Sql_Command As String = "SELECT Expira FROM tb03SuperCategoriaProdutos WHERE Designacao = ?"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        Sql_CMDOLEDB.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        Try
            CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

            CliendeDadosBD.Read()

            Dim Expira As Boolean = CliendeDadosBD.GetBoolean(0)

            Return Expira
        Finally
            Sql_CONNectionOLEDB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns only the names of non-excluded super-categories, sorted, with no codes. These names
    ''' are in the form that BUSCAR_CODIGO_DE_CATEGORIA and ESTE_TIPO_DE_PRODUTO_EXPIRA accept.
    ''' </summary>
    Public Function LISTAR_NOME_DE_SUPER_CATEGORIA() As List(Of String)

        Dim Sql_CONNectionOLEDB As OleDbConnection = New OleDbConnection()
        Dim Sql_CMDOLEDB As OleDbCommand = New OleDbCommand

        Sql_CONNectionOLEDB.ConnectionString = String_de_conexao_local80
        Sql_CONNectionOLEDB.Open()

        Dim CliendeDadosBD As OleDbDataReader
        Dim Sql_Command As String = "SELECT Designacao FROM tb03SuperCategoriaProdutos WHERE Excluido = False ORDER BY Designacao"

        Sql_CMDOLEDB.CommandText = Sql_Command
        Sql_CMDOLEDB.CommandType = CommandType.Text
        Sql_CMDOLEDB.Connection = Sql_CONNectionOLEDB
        CliendeDadosBD = Sql_CMDOLEDB.ExecuteReader()

        Dim Lista_producao As List(Of String) = New List(Of String)
        Dim Nome_super_categoria As String = ""
        Do While CliendeDadosBD.Read()
            Nome_super_categoria = CliendeDadosBD.GetString(0)

            Lista_producao.Add(Nome_super_categoria)
        Loop

        Sql_CONNectionOLEDB.Close()

        Return Lista_producao
    End Function
End Class
