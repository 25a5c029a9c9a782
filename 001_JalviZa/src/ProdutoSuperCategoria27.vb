' Reads and writes product super categories in the OLE DB table tb03SuperCategoriaProdutos. The
' constructor stores a connection string; each method opens its own connection with it, runs one
' command, reads the result through an OleDbDataReader, then closes the connection. Parameters are
' positional "?" markers, so they bind in the order they are added. Deletion only sets the
' Excluido flag, and the two listing methods and the name list leave flagged rows out. Objects
' built from query rows get the same connection string, so they can call these methods themselves.
Imports System.Data.OleDb
Imports Torvalor.Buscas
Public Class ProdutoSuperCategoria27
    Public Property Numeracao As Integer
    Public Property Codigo_da_super_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    Public Property Foi_Excluido As Boolean
    ''' <summary>
    ''' Set only by the constructor and read by every method. It is passed on to each object a query
    ''' builds.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    Public Function ADICIONAR1(Designacao50 As String,
                                   Comentario50 As String,
                                   Expira50 As Boolean) As String
        ' This local hides the Numeracao property of the object. It holds the number that
        ' BUSCAR_NOVA_NUMERACAO returns for the Numeracao column of this table.
        Dim Numeracao As Integer = BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03SuperCategoriaProdutos", "Numeracao")
        '#################################################
        Dim Nova_numeracao As String = "0" & Numeracao
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim Campos_e_valores_sum As String = "Numeracao, CodigoSuperCategoriaProduto, Designacao, Comentario, Expira"
        ' Numeracao and the code are written straight into the SQL text. Only Designacao and
        ' Comentario go through the two "?" markers.
        Dim Campos_e_valores_sum00 As String = Numeracao & ", '" & Nova_numeracao & "', ?,"
        ' Expira50 is joined as a Boolean, so the SQL gets the literal True or False.
        Dim Campos_e_valores_sum11 As String = " ?, " & Expira50
        Dim Campos_e_valores_sum33 As String = Campos_e_valores_sum00 & Campos_e_valores_sum11
        Dim sqla As String = "INSERT INTO tb03SuperCategoriaProdutos (" & Campos_e_valores_sum & ") VALUES (" & Campos_e_valores_sum33 & ")"
        OleDbCommand1.CommandText = (sqla)
        ' OLE DB ignores the "@" names and binds by position, so Designacao must be added before
        ' Comentario. If() turns Nothing into an empty string.
        OleDbCommand1.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        OleDbCommand1.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        ' The INSERT runs through ExecuteReader. The Finally block closes the connection even when
        ' the insert throws.
        Try
            OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        Finally
            OleDbConnection1.Close()
        End Try

        '#################################################
        Return Nova_numeracao

    End Function
    ''' <summary>
    ''' Changes the designation, comment and Expira flag of the row whose code matches. It returns
    ''' True only when exactly one row was updated.
    ''' </summary>
    Public Function ACTUALIZAR(CodigoCategoria50 As String,
                                   Designacao50 As String,
                                   Comentario50 As String,
                                   Expira50 As Boolean) As Boolean
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################

        Dim sqla1 As String = "UPDATE tb03SuperCategoriaProdutos" _
& " SET Designacao = ?, Comentario = ?, Expira = " & Expira50 _
& " WHERE CodigoSuperCategoriaProduto = ?"
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        OleDbCommand1.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        OleDbCommand1.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        ' RecordsAffected counts the rows the UPDATE changed. The result is 0 when the code is not
        ' found and above 1 when the code appears on more than one row; either case returns False.
        Dim Quantas_foram_Actualizadas As Integer = OleDbDataReader1.RecordsAffected
        OleDbConnection1.Close()
        If Quantas_foram_Actualizadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Marks the category as deleted but keeps the row. Busca_uma_Categoria and the lookups by code
    ''' or name still find it. The two listing methods and LISTAR_NOME_DE_SUPER_CATEGORIA skip it.
    ''' </summary>
    Public Function EXCLUIR(CodigoCategoria50 As String) As Boolean
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim FILTRO As String = " WHERE CodigoSuperCategoriaProduto = ?"
        Dim sqla1 As String = "UPDATE tb03SuperCategoriaProdutos" _
& " SET Excluido = True" & FILTRO & ""
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        Dim Quantas_foram_Actualizadas As Integer = OleDbDataReader1.RecordsAffected
        OleDbConnection1.Close()
        ' As in ACTUALIZAR, True means exactly one row was flagged.
        If Quantas_foram_Actualizadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Loads one category by code, whether or not it is flagged as deleted. Numeracao is left at 0.
    ''' When no row matches, the GetString call throws, and the exception passes to the caller after
    ''' Finally closes the connection.
    ''' </summary>
    Public Function Busca_uma_Categoria(CodigoCategoria50 As String) As ProdutoSuperCategoria27
        '####################################################
        Dim OleDbConnection1 As New OleDbConnection()
        Try
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################


        Dim sqla1 As String = "SELECT CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido" _
