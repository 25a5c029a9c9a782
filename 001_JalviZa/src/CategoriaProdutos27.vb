Imports System.Data.OleDb

''' <summary>
''' Holds one product category row together with a connection string. Instance methods read that
''' string, while the two shared methods take it as an argument. Each method opens its own
''' connection, runs one statement and closes the connection before returning.
''' </summary>
Public Class CategoriaProdutos27
    ''' <summary>
    ''' Only Listar_Todas_Categorias fills this, with the 1-based position of the row in the
    ''' returned list rather than the table's Numeracao column. Objects from Busca_uma_Categoria
    ''' keep 0.
    ''' </summary>
    Public Property Numeracao As Int32
    Public Property Codigo_Categoria As String
    Public Property Designacao As String
    Public Property Nome_Super_Categoria As String
    Public Property Codigo_Super_Categoria As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    Public Property Foi_Excluido As Boolean

    ''' <summary>
    ''' Set once by the constructor and used by every instance method. Objects built by the listing
    ''' methods get the same string, so they can call these methods themselves.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Takes the next number for the Numeracao column from BUSCAR_NOVA_NUMERACAO and derives the
    ''' category code from it. It inserts the row and returns that code. Codigo_categoria50 is
    ''' stored in CodigoSuperCategoriaProduto, so it names the parent super category.
    ''' </summary>
    Public Shared Function ADICIONAR(St50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_categoria50 As String) As String
        Dim Novo_Codigo_de_Categoria As Int32 = Torvalor.JalviZa.Buscar.BUSCAR_NOVA_NUMERACAO(St50, "tb03CategoriaProdutos", "Numeracao")
        ' The code is the number with one "0" in front, so its width follows the number. For
        ' example, 5 gives "05" and 12 gives "012".
        Dim CODIGO_DA_CATEGORIA As String = "0" & Novo_Codigo_de_Categoria

        Dim conl As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'conectar a base de dados
        conl.ConnectionString = St50
        conl.Open()

        Dim Campos As String = "Numeracao, CodigoCategoriaProduto, Designacao, Comentario, Expira, CodigoSuperCategoriaProduto"

        ' There are six placeholders over two strings, one for each name in Campos, and the six
        ' parameters below must match them.
        Dim Valores As String = "?, ?, ?,"
        Dim valores2 As String = " ?, ?, ?"

        Dim Valores_a_inserir As String = Valores & valores2

        Dim Query As String = "INSERT INTO tb03CategoriaProdutos (" & Campos & ") VALUES (" & Valores_a_inserir & ")"

        comm.CommandText = Query
        comm.CommandType = CommandType.Text
        ' OleDb binds "?" placeholders by position, not by name, so these AddWithValue calls must
        ' stay in the same order as Campos.
        comm.Parameters.AddWithValue("?", Novo_Codigo_de_Categoria)
        comm.Parameters.AddWithValue("?", CODIGO_DA_CATEGORIA)
        ' If(x, "") turns Nothing into an empty string, so every parameter has a value.
        comm.Parameters.AddWithValue("?", If(Designacao50, ""))
        comm.Parameters.AddWithValue("?", If(Comentario50, ""))
        comm.Parameters.AddWithValue("?", Expira50)
        comm.Parameters.AddWithValue("?", If(Codigo_categoria50, ""))
        comm.Connection = conl
        ' The INSERT is run through ExecuteReader; the reader has no rows and is never read.
        dr = comm.ExecuteReader
        conl.Close()

        Return CODIGO_DA_CATEGORIA
    End Function

    ''' <summary>
    ''' Looks a category up by its designation and returns the code of the first matching row, or
    ''' the literal "Vazio" when none matches. Rows marked Excluido are searched too. Designacao50
    ''' must not be Nothing, because Replace is called on it.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DESTA_CATEGORIA(St50 As String, Designacao50 As String) As String
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader
        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = St50
        CONL.Open()
        Dim query As String

        ' The name is placed in the SQL text with each single quote doubled. For example, D'Ouro
        ' becomes 'D''Ouro'.
        query = "SELECT CodigoCategoriaProduto FROM tb03CategoriaProdutos WHERE Designacao = '" & Designacao50.Replace("'", "''") & "'"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        If dr.Read() Then
            Dim Codigo As String = dr("CodigoCategoriaProduto").ToString()
            CONL.Close()
            Return Codigo
        Else
            CONL.Close()
            Return "Vazio"
        End If
    End Function


    ''' <summary>
    ''' Rewrites the designation, comment, expiry flag and parent super category of the row with
    ''' this code. It returns True only when exactly one row changed, so an unknown code gives
    ''' False.
    ''' </summary>
    Public Function ACTUALIZAR(CodigoCategoria50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_Super_categoria50 As String) As Boolean
        Dim conl As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'conectar a base de dados
        conl.ConnectionString = String_de_conexao_local80
        conl.Open()
        ' There are four SET placeholders followed by the WHERE placeholder, and the five
        ' parameters below are added in that order.
        Dim query As String = "UPDATE tb03CategoriaProdutos SET Designacao = ?, Comentario = ?, Expira = ?, CodigoSuperCategoriaProduto = ? WHERE CodigoCategoriaProduto = ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Parameters.AddWithValue("?", If(Designacao50, ""))
        comm.Parameters.AddWithValue("?", If(Comentario50, ""))
        comm.Parameters.AddWithValue("?", Expira50)
        comm.Parameters.AddWithValue("?", If(Codigo_Super_categoria50, ""))
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        comm.Connection = conl
        dr = comm.ExecuteReader
        ' For an UPDATE run through a reader, RecordsAffected holds the number of rows changed. It
        ' is read before the connection closes.
        Dim uscezu As Int32 = dr.RecordsAffected

        'fechar a conexao
        conl.Close()

        If uscezu = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Marks the row as deleted by setting Excluido instead of removing it. The listing methods
    ''' then hide it through their Excluido = False filters. Busca_uma_Categoria and
    ''' BUSCAR_NOME_DE_CATEGORIA still find it. Calling this again on the same code still returns
    ''' True, because the row still matches.
    ''' </summary>
    Public Function EXCLUIR(CodigoCategoria50 As String) As Boolean
        Dim conl As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'conectar a base de dados
        conl.ConnectionString = String_de_conexao_local80
        conl.Open()

        Dim where As String = " WHERE CodigoCategoriaProduto = ?"
        Dim query As String = "UPDATE tb03CategoriaProdutos SET Excluido = True" & where & ""

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        comm.Connection = conl
        dr = comm.ExecuteReader
        Dim uscezu As Int32 = dr.RecordsAffected

        'fechar a conexao
        conl.Close()

        If uscezu = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Joins the category to its super category through the equality in WHERE and fills a new
    ''' object from the first row. Deleted categories are returned as well, with Foi_Excluido set.
    ''' </summary>
    Public Function Busca_uma_Categoria(CodigoCategoria50 As String) As CategoriaProdutos27
        'Instanciar a base de dados
        Dim conl As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'conectar a base de dados
        conl.ConnectionString = String_de_conexao_local80
        conl.Open()

        'Termos da comparação
        Dim where As String = " WHERE C.CodigoCategoriaProduto = ? and C.CodigoSuperCategoriaProduto = S.CodigoSuperCategoriaProduto"

        'Colunas que importam
        Dim colunas As String = "C.CodigoCategoriaProduto, C.Designacao, C.Comentario, C.Expira, C.Excluido, S.CodigoSuperCategoriaProduto, S.Designacao"

        'Query de pesquisa
        Dim query As String = "SELECT " & colunas & " FROM tb03CategoriaProdutos as C, tb03SuperCategoriaProdutos as S" & where & " ORDER BY C.Designacao"


        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        comm.Connection = conl
        dr = comm.ExecuteReader


        ' A code with no row, or whose super category has no row, gives Nothing.
        If Not dr.Read() Then 'Quando é uma categoria so é lido uma vez.
            conl.Close()
            Return Nothing
        End If
        Dim a_uma_categoria As New CategoriaProdutos27(String_de_conexao_local80) 'Criar instancia das categorias

        'Ir preenchendo o objeto com os dados
        a_uma_categoria.Codigo_Categoria = dr.GetString(0)
        a_uma_categoria.Designacao = dr.GetString(1)
        a_uma_categoria.Comentario = dr.GetString(2)
        a_uma_categoria.Expira = dr.GetBoolean(3)
        a_uma_categoria.Foi_Excluido = dr.GetBoolean(4)
        a_uma_categoria.Codigo_Super_Categoria = dr.GetString(5)
        ' Index 6 is S.Designacao, the name of the super category, while index 1 is the category's
        ' own name.
        a_uma_categoria.Nome_Super_Categoria = dr.GetString(6)

        conl.Close()
        Return a_uma_categoria
    End Function

    ''' <summary>
    ''' Lists the categories that are not deleted, joined to their super categories and sorted by
    ''' name. The argument is appended straight after the built-in conditions, so it must start with
    ''' " and " and use the aliases C or S, as in " and C.Expira = True".
    ''' </summary>
    Public Function Listar_Todas_Categorias(Filtro_com_and_aliase_C50 As String) As List(Of CategoriaProdutos27)
        'Instanciar a base de dados
        Dim conl As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'conectar a base de dados
        conl.ConnectionString = String_de_conexao_local80
        conl.Open()

        'Termos da comparação
        Dim todos_os_filtros As String = " WHERE C.Excluido = False and C.CodigoSuperCategoriaProduto = S.CodigoSuperCategoriaProduto"

        ' An empty or Nothing filter concatenates to nothing, leaving only the base conditions.
        Dim where As String = todos_os_filtros & Filtro_com_and_aliase_C50

        'Colunas que importam
        Dim colunas As String = "C.CodigoCategoriaProduto, C.Designacao, C.Comentario, C.Expira, C.Excluido, S.CodigoSuperCategoriaProduto, S.Designacao"

        'Query de pesquisa
        Dim query As String = "SELECT " & colunas & " FROM tb03CategoriaProdutos as C, tb03SuperCategoriaProdutos as S" & where & " ORDER BY C.Designacao"


        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conl
        dr = comm.ExecuteReader


        Dim lista_da_categorias As New List(Of CategoriaProdutos27)
        ' The counter starts again at 1 on each call, so the third row read gets Numeracao 3.
        Dim NUMERACAO_AUTO_INCREMENTO As Int32 = 1
        While dr.Read
            Dim uma_categoria As New CategoriaProdutos27(String_de_conexao_local80) 'Criar instancia das categorias

            'Ir preenchendo o objeto com os dados
            uma_categoria.Numeracao = NUMERACAO_AUTO_INCREMENTO
            uma_categoria.Codigo_Categoria = dr.GetString(0)
            uma_categoria.Designacao = dr.GetString(1)
            uma_categoria.Comentario = dr.GetString(2)
            uma_categoria.Expira = dr.GetBoolean(3)
            uma_categoria.Foi_Excluido = dr.GetBoolean(4)
            uma_categoria.Codigo_Super_Categoria = dr.GetString(5)
            uma_categoria.Nome_Super_Categoria = dr.GetString(6)
            NUMERACAO_AUTO_INCREMENTO = NUMERACAO_AUTO_INCREMENTO + 1

            lista_da_categorias.Add(uma_categoria) 'Adicionar o objeto a lista 
        End While

        conl.Close()
        Return lista_da_categorias
    End Function

    ''' <summary>
    ''' Returns the designation stored for this code, or Nothing when no row has it. Deleted
    ''' categories are included.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = String_de_conexao_local80
        CONL.Open()
        Dim query As String

        query = "SELECT Designacao FROM tb03CategoriaProdutos WHERE CodigoCategoriaProduto = ?"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        If Not dr.Read() Then
            CONL.Close()
            Return Nothing
        End If
        Dim objeto As String = dr.GetString(0)
        CONL.Close()
        Return objeto
    End Function

    ''' <summary>
    ''' Counts the micro categories that point at this category code. Count always yields one row,
    ''' so Read is not checked, and an unknown code gives 0.
    ''' </summary>
    Public Function QUANTAS_MICRO_CATEGORIAS_USAM_ESTA_CATEGORIA(Codigo_Categoria50 As String) As Int32
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = String_de_conexao_local80
        CONL.Open()
        Dim query As String

        query = "SELECT Count(CodigoMicroCategoriaProduto) FROM tb03MicroCategoriaProdutos WHERE CodigoCategoriaProduto = ?"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        dr.Read()
        Dim objeto As String = dr.GetInt32(0)
        CONL.Close()
        Return objeto
    End Function

    ''' <summary>
    ''' Searches by designation, not by code. An unknown name returns False, and when several rows
    ''' share the name, the first row read decides.
    ''' </summary>
    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = String_de_conexao_local80
        CONL.Open()
        Dim query As String

        query = "SELECT Expira FROM tb03CategoriaProdutos WHERE Designacao = ?"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        If Not dr.Read() Then
            CONL.Close()
            Return False
        End If
        Dim Expira As Boolean = dr.GetBoolean(0)
        CONL.Close()
        Return Expira
    End Function

    ''' <summary>
    ''' Counts the rows that have this name but a code other than Id50, deleted rows included. When
    ''' editing, passing the category's own code keeps the row from matching itself. For example,
    ''' renaming "012" to a name only "012" holds counts 0 and gives False.
    ''' </summary>
    Public Function JA_EXISTE_CATEGORIA_COM_ESTE_NOME(Id50 As String, Designacao_dacategoria50 As String) As Boolean
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = String_de_conexao_local80
        CONL.Open()
        Dim query As String

        query = "SELECT Count(Designacao) FROM tb03CategoriaProdutos WHERE Designacao = ? and CodigoCategoriaProduto <> ?"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        Comm.Parameters.AddWithValue("?", If(Id50, ""))
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        dr.Read()
        Dim cat As Int32 = dr.Item(0)
        CONL.Close()

        Return cat > 0
    End Function

    ''' <summary>
    ''' Returns the names of the categories that are not deleted, in alphabetical order, or an empty
    ''' list when there are none.
    ''' </summary>
    Public Function LISTAR_NOME_DE_CATEGORIA() As List(Of String)
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = String_de_conexao_local80
        CONL.Open()
        Dim query As String

        query = "SELECT Designacao FROM tb03CategoriaProdutos WHERE Excluido = False ORDER BY Designacao"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        Dim criar_lista_de_desabilitados As New List(Of String)

        While dr.Read()

            Dim objeto As String = dr.GetString(0)
            criar_lista_de_desabilitados.Add(objeto)
        End While
        CONL.Close()
        Return criar_lista_de_desabilitados
    End Function

    ''' <summary>
    ''' Returns the sorted names of the categories under this super category code that are not
    ''' deleted. An unknown code gives an empty list.
    ''' </summary>
    Public Function LISTAR_NOMES_DE_CATEGORIAS_DESTA_SUPER_CATEGORIA(Codigo_Super_Categoria50 As String) As List(Of String)
        Dim CONL As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim dr As OleDbDataReader

        'CONECTAR A BASE DE DADOS
        CONL.ConnectionString = String_de_conexao_local80
        CONL.Open()
        Dim query As String
        Dim criar_condicoes As String = " WHERE Excluido = False and CodigoSuperCategoriaProduto = ?"
        query = "SELECT Designacao FROM tb03CategoriaProdutos" & criar_condicoes & " ORDER BY Designacao"

        Comm.CommandText = query
        Comm.CommandType = CommandType.Text
        Comm.Parameters.AddWithValue("?", If(Codigo_Super_Categoria50, ""))
        Comm.Connection = CONL
        dr = Comm.ExecuteReader
        Dim lista_da_categorias_da_super_Sub_categoria As New List(Of String)

        While dr.Read()

            Dim Nome_da_categoria As String = dr.GetString(0)
            lista_da_categorias_da_super_Sub_categoria.Add(Nome_da_categoria)
        End While
        CONL.Close()
        Return lista_da_categorias_da_super_Sub_categoria


    End Function


End Class
