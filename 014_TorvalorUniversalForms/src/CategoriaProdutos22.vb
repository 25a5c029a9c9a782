Public Class CategoriaProdutos22

    'Criação das propriedades
    Public Property Numeracao As Integer
    Public Property Codigo_Categoria As String
    Public Property Designacao As String
    Public Property Nome_Super_Categoria As String
    Public Property Codigo_Super_Categoria As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    Public Property Foi_Excluido As Boolean

    Private Property String_de_conexao_local80 As String

    Public Sub New(ByVal String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Public Function ADICIONAR1(ByVal Designacao50 As String, ByVal Comentario50 As String, ByVal Expira50 As Boolean, ByVal Codigo_Super_Categoria50 As String) As String
        Dim Nova_numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03CategoriaProdutos", "Numeracao")
        Dim Novo_codigo As String = "CAT0" & Nova_numeracao
        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open()  'Abrir a Conexão

        Dim campos, values, values1, values2 As String
        Dim query As String

        campos = "Numeracao, CodigoCategoriaProduto, Designacao, Comentario, Expira, CodigoSuperCategoriaProduto"
        values1 = "" & Nova_numeracao & ", '" & Novo_codigo & "', ?,"
        values2 = " ?, ?, ?"
        values = values1 & values2
        query = "INSERT INTO tb03CategoriaProdutos (" & campos & ") VALUES (" & values & ")" 'Exemplo: INSERT INTO  tb55marcas (campos) VALUES (values)
        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(Designacao50, ""))
        comm.Parameters.AddWithValue("?", If(Comentario50, ""))
        comm.Parameters.AddWithValue("?", Expira50)
        comm.Parameters.AddWithValue("?", If(Codigo_Super_Categoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader()
        conn.Close()

        Return Novo_codigo

    End Function

    Public Function ACTUALIZAR(ByVal CodigoCategoria50 As String, ByVal Designacao50 As String, ByVal Comentario50 As String, ByVal Expira50 As Boolean, ByVal Codigo_Super_categoria50 As String) As Boolean

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open()  'Abrir a Conexão

        Dim query As String
        query = "UPDATE tb03CategoriaProdutos SET Designacao = ?, Comentario = ?, Expira = ?, CodigoSuperCategoriaProduto = ? WHERE CodigoCategoriaProduto = ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(Designacao50, ""))
        comm.Parameters.AddWithValue("?", If(Comentario50, ""))
        comm.Parameters.AddWithValue("?", Expira50)
        comm.Parameters.AddWithValue("?", If(Codigo_Super_categoria50, ""))
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader()

        Dim linhas As Integer = read.RecordsAffected 'Guarda a quantidade de linhas alteradas (actualizadas, modificadas)
        conn.Close() 'Fecha a Ligação com o Banco de Dados

        If linhas = 1 Then ' Se as linhas afectadas for igual a 1 retornara True
            Return True
        Else
            Return False
        End If


    End Function

    Public Function EXCLUIR(ByVal CodigoCategoria50 As String) As Boolean

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open()  'Abrir a Conexão

        Dim where, query As String
        where = " WHERE CodigoCategoriaProduto = ?"

        query = "UPDATE tb03CategoriaProdutos SET Excluido = True" & where & ""

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader()

        Dim linhas As Integer = read.RecordsAffected 'Guarda a quantidade de linhas alteradas (actualizadas, modificadas)
        conn.Close() 'Fecha a Ligação com o Banco de Dados

        If linhas = 1 Then ' Se as linhas afectadas for igual a 1 retornara True
            Return True
        Else
            Return False
        End If

    End Function

    Public Function Busca_uma_Categoria(ByVal CodigoCategoria50 As String) As CategoriaProdutos22

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open()  'Abrir a Conexão

        Dim where As String
        where = " WHERE C.CodigoCategoriaProduto = ? and C.CodigoSuperCategoriaProduto = S.CodigoSuperCategoriaProduto"

        Dim campos, query As String
        campos = "C.CodigoCategoriaProduto, C.Designacao, C.Comentario, C.Expira, C.Excluido, S.CodigoSuperCategoriaProduto, S.Designacao"
        query = "SELECT " & campos & " FROM tb03CategoriaProdutos as C, tb03SuperCategoriaProdutos as S" & where & " ORDER BY C.Designacao"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader

        If Not read.Read() Then conn.Close() : Return Nothing

        Dim Categoria_aencontrada As New CategoriaProdutos22(String_de_conexao_local80)
        Categoria_aencontrada.Codigo_Categoria = read.GetString(0)
        Categoria_aencontrada.Designacao = read.GetString(1)
        Categoria_aencontrada.Comentario = read.GetString(2)
        Categoria_aencontrada.Expira = read.GetBoolean(3)
        Categoria_aencontrada.Foi_Excluido = read.GetBoolean(4)
        Categoria_aencontrada.Codigo_Super_Categoria = read.GetString(5)
        Categoria_aencontrada.Nome_Super_Categoria = read.GetString(6)

        conn.Close() 'Fecha a ligação com o Banco

        Return Categoria_aencontrada

    End Function

    Public Function Listar_Todas_Categorias(ByVal Filtro_com_and_aliase_C50 As String) As List(Of CategoriaProdutos22)

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open()  'Abrir a Conexão

        Dim where, where2 As String
        where = " WHERE C.Excluido = False and C.CodigoSuperCategoriaProduto = S.CodigoSuperCategoriaProduto"
        where2 = where & Filtro_com_and_aliase_C50

        Dim campos, query As String
        campos = "C.CodigoCategoriaProduto, C.Designacao, C.Comentario, C.Expira, C.Excluido, S.CodigoSuperCategoriaProduto, S.Designacao"
        query = "SELECT " & campos & " FROM tb03CategoriaProdutos as C, tb03SuperCategoriaProdutos as S" & where2 & " ORDER BY C.Designacao"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader

        Dim Listar_categorias As New List(Of CategoriaProdutos22)
        Dim numeracao As Integer = 1
        While read.Read
            Dim Categoria_aencontrada As New CategoriaProdutos22(String_de_conexao_local80)
            Categoria_aencontrada.Numeracao = numeracao
            Categoria_aencontrada.Codigo_Categoria = read.GetString(0)
            Categoria_aencontrada.Designacao = read.GetString(1)
            Categoria_aencontrada.Comentario = read.GetString(2)
            Categoria_aencontrada.Expira = read.GetBoolean(3)
            Categoria_aencontrada.Foi_Excluido = read.GetBoolean(4)
            Categoria_aencontrada.Codigo_Super_Categoria = read.GetString(5)
            Categoria_aencontrada.Nome_Super_Categoria = read.GetString(6)
            numeracao = numeracao + 1
            Listar_categorias.Add(Categoria_aencontrada)
        End While

        conn.Close() 'Fecha a ligação com o Banco

        Return Listar_categorias

    End Function

    Public Function BUSCAR_NOME_DE_CATEGORIA(ByVal CodigoCategoria50 As String) As String

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   ' Definir a Conexao
        conn.Open() ' Abrir a Conexão

        Dim query As String
        query = "SELECT Designacao FROM tb03CategoriaProdutos WHERE CodigoCategoriaProduto = ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader
        If Not read.Read() Then conn.Close() : Return Nothing

        Dim Nome_de_categoria As String
        Nome_de_categoria = read.GetString(0)

        conn.Close() ''Fecha a Ligação com o Banco de Dados

        Return Nome_de_categoria

    End Function

    Public Function QUANTAS_MICRO_CATEGORIAS_USAM_ESTA_CATEGORIA(ByVal Codigo_Categoria50 As String) As Integer

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   ' Definir a Conexao
        conn.Open() ' Abrir a Conexão

        Dim query As String
        query = "SELECT Count(CodigoMicroCategoriaProduto) FROM tb03MicroCategoriaProdutos WHERE CodigoCategoriaProduto = ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader
        read.Read()

        Dim Quantidade_de_microcategorias As String
        Quantidade_de_microcategorias = read.GetInt32(0)

        conn.Close() ''Fecha a Ligação com o Banco de Dados

        Return CInt(Quantidade_de_microcategorias)

    End Function

    Public Function BUSCAR_CODIGO_DE_CATEGORIA(ByVal DesignacaoCategoria50 As String) As String 'Codigo de Categoria

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   ' Definir a Conexao
        conn.Open() ' Abrir a Conexão

        Dim query As String
        query = "SELECT CodigoCategoriaProduto FROM tb03CategoriaProdutos WHERE Designacao = ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(DesignacaoCategoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader
        If Not read.Read() Then conn.Close() : Return Nothing

        Dim Codigo_da_categoria As String
        Codigo_da_categoria = read.GetString(0)

        conn.Close() ''Fecha a Ligação com o Banco de Dados

        Return Codigo_da_categoria

    End Function

    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(ByVal Designacao_dacategoria50 As String) As Boolean

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open() 'Abrir a Conexão

        Dim query As String
        query = "SELECT Expira FROM tb03CategoriaProdutos WHERE Designacao = ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader()
        If Not read.Read() Then conn.Close() : Return False

        Dim Expiracao As Boolean = read.GetBoolean(0)
        conn.Close() 'Fecha a Ligação com a base de Dados

        Return Expiracao

    End Function

    Public Function JA_EXISTE_CATEGORIA_COM_ESTE_NOME(ByVal Id50 As String, ByVal Designacao_dacategoria50 As String) As Boolean

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   'Definir a Conexao
        conn.Open() 'Abrir a Conexão

        Dim query As String
        query = "SELECT Count(Designacao) FROM tb03CategoriaProdutos WHERE Designacao = ? and CodigoCategoriaProduto <> ?"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        comm.Parameters.AddWithValue("?", If(Id50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader()
        read.Read()
        Dim Quantidade As Integer = read(0)

        conn.Close() 'Fecha a Ligação com a base de Dados

        Return Quantidade > 0

    End Function

    Public Function LISTAR_NOME_DE_CATEGORIA() As List(Of String)

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   ' Definir a Conexao
        conn.Open() ' Abrir a Conexão

        Dim query As String
        query = "SELECT Designacao FROM tb03CategoriaProdutos WHERE Excluido = False ORDER BY Designacao"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader

        Dim Nome_Categoria As String
        Dim Listar_Categoria As New List(Of String)
        While read.Read
            Nome_Categoria = read.GetString(0)
            Listar_Categoria.Add(Nome_Categoria)
        End While

        conn.Close() ''Fecha a Ligação com o Banco de Dados

        Return Listar_Categoria

    End Function

    Public Function LISTAR_NOMES_DE_CATEGORIAS_DESTA_SUPER_CATEGORIA(ByVal Codigo_Super_Categoria50 As String) As List(Of String)

        Dim conn As New OleDb.OleDbConnection() 'Iniciar a Classe Responsavel pela Conexão
        Dim comm As New OleDb.OleDbCommand() 'Iniciar a Classe Responsavel por enviar o comando

        conn.ConnectionString = String_de_conexao_local80   ' Definir a Conexao
        conn.Open() ' Abrir a Conexão

        Dim where, query As String
        where = " WHERE Excluido = False and CodigoSuperCategoriaProduto = ?"

        query = "SELECT Designacao FROM tb03CategoriaProdutos" & where & " ORDER BY Designacao"

        comm.CommandText = query
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("?", If(Codigo_Super_Categoria50, ""))

        Dim read As OleDb.OleDbDataReader = comm.ExecuteReader

        Dim Nome_Categoria As String
        Dim Listar_Categoria As New List(Of String)
        While read.Read
            Nome_Categoria = read.GetString(0)
            Listar_Categoria.Add(Nome_Categoria)
        End While

        conn.Close() ''Fecha a Ligação com o Banco de Dados

        Return Listar_Categoria

    End Function

End Class