& " FROM " _
& "tb03SuperCategoriaProdutos" _
& " WHERE" _
& " CodigoSuperCategoriaProduto = ?"
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        '#####################################################
        ' a leitura efectiva está aqui SQL#################
        OleDbDataReader1.Read()
        Dim ProdutoSuperCategoria As New ProdutoSuperCategoria27(String_de_conexao_local80)

        ' The column indexes follow the order of the SELECT list: code, designation, comment,
        ' Expira, Excluido.
        ProdutoSuperCategoria.Codigo_da_super_Categoria = OleDbDataReader1.GetString(0)
        ProdutoSuperCategoria.Designacao = OleDbDataReader1.GetString(1)
        ProdutoSuperCategoria.Comentario = OleDbDataReader1.GetString(2)
        ProdutoSuperCategoria.Expira = OleDbDataReader1.GetBoolean(3)
        ProdutoSuperCategoria.Foi_Excluido = OleDbDataReader1.GetBoolean(4)


        '#####################################################
        Return ProdutoSuperCategoria
        Finally
            OleDbConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the categories that are not deleted, sorted by designation.
    ''' </summary>
    Public Function Listar_Todas_Categorias() As List(Of ProdutoSuperCategoria27)
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim Campos_solicitados_tudo As String = "CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido"
        Dim sqla1 As String = "SELECT " & Campos_solicitados_tudo _
                   & " FROM " _
                   & "tb03SuperCategoriaProdutos" _
                   & " where Excluido = False" _
                   & " ORDER BY Designacao"
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()

        Dim ListarTodasCategorias As New List(Of ProdutoSuperCategoria27)
        ' Numeracao is the position in this sorted result, not a stored value. The third row read
        ' gets 3, and the numbers change when rows are added or deleted.
        Dim Numeraca__ As Integer = 1
        Do While OleDbDataReader1.Read()
            Dim ProdutoSuperCategoria As New ProdutoSuperCategoria27(String_de_conexao_local80)
            ProdutoSuperCategoria.Numeracao = Numeraca__
            ProdutoSuperCategoria.Codigo_da_super_Categoria = OleDbDataReader1.GetString(0)
            ProdutoSuperCategoria.Designacao = OleDbDataReader1.GetString(1)
            ProdutoSuperCategoria.Comentario = OleDbDataReader1.GetString(2)
            ProdutoSuperCategoria.Expira = OleDbDataReader1.GetBoolean(3)
            ProdutoSuperCategoria.Foi_Excluido = OleDbDataReader1.GetBoolean(4)
            Numeraca__ += 1
            ListarTodasCategorias.Add(ProdutoSuperCategoria)
        Loop
        OleDbConnection1.Close()
        Return ListarTodasCategorias

    End Function
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(Filtro_Nome50 As String) As List(Of ProdutoSuperCategoria27)
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim Filtro As String = " WHERE Designacao LIKE ? AND Excluido = False"
        Dim Campos_solicitados_tudo As String = "CodigoSuperCategoriaProduto, Designacao, Comentario, Expira, Excluido"
        Dim sqla1 As String = "SELECT " & Campos_solicitados_tudo _
& " FROM " _
& "tb03SuperCategoriaProdutos" & Filtro _
& " ORDER BY Designacao"
        OleDbCommand1.CommandText = (sqla1)
        ' The text is wrapped in "%" wildcards, so any designation containing it matches: "bebi"
        ' becomes "%bebi%". A Nothing filter gives "%%", which matches every row that is not
        ' deleted.
        OleDbCommand1.Parameters.AddWithValue("@Filtro", "%" & Filtro_Nome50 & "%")
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()

        Dim ListarTodasCategorias As New List(Of ProdutoSuperCategoria27)
        ' Numbering starts at 1 for each call, as in Listar_Todas_Categorias.
        Dim Numeraca__ As Integer = 1
        Do While OleDbDataReader1.Read()
            Dim ProdutoSuperCategoria As New ProdutoSuperCategoria27(String_de_conexao_local80)
            ProdutoSuperCategoria.Numeracao = Numeraca__
            ProdutoSuperCategoria.Codigo_da_super_Categoria = OleDbDataReader1.GetString(0)
            ProdutoSuperCategoria.Designacao = OleDbDataReader1.GetString(1)
            ProdutoSuperCategoria.Comentario = OleDbDataReader1.GetString(2)
            ProdutoSuperCategoria.Expira = OleDbDataReader1.GetBoolean(3)
            ProdutoSuperCategoria.Foi_Excluido = OleDbDataReader1.GetBoolean(4)
            Numeraca__ += 1
            ListarTodasCategorias.Add(ProdutoSuperCategoria)
        Loop
        OleDbConnection1.Close()
        Return ListarTodasCategorias

    End Function
    ''' <summary>
    ''' Returns the designation for a code, including rows flagged as deleted. With no match,
    ''' GetString throws and Finally still closes the connection.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String
        '####################################################
        Dim OleDbConnection1 As New OleDbConnection()
        Try
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################


        Dim sqla1 As String = "SELECT Designacao" _
