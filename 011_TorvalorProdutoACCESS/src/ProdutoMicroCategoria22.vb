Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Torvalor.ACCESS

Public Class ProdutoMicroCategoria22

    ''' <summary>
    ''' In the three list methods this is the 1-based position of the object in the returned list,
    ''' not the Numeracao column that ADICIONAR stores. The two single-row lookups leave it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property Codigo_micro_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String
    ''' <summary>
    ''' Expira flag of this micro category. ACTUALIZAR copies it into EssaCategoriaExpira of each
    ''' product that points to this code.
    ''' </summary>
    Public Property Expira As Boolean
    ''' <summary>
    ''' Read from the Excluido column. The list methods only return rows where Excluido = False, so
    ''' objects they build always have False here; the two single-row lookups can return True.
    ''' </summary>
    Public Property Foi_Excluido As Boolean
    ''' <summary>
    ''' Number of rows in tb03Produtos whose CodigoMicroCategoriaProduto equals this code, filled by
    ''' QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA.
    ''' </summary>
    Public Property Ligacoes As Integer
    ''' <summary>
    ''' This property and the next four are copied from the parent category object returned by
    ''' Busca_uma_Categoria, not read from this table.
    ''' </summary>
    Public Property Nome_Categoria As String
    Public Property Nome_super_Categoria As String
    Public Property Codigo_Categoria As String
    Public Property Codigo_Super_Categoria As String
    ''' <summary>
    ''' Expira flag of the parent category, separate from Expira, which belongs to this row.
    ''' </summary>
    Public Property A_sua_categoria_Expira As Boolean
    ''' <summary>
    ''' Used by every instance method. The shared methods ignore it and use their St50 argument
    ''' instead.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Stores the connection string that every instance method uses; the data properties keep their
    ''' default values until a lookup or list method fills a new instance.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Reads one row by its code and returns Nothing when no row matches. Otherwise it fills the
    ''' object from the six columns, then runs two more lookups, the parent category and the product
    ''' count, each on its own connection while this reader is still open.
    ''' </summary>
    Public Shared Function Busca_uma_Categoria_por_codigo(St50 As String, Codigo_mini_Categoria50 As String) As ProdutoMicroCategoria22

        Dim Categoria_principal77 As New CategoriaProdutos22(St50)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = St50
        Conexao55.Open()

        ' OleDb placeholders are positional, so each ? is bound by the order in which parameters
        ' are added, not by their name.
        Dim Filtro As String = " WHERE CodigoMicroCategoriaProduto = ?"
        Dim campos_Tabela As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"

        Dim SQL As String = "SELECT " & campos_Tabela & " FROM tb03MicroCategoriaProdutos" & Filtro
        SQL = If(SQL Is Nothing, "", SQL)

        Consulta55.CommandText = SQL
        ' A Nothing code is sent as an empty string, so it only matches a row whose code is empty.
        Consulta55.Parameters.AddWithValue("?", If(Codigo_mini_Categoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        ' The Finally closes the connection even when reading a column or one of the nested
        ' lookups throws. The explicit Close calls before each Return run first, and closing an
        ' OleDbConnection that is already closed has no effect.
        Try
        Registos55 = Consulta55.ExecuteReader

        If Not Registos55.Read() Then
            Conexao55.Close()
            Return Nothing
        End If

        Dim CategoriasProduto_temp77 As New ProdutoMicroCategoria22(St50)

        ' Column indexes follow the order in campos_Tabela: 0 is the code, 1 Designacao, 2
        ' Comentario, 3 Expira, 4 Excluido and 5 the parent category code.
        CategoriasProduto_temp77.Codigo_micro_Categoria = Registos55.GetString(0)
        CategoriasProduto_temp77.Designacao = Registos55.GetString(1)
        CategoriasProduto_temp77.Comentario = Registos55.GetString(2)
        CategoriasProduto_temp77.Expira = Registos55.GetBoolean(3)
        CategoriasProduto_temp77.Foi_Excluido = Registos55.GetBoolean(4)
        ' Despite the variable name, column 5 is CodigoCategoriaProduto, the code of the parent
        ' category, and that value is what is passed to Busca_uma_Categoria.
        Dim Codigo_Mini_Categoria As String = Registos55.GetString(5)


        ' This new instance is replaced at once by the object Busca_uma_Categoria returns; only
        ' the returned object's values are copied below.
        Dim TEMP As New CategoriaProdutos22(St50)
        TEMP = Categoria_principal77.Busca_uma_Categoria(Codigo_Mini_Categoria)


        CategoriasProduto_temp77.Nome_Categoria = TEMP.Designacao
        CategoriasProduto_temp77.Nome_super_Categoria = TEMP.Nome_Super_Categoria
        CategoriasProduto_temp77.Codigo_Categoria = TEMP.Codigo_Categoria
        CategoriasProduto_temp77.Codigo_Super_Categoria = TEMP.Codigo_Super_Categoria
        CategoriasProduto_temp77.A_sua_categoria_Expira = TEMP.Expira

        ' The count uses the same St50 connection string and opens a second connection while this
        ' one is still open.
        CategoriasProduto_temp77.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, CategoriasProduto_temp77.Codigo_micro_Categoria)

        Conexao55.Close()

        Return CategoriasProduto_temp77
        Finally
            Conexao55.Close()
        End Try

    End Function

    ''' <summary>
    ''' Follows the same steps as Busca_uma_Categoria_por_codigo but matches on Designacao. If
    ''' several rows share the name, only the first row the reader yields is used. No Excluido
    ''' filter is applied, so rows flagged as deleted are found too.
    ''' </summary>
    Public Shared Function Busca_uma_Categoria_Por_Nome1(St50 As String, NomeCategoria50 As String) As ProdutoMicroCategoria22

        Dim Categoria_principal77 As New CategoriaProdutos22(St50)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = St50
        Conexao55.Open()

        Dim Filtro As String = " WHERE Designacao = ?"
        Dim campos_Tabela As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"

        Dim SQL As String = "SELECT " & campos_Tabela & " FROM tb03MicroCategoriaProdutos" & Filtro
        SQL = If(SQL Is Nothing, "", SQL)

        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(NomeCategoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        If Not Registos55.Read() Then
            Conexao55.Close()
            Return Nothing
        End If

        Dim CategoriasProduto_temp77 As New ProdutoMicroCategoria22(St50)

        CategoriasProduto_temp77.Codigo_micro_Categoria = Registos55.GetString(0)
        CategoriasProduto_temp77.Designacao = Registos55.GetString(1)
        CategoriasProduto_temp77.Comentario = Registos55.GetString(2)
        CategoriasProduto_temp77.Expira = Registos55.GetBoolean(3)
        CategoriasProduto_temp77.Foi_Excluido = Registos55.GetBoolean(4)
        Dim Codigo_Mini_Categoria As String = Registos55.GetString(5)


        Dim TEMP As New CategoriaProdutos22(St50)
        TEMP = Categoria_principal77.Busca_uma_Categoria(Codigo_Mini_Categoria)


        CategoriasProduto_temp77.Nome_Categoria = TEMP.Designacao
        CategoriasProduto_temp77.Nome_super_Categoria = TEMP.Nome_Super_Categoria
        CategoriasProduto_temp77.Codigo_Categoria = TEMP.Codigo_Categoria
        CategoriasProduto_temp77.Codigo_Super_Categoria = TEMP.Codigo_Super_Categoria
        CategoriasProduto_temp77.A_sua_categoria_Expira = TEMP.Expira

        CategoriasProduto_temp77.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, CategoriasProduto_temp77.Codigo_micro_Categoria)



        Conexao55.Close()

        Return CategoriasProduto_temp77

    End Function

    ''' <summary>
    ''' Inserts a new row and returns the code it generated. Excluido is not in the column list, so
    ''' its value is left to the database.
    ''' </summary>
    Public Function ADICIONAR(Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_categoria50 As String) As String

        ' The new Numeracao comes from Buscas.BUSCAR_NOVA_NUMERACAO for the Numeracao column of
        ' this table, and is fetched before this method opens its own connection.
        Dim Nova_Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03MicroCategoriaProdutos", "Numeracao")
        ' The code is the number with a "0" in front: 7 gives "07" and 125 gives "0125". Its
        ' length therefore grows with the number instead of staying fixed.
        Dim Codigo_Mini_Categoria As String = "0" & CStr(Nova_Numeracao)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim campos_Tabela As String = "Numeracao, CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, " &
        "CodigoCategoriaProduto"

        ' Numeracao and the code are written into the SQL text as literals, while the four caller
        ' values go through ? placeholders. For number 7 the VALUES list reads 7, '07', ?, ?, ?,
        ' ?.
        Dim valores_campos As String = CStr(Nova_Numeracao) & ", '" & Codigo_Mini_Categoria & "', " & "?,"
        Dim Continuacao_dos_campos As String = " ?, ?, ?"
        Dim Valores_abaixo As String = valores_campos & Continuacao_dos_campos

        Dim SQL As String = "INSERT INTO tb03MicroCategoriaProdutos " & "(" & campos_Tabela & ") " &
                        "VALUES (" & Valores_abaixo & ")"

        Consulta55.CommandText = SQL
        ' The four parameters must be added in placeholder order: Designacao, Comentario, Expira,
        ' CodigoCategoriaProduto. A Nothing string becomes an empty string.
        Consulta55.Parameters.AddWithValue("?", If(Designacao50, ""))
        Consulta55.Parameters.AddWithValue("?", If(Comentario50, ""))
        Consulta55.Parameters.AddWithValue("?", Expira50)
        Consulta55.Parameters.AddWithValue("?", If(Codigo_categoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        ' ExecuteReader runs the INSERT. The reader is not read and its row count is not checked,
        ' so the code is returned whenever no exception occurs.
        Registos55 = Consulta55.ExecuteReader

        Conexao55.Close()

        Return Codigo_Mini_Categoria

    End Function

    ''' <summary>
    ''' Updates the editable fields of one row. When exactly one row changed, it pushes the new
    ''' Expira value to every product of that micro category. It returns False if the code matched
    ''' no row or the product update reports failure.
    ''' </summary>
    Public Function ACTUALIZAR(Codigo_Mini_Categoria50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_Categoria50 As String) As Boolean

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim SQL As String = "UPDATE tb03MicroCategoriaProdutos " & "SET Designacao = ?, " &
            "Comentario = ?, " & "Expira = ?, " &
            "CodigoCategoriaProduto = ? " &
            "WHERE CodigoMicroCategoriaProduto = ?"

        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(Designacao50, ""))
        Consulta55.Parameters.AddWithValue("?", If(Comentario50, ""))
        Consulta55.Parameters.AddWithValue("?", Expira50)
        Consulta55.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        ' The code parameter is added last because its placeholder sits in the WHERE clause, after
        ' the four SET placeholders.
        Consulta55.Parameters.AddWithValue("?", If(Codigo_Mini_Categoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        ' For an UPDATE run through ExecuteReader, RecordsAffected holds the number of rows
        ' changed.
        Dim Quantos_Registos_Foram_Inseridos As Integer = Registos55.RecordsAffected

        ' The connection is closed before the product update, which opens its own connection.
        Conexao55.Close()

        ' Zero rows, as with an unknown code, returns False without touching tb03Produtos. A count
        ' above one also returns False, although those rows have already been updated.
        If Quantos_Registos_Foram_Inseridos = 1 Then

            Dim val As Boolean = ACTUALIZAR_EXPIRABILIDADE_DE_TODOS_PRODUTOS(Codigo_Mini_Categoria50, Expira50)
            If val = True Then
                Return True
            Else
                ' The user is told here directly; the caller only receives False.
                MessageBox.Show("Não foi possível actualizar a tabela de Produtos!")
                Return False
            End If

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Copies the given Expira value into EssaCategoriaExpira of every product whose
    ''' CodigoMicroCategoriaProduto equals the code, so products follow the setting of their micro
    ''' category.
    ''' </summary>
    Public Function ACTUALIZAR_EXPIRABILIDADE_DE_TODOS_PRODUTOS(Codigo_Micro_Categoria50 As String, Expira50 As Boolean) As Boolean

        Dim Categoria_principal77 As New CategoriaProdutos22(String_de_conexao_local80)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim Filtro As String = " where CodigoMicroCategoriaProduto = ?"
        Dim campos_Tabela As String = "EssaCategoriaExpira = ?"
        Dim SQL As String = "UPDATE tb03Produtos SET " & campos_Tabela & Filtro & ""
        SQL = If(SQL Is Nothing, "", SQL)
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", Expira50)
        Consulta55.Parameters.AddWithValue("?", If(Codigo_Micro_Categoria50, ""))

        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        ' The UPDATE runs through ExecuteReader, and RecordsAffected then gives the number of
        ' product rows changed.
        Registos55 = Consulta55.ExecuteReader

        Dim quantidade_registos_inseridos As Integer = Registos55.RecordsAffected

        Conexao55.Close()

        ' A count of 0, a micro category with no products, still counts as success. Only a
        ' negative RecordsAffected gives False.
        If quantidade_registos_inseridos < 0 Then

            Return False

        Else

            Return True

        End If

    End Function

    ''' <summary>
    ''' Deletes the row outright instead of setting Excluido. It returns True only when exactly one
    ''' row was removed, so an unknown code gives False. Products that still carry this code are not
    ''' changed here; Ligacoes shows how many exist.
    ''' </summary>
    Public Function EXCLUIR(Codigo_nimi_Categoria50 As String) As Boolean

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim Filtro As String = " WHERE CodigoMicroCategoriaProduto = ?"
        Dim SQL As String = "DELETE FROM tb03MicroCategoriaProdutos " & Filtro & ""
        SQL = If(SQL Is Nothing, "", SQL)
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(Codigo_nimi_Categoria50, ""))

        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        Dim quantidade_registos_inseridos As Integer = Registos55.RecordsAffected

        Conexao55.Close()

        If quantidade_registos_inseridos = 1 Then

            Return True

        Else

            Return False

        End If
    End Function

    ''' <summary>
    ''' Returns every row with Excluido = False, sorted by Designacao, each filled in like the
    ''' single-row lookups. St50 is used only for the product counts, while the rows and parent
    ''' categories come from the instance connection string.
    ''' </summary>
    Public Function Listar_Todas_Categorias(St50 As String) As List(Of ProdutoMicroCategoria22)

        Dim Categoria_principal77 As New CategoriaProdutos22(String_de_conexao_local80)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim campos_Tabela As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, " &
            "CodigoCategoriaProduto"
        ' Rows flagged as deleted are left out here, unlike in the single-row lookups.
        Dim SQL As String = "SELECT " & campos_Tabela & " FROM tb03MicroCategoriaProdutos where Excluido = False" &
            " ORDER BY Designacao"
        Consulta55.CommandText = SQL

        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        Dim CategoriasProduto77 As New List(Of ProdutoMicroCategoria22)
        ' Position counter: the first row read gets 1, the second 2, and so on. It starts again at
        ' 1 on every call.
        Dim Numeracao As Integer = 1

        Do While Registos55.Read
            Dim CategoriasProduto_temp77 As New ProdutoMicroCategoria22(String_de_conexao_local80)

            CategoriasProduto_temp77.Numeracao = Numeracao
            CategoriasProduto_temp77.Codigo_micro_Categoria = Registos55.GetString(0)
            CategoriasProduto_temp77.Designacao = Registos55.GetString(1)
            CategoriasProduto_temp77.Comentario = Registos55.GetString(2)
            CategoriasProduto_temp77.Expira = Registos55.GetBoolean(3)
            CategoriasProduto_temp77.Foi_Excluido = Registos55.GetBoolean(4)
            Dim Codigo_Mini_Categoria As String = Registos55.GetString(5)

            Dim TEMP As New CategoriaProdutos22(String_de_conexao_local80)
            ' For each row, the parent lookup and the product count each run another query, so a
            ' list of n rows issues 2n queries on top of this one.
            TEMP = Categoria_principal77.Busca_uma_Categoria(Codigo_Mini_Categoria)

            CategoriasProduto_temp77.Nome_Categoria = TEMP.Designacao
            CategoriasProduto_temp77.Nome_super_Categoria = TEMP.Nome_Super_Categoria
            CategoriasProduto_temp77.Codigo_Categoria = TEMP.Codigo_Categoria
            CategoriasProduto_temp77.Codigo_Super_Categoria = TEMP.Codigo_Super_Categoria
            CategoriasProduto_temp77.A_sua_categoria_Expira = TEMP.Expira

            CategoriasProduto_temp77.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50,
                                                 CategoriasProduto_temp77.Codigo_micro_Categoria)
            Numeracao = Numeracao + 1

            CategoriasProduto77.Add(CategoriasProduto_temp77)

        Loop

        Conexao55.Close()

        Return CategoriasProduto77

    End Function

    ''' <summary>
    ''' Works like Listar_Todas_Categorias but keeps only non-deleted rows whose
    ''' CodigoCategoriaProduto equals the given code. The connection, the parent lookup and the
    ''' counts use St50, while the objects created keep the instance connection string.
    ''' </summary>
    Public Function LISTAR_MINI_CATEGORIAS_DESTA_CATEGORIA(St50 As String, Codigo_Categoria50 As String) As List(Of ProdutoMicroCategoria22)

        Dim Categoria_principal77 As New CategoriaProdutos22(St50)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = St50
        Conexao55.Open()

        Dim filtro As String = " where Excluido = False and CodigoCategoriaproduto = ?"
        Dim campos_Tabela As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SQL As String = "SELECT " & campos_Tabela & " FROM tb03MicroCategoriaProdutos" & filtro &
            " ORDER BY Designacao"
        Consulta55.CommandText = SQL
        ' A Nothing code is sent as an empty string, so it matches only rows whose parent code is
        ' empty.
        Consulta55.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55
        Registos55 = Consulta55.ExecuteReader

        Dim CategoriasProduto77 As New List(Of ProdutoMicroCategoria22)
        Dim Numeracao As Integer = 1

        Do While Registos55.Read
            Dim CategoriasProduto_temp77 As New ProdutoMicroCategoria22(String_de_conexao_local80)

            CategoriasProduto_temp77.Numeracao = Numeracao
            CategoriasProduto_temp77.Codigo_micro_Categoria = Registos55.GetString(0)
            CategoriasProduto_temp77.Designacao = Registos55.GetString(1)
            CategoriasProduto_temp77.Comentario = Registos55.GetString(2)
            CategoriasProduto_temp77.Expira = Registos55.GetBoolean(3)
            CategoriasProduto_temp77.Foi_Excluido = Registos55.GetBoolean(4)
            Dim Codigo_Mini_Categoria As String = Registos55.GetString(5)

            Dim TEMP As New CategoriaProdutos22(String_de_conexao_local80)
            TEMP = Categoria_principal77.Busca_uma_Categoria(Codigo_Mini_Categoria)

            CategoriasProduto_temp77.Nome_Categoria = TEMP.Designacao
            CategoriasProduto_temp77.Nome_super_Categoria = TEMP.Nome_Super_Categoria
            CategoriasProduto_temp77.Codigo_Categoria = TEMP.Codigo_Categoria
            CategoriasProduto_temp77.Codigo_Super_Categoria = TEMP.Codigo_Super_Categoria
            CategoriasProduto_temp77.A_sua_categoria_Expira = TEMP.Expira

            CategoriasProduto_temp77.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50,
                                                 CategoriasProduto_temp77.Codigo_micro_Categoria)
            Numeracao = Numeracao + 1

            CategoriasProduto77.Add(CategoriasProduto_temp77)

        Loop

        Conexao55.Close()

        Return CategoriasProduto77

    End Function

    ''' <summary>
    ''' The second argument is appended as it stands after "WHERE Excluido = False", so it must
    ''' begin with a space and a connector. For example, " AND Designacao LIKE '%ab%'" gives "...
    ''' WHERE Excluido = False AND Designacao LIKE '%ab%' ORDER BY Designacao". An empty string or
    ''' Nothing lists all non-deleted rows, and no parameters are bound for it.
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(St50 As String, Filtro_COM_ESPACO_E_and_Nome50 As String) As List(Of ProdutoMicroCategoria22)

        Dim Categoria_principal77 As New CategoriaProdutos22(St50)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = St50
        Conexao55.Open()

        'Filtro que está fora
        Dim Filtro As String = " WHERE Excluido = False" & Filtro_COM_ESPACO_E_and_Nome50
        Filtro = If(Filtro Is Nothing, "", Filtro)

        Dim campos_Tabela As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SQL As String = "SELECT " & campos_Tabela & " FROM tb03MicroCategoriaProdutos" & Filtro &
            " ORDER BY Designacao"
        Consulta55.CommandText = SQL

        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        Dim CategoriasProduto77 As New List(Of ProdutoMicroCategoria22)
        Dim Numeracao As Integer = 1

        Do While Registos55.Read
            Dim CategoriasProduto_temp77 As New ProdutoMicroCategoria22(String_de_conexao_local80)

            CategoriasProduto_temp77.Numeracao = Numeracao
            CategoriasProduto_temp77.Codigo_micro_Categoria = Registos55.GetString(0)
            CategoriasProduto_temp77.Designacao = Registos55.GetString(1)
            CategoriasProduto_temp77.Comentario = Registos55.GetString(2)
            CategoriasProduto_temp77.Expira = Registos55.GetBoolean(3)
            CategoriasProduto_temp77.Foi_Excluido = Registos55.GetBoolean(4)
            Dim Codigo_Mini_Categoria As String = Registos55.GetString(5)

            Dim TEMP As New CategoriaProdutos22(String_de_conexao_local80)
            TEMP = Categoria_principal77.Busca_uma_Categoria(Codigo_Mini_Categoria)

            CategoriasProduto_temp77.Nome_Categoria = TEMP.Designacao
            CategoriasProduto_temp77.Nome_super_Categoria = TEMP.Nome_Super_Categoria
            CategoriasProduto_temp77.Codigo_Categoria = TEMP.Codigo_Categoria
            CategoriasProduto_temp77.Codigo_Super_Categoria = TEMP.Codigo_Super_Categoria
            CategoriasProduto_temp77.A_sua_categoria_Expira = TEMP.Expira

            CategoriasProduto_temp77.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50,
                                                 CategoriasProduto_temp77.Codigo_micro_Categoria)
            Numeracao = Numeracao + 1

            CategoriasProduto77.Add(CategoriasProduto_temp77)

        Loop

        Conexao55.Close()

        Return CategoriasProduto77

    End Function

    ''' <summary>
    ''' Despite its name, it reads the micro-category table. It returns the Designacao of the row
    ''' with the given code, or an empty string when none matches.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String
        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim SQL As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos WHERE CodigoMicroCategoriaProduto = ?"
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        If Not Registos55.Read() Then
            Conexao55.Close()
            Return ""
        End If

        Dim Designacao_da_categoria77 As String = Registos55.GetString(0)

        Conexao55.Close()

        Return Designacao_da_categoria77

    End Function

    ''' <summary>
    ''' Counts the rows of tb03Produtos that reference the given micro-category code. A COUNT query
    ''' always yields exactly one row, so Read is called without checking its result, and an
    ''' unmatched code gives 0.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50 As String, Codigo_Categoria50 As String) As Integer

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = St50 'Banco de dados
        Conexao55.Open()

        Dim SQL As String = "SELECT Count(CodigoProduto) FROM tb03Produtos WHERE CodigoMicroCategoriaProduto = ?"
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader
        Registos55.Read()

        ' COUNT is read as a 32-bit integer, turned into text and converted back to Integer for
        ' the return value.
        Dim quantidade77 As String = CStr(Registos55.GetInt32(0))

        Conexao55.Close()

        Return CInt(quantidade77)

    End Function

    ''' <summary>
    ''' Does the reverse of BUSCAR_NOME_DE_CATEGORIA. It returns the code for an exact Designacao
    ''' match, or an empty string when none matches. If several rows share the name, it takes the
    ''' first row read, and the Excluido flag is not checked.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_MICRO_CATEGORIA(DesignacaoCategoria50 As String) As String

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim SQL As String = "SELECT CodigoMicroCategoriaProduto FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(DesignacaoCategoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        If Not Registos55.Read() Then
            Conexao55.Close()
            Return ""
        End If

        Dim Codigo_de_categoria As String = Registos55.GetString(0)

        Conexao55.Close()

        Return Codigo_de_categoria

    End Function

    ''' <summary>
    ''' Returns the Expira flag of the micro category with the given name. An unknown name gives
    ''' False, the same result as a category that does not expire, so callers cannot tell the two
    ''' apart.
    ''' </summary>
    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim SQL As String = "SELECT Expira FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        If Not Registos55.Read() Then
            Conexao55.Close()
            Return False
        End If

        Dim Expira As Boolean = Registos55.GetBoolean(0)

        Conexao55.Close()

        Return Expira

    End Function

    ''' <summary>
    ''' Returns True when another row already uses the name. The row with the given code is left out
    ''' of the count, so keeping a category's own current name is not a clash. With one row coded
    ''' "01" and named "Leite", ("01","Leite") counts 0 and gives False, while ("02","Leite") counts
    ''' 1 and gives True. Rows flagged as deleted are counted too.
    ''' </summary>
    Public Function JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME(CodigoCategoria50 As String, Designacao_dacategoria50 As String) As Boolean
        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim Filtro As String = " WHERE Designacao = ?" &
            " AND CodigoMicroCategoriaProduto <> ?"

        Dim SQL As String = "SELECT COUNT(Designacao) FROM tb03MicroCategoriaProdutos" & Filtro
        SQL = If(SQL Is Nothing, "", SQL)
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        Consulta55.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader
        Registos55.Read()

        ' The COUNT value is read by index as an Object and converted with CInt.
        Dim quantos_registos As Integer = CInt(Registos55(0))
        Conexao55.Close()

        If quantos_registos > 0 Then

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Returns the names of all non-deleted micro categories in alphabetical order. A name used by
    ''' several rows appears once for each of them.
    ''' </summary>
    Public Function LISTAR_NOME_DE_CATEGORIA() As List(Of String)

        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim SQL As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos WHERE Excluido = False " &
        "ORDER BY Designacao"

        Consulta55.CommandText = SQL
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        Dim CONTEM_APENAS_NOME_DE_CATEGORIAS As New List(Of String)
        Do While Registos55.Read
            Dim Designacao_da_categoria77 As String = Registos55.GetString(0)
            CONTEM_APENAS_NOME_DE_CATEGORIAS.Add(Designacao_da_categoria77)
        Loop
        Conexao55.Close()

        Return CONTEM_APENAS_NOME_DE_CATEGORIAS

    End Function

    ''' <summary>
    ''' Returns only the names of non-deleted micro categories under the given parent category code,
    ''' sorted by Designacao. An unmatched code gives an empty list.
    ''' </summary>
    Public Function LISTAR_NOME_DE_MICRO_CATEGORIAS_DESTA_CATEGORIA(
        Codigo_Categoria50 As String) As List(Of String)


        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = String_de_conexao_local80
        Conexao55.Open()

        Dim filtro As String = " where Excluido = False and CodigoCategoriaproduto = ?"
        Dim SQL As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos" & filtro &
            " ORDER BY Designacao"
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55
        Registos55 = Consulta55.ExecuteReader

        Dim CONTEM_APENAS_NOME_DE_MICRO_CATEGORIAS_DESTA_CATEGORIA As New List(Of String)
        Do While Registos55.Read
            Dim Designacao_da_categoria77 As String = Registos55.GetString(0)
            CONTEM_APENAS_NOME_DE_MICRO_CATEGORIAS_DESTA_CATEGORIA.Add(Designacao_da_categoria77)
        Loop
        Conexao55.Close()

        Return CONTEM_APENAS_NOME_DE_MICRO_CATEGORIAS_DESTA_CATEGORIA

    End Function

    ''' <summary>
    ''' Looks up the code whose Designacao equals the combo box's current text and writes it into
    ''' the status label, or clears the label when no row matches. The combo box is only read, and
    ''' its Text is needed before the query runs, so it must be a real control.
    ''' </summary>
    Public Shared Sub BUSCAR_E_ESCREVER_CODIGO_CATEGORIA(St50 As String, ComboCategoria50 As ComboBox,
                Rodape50 As ToolStripStatusLabel)
        Dim Conexao55 As New OleDbConnection
        Dim Consulta55 As New OleDbCommand
        Dim Registos55 As OleDbDataReader

        Conexao55.ConnectionString = St50
        Conexao55.Open()

        Dim SQL As String = "SELECT CodigoMicroCategoriaProduto FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        Consulta55.CommandText = SQL
        Consulta55.Parameters.AddWithValue("?", If(ComboCategoria50.Text, ""))
        Consulta55.CommandType = CommandType.Text
        Consulta55.Connection = Conexao55

        Registos55 = Consulta55.ExecuteReader

        If Not Registos55.Read() Then
            Conexao55.Close()
            Rodape50.Text = ""
            Return
        End If

        Dim Codigo_de_categoria As String = Registos55.GetString(0)

        Conexao55.Close()

        Rodape50.Text = Codigo_de_categoria
    End Sub

End Class