& " FROM " _
& "tb03SuperCategoriaProdutos" _
& " WHERE" _
& " CodigoSuperCategoriaProduto = ?"
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Codigo", If(CodigoCategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        '#####################################################
        ' a leitura efectiva está aqui SQL#################
        OleDbDataReader1.Read()


        Dim Nome_da_categoria As String = OleDbDataReader1.GetString(0)


        '#####################################################
        Return Nome_da_categoria
        Finally
            OleDbConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Counts the rows with this designation, leaving out the row with the given code. This lets a
    ''' record keep its own name while being edited. Example: if code "01" is named "Bebidas",
    ''' checking ("01", "Bebidas") counts 0 and returns False, while ("02", "Bebidas") counts 1 and
    ''' returns True. Rows flagged as deleted are counted too.
    ''' </summary>
    Public Function JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME11(CodigoSuperCategoria50 As String, Designacao_dacategoria50 As String) As Boolean
        Dim Retorno_Verificacao_Nome As Integer
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim FILTRO22 As String = " WHERE Designacao = ? AND CodigoSuperCategoriaProduto <> ?"

        Dim sqla1 As String = "SELECT COUNT(Designacao)" _
& " FROM " _
& "tb03SuperCategoriaProdutos" & FILTRO22 & ""


        OleDbCommand1.CommandText = (sqla1)
        ' The designation is added first and the code second, to match the order of the markers in
        ' FILTRO22.
        OleDbCommand1.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        OleDbCommand1.Parameters.AddWithValue("@Codigo", If(CodigoSuperCategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()

        OleDbDataReader1.Read()
        ' The reader returns the COUNT as an Object, which is converted to Integer here.
        Retorno_Verificacao_Nome = OleDbDataReader1(0)
        OleDbConnection1.Close()
        If Retorno_Verificacao_Nome > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Counts the rows in tb03CategoriaProdutos that point to this super category code. The result
    ''' is zero when none do.
    ''' </summary>
    Public Function QUANTAS_CATEGORIAS_USAM_ESTA_SUPER_CATEGORIA_USAM_ESTA_CATEGORIA(Codigo_super_Categoria50 As String) As Integer
        Dim Retorno_Quantidade As String
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim sqla1 As String = "SELECT Count(CodigoSuperCategoriaProduto)" _
        & " FROM tb03CategoriaProdutos WHERE CodigoSuperCategoriaProduto = ?"
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Codigo", If(Codigo_super_Categoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        OleDbDataReader1.Read()
        ' The count is stored in a String variable and converted back to Integer on return, so 3
        ' goes through "3" and comes back as 3.
        Retorno_Quantidade = OleDbDataReader1.GetInt32(0)
        OleDbConnection1.Close()
        Return Retorno_Quantidade


    End Function
    ''' <summary>
    ''' Finds a code from a designation, with no Excluido filter. If several rows share the name,
    ''' the code of the first row read is returned. With no match, GetString throws after the failed
    ''' Read.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_CATEGORIA(DesignacaoCategoria50 As String) As String
        '####################################################
        Dim OleDbConnection1 As New OleDbConnection()
        Try
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################


        Dim sqla1 As String = "SELECT CodigoSuperCategoriaProduto" _
& " FROM " _
& "tb03SuperCategoriaProdutos" _
& " WHERE" _
& " Designacao = ?"


        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Designacao", If(DesignacaoCategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        '#####################################################
        ' a leitura efectiva está aqui SQL#################
        OleDbDataReader1.Read()

        Dim CodigoCategoria As String = OleDbDataReader1.GetString(0)

        '#####################################################
        Return CodigoCategoria
        Finally
            OleDbConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads the Expira flag of the first row with this designation, including rows flagged as
    ''' deleted. With no match, GetBoolean throws and Finally closes the connection.
    ''' </summary>
    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean
        '####################################################
        Dim OleDbConnection1 As New OleDbConnection()
        Try
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################


        Dim sqla1 As String = "SELECT Expira" _
& " FROM " _
& "tb03SuperCategoriaProdutos" _
& " WHERE" _
& " Designacao = ?"


        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()
        '#####################################################
        ' a leitura efectiva está aqui SQL#################
        OleDbDataReader1.Read()

        Dim Expiracao As Boolean = OleDbDataReader1.GetBoolean(0)

        '#####################################################
        Return Expiracao
        Finally
            OleDbConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns only the designations of categories that are not deleted, sorted alphabetically.
    ''' </summary>
    Public Function LISTAR_NOME_DE_SUPER_CATEGORIA() As List(Of String)
        Dim OleDbConnection1 As New OleDbConnection()
        Dim OleDbCommand1 As New OleDbCommand()

        OleDbConnection1.ConnectionString = String_de_conexao_local80
        'abrir a ligacao
        OleDbConnection1.Open()

        Dim OleDbDataReader1 As OleDbDataReader
        '################################################
        Dim sqla1 As String = "SELECT Designacao" _
        & " FROM " _
        & "tb03SuperCategoriaProdutos" _
& " WHERE Excluido = False" _
& " ORDER BY Designacao"
        OleDbCommand1.CommandText = (sqla1)
        OleDbCommand1.CommandType = CommandType.Text
        OleDbCommand1.Connection = OleDbConnection1
        OleDbDataReader1 = OleDbCommand1.ExecuteReader()

        Dim ListarTodasSuperCategorias As New List(Of String)
        Do While OleDbDataReader1.Read()

            ' Index 0 is Designacao, the only column selected.
            Dim Nome_Categoria As String = OleDbDataReader1.GetString(0)
            ListarTodasSuperCategorias.Add(Nome_Categoria)
        Loop
        OleDbConnection1.Close()
        Return ListarTodasSuperCategorias
    End Function
End Class
