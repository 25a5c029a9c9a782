''' <summary>
''' Reads and writes micro product categories in tb03MicroCategoriaProdutos through OleDb. Each
''' instance is both a record and the service that loads more records. Every method opens its own
''' connection from the constructor's string, runs one command and closes it. Read methods build new
''' instances from a fixed six-column select, then add the parent category fetched through
''' CategoriaProdutos22.Busca_uma_Categoria and a product count from
''' QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA. ACTUALIZAR also pushes the expiry flag down to
''' tb03Produtos after a successful update, and parameters are bound by position, so their order
''' must follow the ? markers.
''' </summary>
Public Class ProdutoMicroCategoria22

    ''' <summary>
    ''' Filled only by the three listing methods, as the 1-based position in the returned list, so
    ''' the third row read gets 3. The single-record lookups leave it at 0, and it is never read
    ''' from the table's own Numeracao column.
    ''' </summary>
    Public Property Numeracao As Integer

    Public Property Codigo_micro_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String
    Public Property Expira As Boolean
    Public Property Foi_Excluido As Boolean
    ''' <summary>
    ''' Number of tb03Produtos rows whose CodigoMicroCategoriaProduto equals this record's code. It
    ''' is computed by QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA each time a record is loaded and is not
    ''' stored in the micro-category table.
    ''' </summary>
    Public Property Ligacoes As Integer
    ''' <summary>
    ''' Nome_Categoria through A_sua_categoria_Expira are copied from the parent CategoriaProdutos22
    ''' record at load time. ADICIONAR and ACTUALIZAR do not write them back.
    ''' </summary>
    Public Property Nome_Categoria As String
    Public Property Nome_super_Categoria As String
    Public Property Codigo_Categoria As String
    Public Property Codigo_Super_Categoria As String
    Public Property A_sua_categoria_Expira As Boolean

    ''' <summary>
    ''' Connection string used by every method. It is handed to each instance built from query
    ''' results, so those instances can run their own queries.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub

    ''' <summary>
    ''' Loads one micro-category by code, or returns Nothing when no row matches. The Finally block
    ''' closes the connection on every exit, including the early Nothing return and any exception.
    ''' On success Close runs twice, which OleDbConnection allows without further effect.
    ''' </summary>
    Public Function Busca_uma_Categoria_por_codigo(Codigo_mini_Categoria50 As String) As ProdutoMicroCategoria22

        ' Used in this method only to resolve the parent category once the row has been read.
        Dim MesmaUniversalService22 As CategoriaProdutos22 = New CategoriaProdutos22(Me.String_de_conexao_local80)
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()
        Try

        ' MONTA INSTRUCAO SQL
        Dim Filtro50 As String = " WHERE CodigoMicroCategoriaProduto = ?"
        Dim Campos_pedidos_ao_sql22 As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim INTRUCAO_SQL As String = ("SELECT " & Campos_pedidos_ao_sql22 & " FROM tb03MicroCategoriaProdutos" & Filtro50 & "")
        ObjectoSQL.CommandText() = INTRUCAO_SQL
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ' OleDb binds ? markers by position and ignores the "?" name, so this single value fills
        ' the WHERE marker. A Nothing code is sent as an empty string rather than as DBNull.
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_mini_Categoria50, ""))

        'Inicia Consulta
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'EFECTUA LEITURA DE RECORDSET

        Dim Super_Categoria58 As String
        ' Only the first row is read, so if several rows share the code, the first one the
        ' provider returns is used.
        If Not ObterDados.Read() Then
            Return Nothing
        End If

        Dim NovaCategoriaProdutos22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(Me.String_de_conexao_local80)
        ' GetString and GetBoolean need non-null column values. A NULL Comentario, for example,
        ' makes GetString throw, and the method then fails instead of returning a record.
        NovaCategoriaProdutos22.Codigo_micro_Categoria = ObterDados.GetString(0)
        NovaCategoriaProdutos22.Designacao = ObterDados.GetString(1)
        NovaCategoriaProdutos22.Comentario = ObterDados.GetString(2)
        NovaCategoriaProdutos22.Expira = ObterDados.GetBoolean(3)
        NovaCategoriaProdutos22.Foi_Excluido = ObterDados.GetBoolean(4)
        ' Column 5 holds the parent category code. It is kept aside so the parent can be looked up
        ' below.
        Super_Categoria58 = ObterDados.GetString(5)

        'BUSCAR A SUPER CATEGORIA AQUI:

        Dim objMinha_Super_Categoria = New CategoriaProdutos22(Me.String_de_conexao_local80)
        ' The instance created on the previous line is replaced at once by the lookup result. If
        ' Busca_uma_Categoria returns Nothing, the member reads below raise
        ' NullReferenceException.
        objMinha_Super_Categoria = MesmaUniversalService22.Busca_uma_Categoria(Super_Categoria58)
        NovaCategoriaProdutos22.Nome_Categoria = objMinha_Super_Categoria.Designacao
        NovaCategoriaProdutos22.Nome_super_Categoria = objMinha_Super_Categoria.Nome_Super_Categoria

        NovaCategoriaProdutos22.Codigo_Categoria = objMinha_Super_Categoria.Codigo_Categoria
        NovaCategoriaProdutos22.Codigo_Super_Categoria = objMinha_Super_Categoria.Codigo_Super_Categoria
        ' The parent's expiry flag is kept apart from this record's own Expira, so callers can see
        ' both flags.
        NovaCategoriaProdutos22.A_sua_categoria_Expira = objMinha_Super_Categoria.Expira

        ' BUSCAR QUANTOS PRODUTOS USAM ESTA MICRO CATEGORIA

        NovaCategoriaProdutos22.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(NovaCategoriaProdutos22.Codigo_micro_Categoria)

        'FECHA LIGACAO A BASE DE DADOS
        LigacaoComBaseDeDados.Close()

        ' RETORNA OS DADOS
        Return (NovaCategoriaProdutos22)
        Finally
            ' Runs after the Return above as well as after any exception thrown inside the Try.
            LigacaoComBaseDeDados.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same lookup as Busca_uma_Categoria_por_codigo, but matched on exact Designacao. If several
    ''' rows share a name, the first row the provider returns wins, since there is no ORDER BY. The
    ''' connection is closed explicitly before each of the two returns rather than in a Finally
    ''' block.
    ''' </summary>
    Public Function Busca_uma_Categoria_Por_Nome1(NomeCategoria50 As String) As ProdutoMicroCategoria22


        ' CONSULTAR NA BASE DE DADOS

        Dim MesmaUniversalService22 As CategoriaProdutos22 = New CategoriaProdutos22(Me.String_de_conexao_local80)
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        ' MONTA INSTRUCAO SQL
        Dim Filtro50 As String = " WHERE Designacao = ?"
        Dim Campos_pedidos_ao_sql22 As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim INTRUCAO_SQL As String = ("SELECT " & Campos_pedidos_ao_sql22 & " FROM tb03MicroCategoriaProdutos" & Filtro50 & "")
        ObjectoSQL.CommandText() = INTRUCAO_SQL
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(NomeCategoria50, ""))

        'Inicia Consulta
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'EFECTUA LEITURA DE RECORDSET

        Dim Super_Categoria58 As String
        ' This explicit Close is the only one on the not-found path, because this method has no
        ' Finally.
        If Not ObterDados.Read() Then
            LigacaoComBaseDeDados.Close()
            Return Nothing
        End If

        Dim NovaCategoriaProdutos22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(Me.String_de_conexao_local80)
        NovaCategoriaProdutos22.Codigo_micro_Categoria = ObterDados.GetString(0)
        NovaCategoriaProdutos22.Designacao = ObterDados.GetString(1)
        NovaCategoriaProdutos22.Comentario = ObterDados.GetString(2)
        NovaCategoriaProdutos22.Expira = ObterDados.GetBoolean(3)
        NovaCategoriaProdutos22.Foi_Excluido = ObterDados.GetBoolean(4)
        Super_Categoria58 = ObterDados.GetString(5)

        'BUSCAR A SUPER CATEGORIA AQUI:

        Dim objMinha_Super_Categoria = New CategoriaProdutos22(Me.String_de_conexao_local80)
        ' The parent lookup and the product count each run while this reader and its connection
        ' are still open.
        objMinha_Super_Categoria = MesmaUniversalService22.Busca_uma_Categoria(Super_Categoria58)
        NovaCategoriaProdutos22.Nome_Categoria = objMinha_Super_Categoria.Designacao
        NovaCategoriaProdutos22.Nome_super_Categoria = objMinha_Super_Categoria.Nome_Super_Categoria

        NovaCategoriaProdutos22.Codigo_Categoria = objMinha_Super_Categoria.Codigo_Categoria
        NovaCategoriaProdutos22.Codigo_Super_Categoria = objMinha_Super_Categoria.Codigo_Super_Categoria
        NovaCategoriaProdutos22.A_sua_categoria_Expira = objMinha_Super_Categoria.Expira


        ' BUSCAR QUANTOS PRODUTOS USAM ESTA MICRO CATEGORIA
        NovaCategoriaProdutos22.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(NovaCategoriaProdutos22.Codigo_micro_Categoria)

        'FECHA LIGACAO A BASE DE DADOS
        LigacaoComBaseDeDados.Close()

        ' RETORNA OS DADOS
        Return (NovaCategoriaProdutos22)

    End Function

    ''' <summary>
    ''' Inserts a new micro-category and returns its generated code. The code is the next number
    ''' from Buscas.BUSCAR_NOVA_NUMERACAO with a single 0 in front: 7 becomes "07" and 123 becomes
    ''' "0123", so codes have no fixed width. No duplicate-name check is made here;
    ''' JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME is a separate call.
    ''' </summary>
    Public Function ADICIONAR(Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_categoria50 As String) As String

        ' BUSCAR A PRÓXIMA NUMERACAO DISPONIVEL NA TABELA:
        Dim Nova_Numeracao50 As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(Me.String_de_conexao_local80, "tb03MicroCategoriaProdutos", "Numeracao")

        ' CRIAR NOVO CODIGO NA CRIACAO DA CATEGORIA
        Dim Novo_CodigoMicroCategoriaProduto50 As String = "0" & Nova_Numeracao50

        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection
        Dim ObjectoSQL As New OleDb.OleDbCommand

        'ABRE LIGACAO A BASE DE DADOS:
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        ' MONTAR INSTRUCAO SQL
        Dim Campos_a_inserir50 As String = "Numeracao, CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, CodigoCategoriaProduto"

        Dim Valores_do_campo59 As String
        ' Numeracao and the generated code are written into the SQL text directly. Only the three
        ' caller-supplied strings go through ? markers.
        Valores_do_campo59 = "" & Nova_Numeracao50 & ", '" & Novo_CodigoMicroCategoriaProduto50 & "', ?,"
        Dim Valores_do_campo60 As String
        ' Concatenating a Boolean in VB produces the word True or False, so Expira50 = True gives
        ' " ?, True, ?". This relies on the database accepting those words as boolean literals.
        Valores_do_campo60 = " ?, " & Expira50 & ", ?"
        Dim Valores_a_inserir50 As String
        Valores_a_inserir50 = Valores_do_campo59 & Valores_do_campo60
        Dim sql_intrucao22 As String
        ' With number 7 and Expira False, the text becomes INSERT INTO tb03MicroCategoriaProdutos
        ' (Numeracao, ..., CodigoCategoriaProduto) VALUES (7, '07', ?, ?, False, ?).
        sql_intrucao22 = "INSERT INTO tb03MicroCategoriaProdutos (" & Campos_a_inserir50 & ") VALUES (" & Valores_a_inserir50 & ")"
        ObjectoSQL.CommandText() = sql_intrucao22
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ' The order of these three calls must match the three markers: Designacao, then
        ' Comentario, then CodigoCategoriaProduto.
        ObjectoSQL.Parameters.AddWithValue("?", If(Designacao50, ""))
        ObjectoSQL.Parameters.AddWithValue("?", If(Comentario50, ""))
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_categoria50, ""))

        ' EXECUTAR INSTRUCAO NA BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        ' Fechar Ligacoes a Base de dados
        LigacaoComBaseDeDados.Close()
        ' Returns the code that was just inserted, so callers can reload the record with
        ' Busca_uma_Categoria_por_codigo.
        Return Novo_CodigoMicroCategoriaProduto50
    End Function

    ''' <summary>
    ''' Updates the name, comment, expiry and parent of one micro-category, then copies the expiry
    ''' flag to its products. Returns True only when exactly one row was updated and the product
    ''' update also reports success. Zero or several matched rows return False without touching
    ''' tb03Produtos.
    ''' </summary>
    Public Function ACTUALIZAR(Codigo_Mini_Categoria50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_Categoria50 As String) As Boolean

        ' ACTUALIZAR NA BASE DE DADOS
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()
        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()
        'MONTA INSTRUCAO SQL
        Dim sql_instrucao_sql As String = "UPDATE tb03MicroCategoriaProdutos SET Designacao = ?, Comentario = ?, Expira = " & Expira50 & ", CodigoCategoriaProduto = ? WHERE CodigoMicroCategoriaProduto = ?"
        ObjectoSQL.CommandText() = sql_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(Designacao50, ""))
        ObjectoSQL.Parameters.AddWithValue("?", If(Comentario50, ""))
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_Mini_Categoria50, ""))

        ' INICIA ACTUALIZACAO
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader()

        'VERIFICA SE A ACTUALIZACAO FOI BEM SUCEDIDA
        Dim Quantos_Actualizados58 As Integer = ObterDados.RecordsAffected()

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        ' SINALIZA SE FOI BEM SUCEDIDA A ACTUALIZACAO
        If Quantos_Actualizados58 = 1 Then
            Dim ConseguiuActualizar As Boolean
            ' This runs on a fresh connection after the first one has closed, so the two updates
            ' do not share a transaction. If this step fails, the micro-category change stays
            ' saved.
            ConseguiuActualizar = ACTUALIZAR_EXPIRABILIDADE_DE_TODOS_PRODUTOS(Codigo_Mini_Categoria50, Expira50)

            If ConseguiuActualizar Then
                Return True
            Else
                ' This is the only failure path that shows a message box; a failed first update
                ' returns False silently.
                MessageBox.Show("Não foi possível actualizar a tabela de Produtos!")
                Return False
            End If

        End If

        Return False
    End Function

    ''' <summary>
    ''' Sets EssaCategoriaExpira on every tb03Produtos row of the given micro-category. It returns
    ''' True whenever the update runs, including when no product matches, because RecordsAffected is
    ''' then 0 and passes the &gt;= 0 test. An exception from the command propagates instead of
    ''' returning False.
    ''' </summary>
    Public Function ACTUALIZAR_EXPIRABILIDADE_DE_TODOS_PRODUTOS(Codigo_Micro_Categoria50 As String, Expira50 As Boolean) As Boolean

        Dim MesmaUniversalService22 As CategoriaProdutos22 = New CategoriaProdutos22(Me.String_de_conexao_local80)
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        ' MONTA INSTRUCAO SQL
        Dim Filtro50 As String = " where CodigoMicroCategoriaProduto = ?"
        ' For Expira50 = False the statement becomes UPDATE tb03Produtos SET EssaCategoriaExpira =
        ' False where CodigoMicroCategoriaProduto = ?.
        Dim Campos_a_actualizar22 As String = "EssaCategoriaExpira = " & Expira50 & ""

        ObjectoSQL.CommandText() = "UPDATE tb03Produtos SET " & Campos_a_actualizar22 & "" & Filtro50 & ""
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_Micro_Categoria50, ""))

        'Inicia actualizacao
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'Conta linhas Actualizadas
        Dim Linhas_afectadas56 As Integer = ObterDados.RecordsAffected()

        ' Encerra ligacao ao BD
        LigacaoComBaseDeDados.Close()

        ' Sinaliza se conseguires Actualizar
        If Linhas_afectadas56 >= 0 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Deletes the row with the given code rather than setting Excluido, and returns True only if
    ''' exactly one row was removed. Rows in tb03Produtos that still reference the code are not
    ''' changed here; Ligacoes on a loaded record tells how many exist.
    ''' </summary>
    Public Function EXCLUIR(Codigo_nimi_Categoria50 As String) As Boolean

        'EXCLUIR NA BASE DE DADOS
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQ
        Dim Filtro50 As String = " WHERE CodigoMicroCategoriaProduto = ?"
        Dim sql_intrucao_sql As String = "DELETE FROM tb03MicroCategoriaProdutos " & Filtro50 & ""
        ObjectoSQL.CommandText() = sql_intrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_nimi_Categoria50, ""))

        'INICIA EXCLUSAO
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'VERIFICA SE A EXCLUSAO FOI BEM SUCEDIDA
        Dim Quantos_excluidos58 As Integer = ObterDados.RecordsAffected()

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        ' A code that matches no row gives 0 and returns False.
        If Quantos_excluidos58 = 1 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Returns every micro-category not flagged Excluido, sorted by Designacao, each filled like
    ''' the single lookups. Each row costs two more queries, the parent category and the product
    ''' count, so n rows mean at least 1 + n connections opened here plus the parent lookups. An
    ''' empty table gives an empty list, not Nothing.
    ''' </summary>
    Public Function Listar_Todas_Categorias() As List(Of ProdutoMicroCategoria22)

        ' LISTAR NA BASE DE DADOS
        Dim MesmaUniversalService22 As CategoriaProdutos22 = New CategoriaProdutos22(Me.String_de_conexao_local80)
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQL
        Dim Campos_pedidos_ao_sql22 As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        ' Excluido = False hides flagged rows; rows removed by EXCLUIR are gone entirely.
        Dim INTRUCAO_SQL As String = "SELECT " & Campos_pedidos_ao_sql22 & " FROM tb03MicroCategoriaProdutos where Excluido = False ORDER BY Designacao"
        ObjectoSQL.CommandText() = INTRUCAO_SQL
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados

        'Inicia Consulta
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'EFECTUA LEITURA DE RECORDSET

        Dim ListaGeralDeCategorias22 As New List(Of ProdutoMicroCategoria22)
        Dim Super_Categoria58 As String
        ' Starts at 1 and rises by one for each row read, which gives the Numeracao display
        ' position.
        Dim Numeracao58 As Integer = 1
        While ObterDados.Read

            Dim NovaCategoriaProdutos22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(Me.String_de_conexao_local80)
            NovaCategoriaProdutos22.Numeracao = Numeracao58
            NovaCategoriaProdutos22.Codigo_micro_Categoria = ObterDados.GetString(0)
            NovaCategoriaProdutos22.Designacao = ObterDados.GetString(1)
            NovaCategoriaProdutos22.Comentario = ObterDados.GetString(2)
            NovaCategoriaProdutos22.Expira = ObterDados.GetBoolean(3)
            NovaCategoriaProdutos22.Foi_Excluido = ObterDados.GetBoolean(4)
            Super_Categoria58 = ObterDados.GetString(5)

            'BUSCAR A SUPER CATEGORIA AQUI:

            Dim objMinha_Super_Categoria = New CategoriaProdutos22(Me.String_de_conexao_local80)
            ' Called while the outer reader and its connection are still open.
            objMinha_Super_Categoria = MesmaUniversalService22.Busca_uma_Categoria(Super_Categoria58)
            NovaCategoriaProdutos22.Nome_Categoria = objMinha_Super_Categoria.Designacao
            NovaCategoriaProdutos22.Nome_super_Categoria = objMinha_Super_Categoria.Nome_Super_Categoria

            NovaCategoriaProdutos22.Codigo_Categoria = objMinha_Super_Categoria.Codigo_Categoria
            NovaCategoriaProdutos22.Codigo_Super_Categoria = objMinha_Super_Categoria.Codigo_Super_Categoria
            NovaCategoriaProdutos22.A_sua_categoria_Expira = objMinha_Super_Categoria.Expira
            ' BUSCAR QUANTOS PRODUTOS USAM ESTA MICRO CATEGORIA
            NovaCategoriaProdutos22.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(NovaCategoriaProdutos22.Codigo_micro_Categoria)

            ' Incremented before Add, so the item at list index 0 holds Numeracao 1.
            Numeracao58 = Numeracao58 + 1

            ListaGeralDeCategorias22.Add(NovaCategoriaProdutos22)

        End While
        'FECHA LIGACAO A BASE DE DADOS
        LigacaoComBaseDeDados.Close()

        ' RETORNA OS DADOS
        Return (ListaGeralDeCategorias22)

    End Function

    ''' <summary>
    ''' Builds records the same way as Listar_Todas_Categorias, limited to children of one parent
    ''' category code and still excluding flagged rows. Numeracao restarts at 1 on each call, so it
    ''' is a position within this filtered list only.
    ''' </summary>
    Public Function LISTAR_MINI_CATEGORIAS_DESTA_CATEGORIA(Codigo_Categoria50 As String) As List(Of ProdutoMicroCategoria22)

        ' LISTAR AS MICRO CATEGORIAS QUE PERTENCEM A ESTA CATEGORIA, JÁ FORMATADO COM TODOS DADOS NECESSÁRIOS PARA CADA UMA.
        Dim MesmaUniversalService22 As CategoriaProdutos22 = New CategoriaProdutos22(Me.String_de_conexao_local80)
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQL
        Dim Filtro50 As String = " where Excluido = False and CodigoCategoriaproduto = ?"
        Dim Campos_pedidos_ao_sql22 As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim INTRUCAO_SQL As String = "SELECT " & Campos_pedidos_ao_sql22 & " FROM tb03MicroCategoriaProdutos" & Filtro50 & " ORDER BY Designacao"
        ObjectoSQL.CommandText() = INTRUCAO_SQL
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ' A Nothing parent code is bound as an empty string.
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        'Inicia Consulta
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'EFECTUA LEITURA DE RECORDSET

        Dim ListaGeralDeCategorias22 As New List(Of ProdutoMicroCategoria22)
        Dim Super_Categoria58 As String
        Dim Numeracao58 As Integer = 1
        While ObterDados.Read

            Dim NovaCategoriaProdutos22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(Me.String_de_conexao_local80)
            NovaCategoriaProdutos22.Numeracao = Numeracao58
            NovaCategoriaProdutos22.Codigo_micro_Categoria = ObterDados.GetString(0)
            NovaCategoriaProdutos22.Designacao = ObterDados.GetString(1)
            NovaCategoriaProdutos22.Comentario = ObterDados.GetString(2)
            NovaCategoriaProdutos22.Expira = ObterDados.GetBoolean(3)
            NovaCategoriaProdutos22.Foi_Excluido = ObterDados.GetBoolean(4)
            Super_Categoria58 = ObterDados.GetString(5)

            'BUSCAR A SUPER CATEGORIA AQUI:

            Dim objMinha_Super_Categoria = New CategoriaProdutos22(Me.String_de_conexao_local80)
            objMinha_Super_Categoria = MesmaUniversalService22.Busca_uma_Categoria(Super_Categoria58)
            NovaCategoriaProdutos22.Nome_Categoria = objMinha_Super_Categoria.Designacao
            NovaCategoriaProdutos22.Nome_super_Categoria = objMinha_Super_Categoria.Nome_Super_Categoria

            NovaCategoriaProdutos22.Codigo_Categoria = objMinha_Super_Categoria.Codigo_Categoria
            NovaCategoriaProdutos22.Codigo_Super_Categoria = objMinha_Super_Categoria.Codigo_Super_Categoria
            NovaCategoriaProdutos22.A_sua_categoria_Expira = objMinha_Super_Categoria.Expira
            ' BUSCAR QUANTOS PRODUTOS USAM ESTA MICRO CATEGORIA
            NovaCategoriaProdutos22.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(NovaCategoriaProdutos22.Codigo_micro_Categoria)

            Numeracao58 = Numeracao58 + 1

            ListaGeralDeCategorias22.Add(NovaCategoriaProdutos22)

        End While
        'FECHA LIGACAO A BASE DE DADOS
        LigacaoComBaseDeDados.Close()

        ' RETORNA OS DADOS
        Return (ListaGeralDeCategorias22)

    End Function

    ''' <summary>
    ''' Works like Listar_Todas_Categorias, but the caller adds extra conditions as raw SQL text.
    ''' The argument is appended straight after Excluido = False, so it must be empty or start with
    ''' a space and a connector. For example, " AND Designacao LIKE 'Bol%'" gives WHERE Excluido =
    ''' False AND Designacao LIKE 'Bol%'. It is not bound as a parameter, so any quotes and
    ''' wildcards inside it must already be valid SQL.
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(Filtro_COM_ESPACO_E_and_Nome50 As String) As List(Of ProdutoMicroCategoria22)

        ' LISTAR POR NOME APROXIMADO NA BASE DE DADOS
        Dim MesmaUniversalService22 As CategoriaProdutos22 = New CategoriaProdutos22(Me.String_de_conexao_local80)
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO AO SERVIDOR
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQL
        Dim Filtro51 As String = " WHERE Excluido = False" & Filtro_COM_ESPACO_E_and_Nome50 & ""
        Dim Campos_pedidos_ao_sql22 As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim INTRUCAO_SQL As String = "SELECT " & Campos_pedidos_ao_sql22 & " FROM tb03MicroCategoriaProdutos" & Filtro51 & " ORDER BY Designacao"
        ObjectoSQL.CommandText() = INTRUCAO_SQL
        ObjectoSQL.CommandType() = CommandType.Text
        ' No parameters are added, so the caller's text must contain no ? markers.
        ObjectoSQL.Connection() = LigacaoComBaseDeDados

        'Inicia Consulta
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'EFECTUA LEITURA DE RECORDSET

        Dim ListaGeralDeCategorias22 As New List(Of ProdutoMicroCategoria22)
        Dim Super_Categoria58 As String
        Dim Numeracao58 As Integer = 1
        While ObterDados.Read

            Dim NovaCategoriaProdutos22 As ProdutoMicroCategoria22 = New ProdutoMicroCategoria22(Me.String_de_conexao_local80)
            NovaCategoriaProdutos22.Numeracao = Numeracao58
            NovaCategoriaProdutos22.Codigo_micro_Categoria = ObterDados.GetString(0)
            NovaCategoriaProdutos22.Designacao = ObterDados.GetString(1)
            NovaCategoriaProdutos22.Comentario = ObterDados.GetString(2)
            NovaCategoriaProdutos22.Expira = ObterDados.GetBoolean(3)
            NovaCategoriaProdutos22.Foi_Excluido = ObterDados.GetBoolean(4)
            Super_Categoria58 = ObterDados.GetString(5)

            'BUSCAR A SUPER CATEGORIA AQUI:

            Dim objMinha_Super_Categoria = New CategoriaProdutos22(Me.String_de_conexao_local80)
            objMinha_Super_Categoria = MesmaUniversalService22.Busca_uma_Categoria(Super_Categoria58)
            NovaCategoriaProdutos22.Nome_Categoria = objMinha_Super_Categoria.Designacao
            NovaCategoriaProdutos22.Nome_super_Categoria = objMinha_Super_Categoria.Nome_Super_Categoria

            NovaCategoriaProdutos22.Codigo_Categoria = objMinha_Super_Categoria.Codigo_Categoria
            NovaCategoriaProdutos22.Codigo_Super_Categoria = objMinha_Super_Categoria.Codigo_Super_Categoria
            NovaCategoriaProdutos22.A_sua_categoria_Expira = objMinha_Super_Categoria.Expira
            ' BUSCAR QUANTOS PRODUTOS USAM ESTA MICRO CATEGORIA
            NovaCategoriaProdutos22.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(NovaCategoriaProdutos22.Codigo_micro_Categoria)

            Numeracao58 = Numeracao58 + 1

            ListaGeralDeCategorias22.Add(NovaCategoriaProdutos22)

        End While
        'FECHA LIGACAO A BASE DE DADOS
        LigacaoComBaseDeDados.Close()

        ' RETORNA OS DADOS
        Return (ListaGeralDeCategorias22)

    End Function

    ''' <summary>
    ''' Reads Designacao from tb03MicroCategoriaProdutos by micro-category code, not from a parent
    ''' category table. Returns String.Empty when no row matches. Rows flagged Excluido are still
    ''' found, because that column is not filtered.
    ''' </summary>
    Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String

        'CONSULTAR NA BASE DE DADOS
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQ
        Dim SELECT_instrucao_sql As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos WHERE CodigoMicroCategoriaProduto = ?"
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader
        If Not ObterDados.Read() Then
            LigacaoComBaseDeDados.Close()
            Return String.Empty
        End If
        Dim DesignacaoDaCategoria55 As String
        ' A NULL Designacao makes GetString throw.
        DesignacaoDaCategoria55 = ObterDados.GetString(0)

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        Return DesignacaoDaCategoria55

    End Function

    ''' <summary>
    ''' Counts the tb03Produtos rows that reference the given micro-category code; every loading
    ''' method calls it once per record. Count(CodigoProduto) skips rows where CodigoProduto is
    ''' NULL.
    ''' </summary>
    Function QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(Codigo_Categoria50 As String) As Integer

        'BUSCAR A QUANTIDADE DE PRODUTOS NA BASE GERAL QUE TEM ESTA CATEGORIA.
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQ
        Dim SELECT_instrucao_sql As String = "SELECT Count(CodigoProduto) FROM tb03Produtos WHERE CodigoMicroCategoriaProduto = ?"
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader
        ' An aggregate query without GROUP BY always yields exactly one row, so the result of Read
        ' is not checked. A code with no products gives 0, not an empty result.
        ObterDados.Read()
        Dim Quantidade_de_Produtos_Retornada58 As String
        ' GetInt32 requires the provider to return the count as a 32-bit integer. The round trip
        ' through a string and back with CInt leaves the number unchanged: 12 becomes "12" and
        ' then 12 again.
        Quantidade_de_Produtos_Retornada58 = CStr(ObterDados.GetInt32(0))

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        Return CInt(Quantidade_de_Produtos_Retornada58)

    End Function

    ''' <summary>
    ''' The reverse of BUSCAR_NOME_DE_CATEGORIA: finds a code by exact Designacao. With duplicate
    ''' names, the first row returned wins. String.Empty signals no match, and rows flagged Excluido
    ''' are included.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_MICRO_CATEGORIA(DesignacaoCategoria50 As String) As String

        'CONSULTAR NA BASE DE DADOS
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO QUE FILTRA PELO NOME
        Dim SELECT_instrucao_sql As String = "SELECT CodigoMicroCategoriaProduto FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(DesignacaoCategoria50, ""))

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader
        If Not ObterDados.Read() Then
            LigacaoComBaseDeDados.Close()
            Return String.Empty
        End If
        Dim CodigoDaCategoriaDesignada55 As String
        CodigoDaCategoriaDesignada55 = ObterDados.GetString(0)

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        Return CodigoDaCategoriaDesignada55

    End Function

    ''' <summary>
    ''' Reads the Expira flag of the micro-category with this exact name. A missing name returns
    ''' False, the same as a category that does not expire, so the result alone cannot tell the two
    ''' apart.
    ''' </summary>
    Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean
        'CONSULTAR NA BASE DE DADOS
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO QUE FILTRA PELO NOME
        Dim SELECT_instrucao_sql As String = "SELECT Expira FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        'Efectua leitura
        If Not ObterDados.Read() Then
            LigacaoComBaseDeDados.Close()
            Return False
        End If
        Dim ESTE_TIPO_DE_PRODUTO_EXPIRA59 As Boolean
        ESTE_TIPO_DE_PRODUTO_EXPIRA59 = ObterDados.GetBoolean(0)

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        Return ESTE_TIPO_DE_PRODUTO_EXPIRA59

    End Function

    ''' <summary>
    ''' Reports whether another micro-category already uses this name. The row whose code equals
    ''' CodigoCategoria50 is left out of the count, so when renaming "05" the record itself does not
    ''' clash. Rows flagged Excluido are counted too.
    ''' </summary>
    Function JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME(CodigoCategoria50 As String, ByVal Designacao_dacategoria50 As String) As Boolean

        'CONSULTAR SE NAO EXISTE JA UMA NOME COMO ESTE
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO QUE FILTRA PELO NOME
        Dim Filtro50 As String = " WHERE Designacao = ? AND CodigoMicroCategoriaProduto <> ?"
        Dim SELECT_instrucao_sql As String = "SELECT COUNT(Designacao) FROM tb03MicroCategoriaProdutos" & Filtro50 & ""
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ' Binding follows the markers, so the name goes first even though the method takes the
        ' code as its first argument. Swapping these two lines would compare the name against the
        ' code column.
        ObjectoSQL.Parameters.AddWithValue("?", If(Designacao_dacategoria50, ""))
        ObjectoSQL.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader

        ObterDados.Read()
        Dim Quantas_categorias_com_este_mesmo_nome58 As Integer
        ' CInt converts whatever numeric type the provider returns for COUNT. Example: if "07" and
        ' "05" are both named Bolos, checking code "05" gives 1 and True. If only "05" has that
        ' name, checking "05" gives 0 and False.
        Quantas_categorias_com_este_mesmo_nome58 = CInt(ObterDados(0))

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()

        If Not (Quantas_categorias_com_este_mesmo_nome58 > 0) Then

            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the names of all micro-categories not flagged Excluido, sorted alphabetically. It
    ''' loads no parents or counts, so it runs a single query whatever the number of rows.
    ''' </summary>
    Public Function LISTAR_NOME_DE_CATEGORIA() As List(Of String)
        'CONSULTAR NA BASE DE DADOS
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO SQL
        Dim SELECT_instrucao_sql As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos WHERE Excluido = False ORDER BY Designacao"
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader
        Dim ListaDasCategorias50 As New List(Of String)
        Dim NomeDaCategoria58 As String
        While ObterDados.Read
            NomeDaCategoria58 = ObterDados.GetString(0)
            ListaDasCategorias50.Add(NomeDaCategoria58)
        End While
        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()
        Return ListaDasCategorias50

    End Function

    ''' <summary>
    ''' Returns only the names, with the same filter and ordering as
    ''' LISTAR_MINI_CATEGORIAS_DESTA_CATEGORIA, in one query. An unknown parent code yields an empty
    ''' list.
    ''' </summary>
    Public Function LISTAR_NOME_DE_MICRO_CATEGORIAS_DESTA_CATEGORIA(Codigo_Categoria50 As String) As List(Of String)

        'BUSCAR LISTA DE DESIGNACAO DE MICRO CATEGORIAS QUE SEJAM FILHAS DESTA CATEGORIA
        Dim LigacaoComBaseDeDados As New OleDb.OleDbConnection()
        Dim ObjectoSQL As New OleDb.OleDbCommand()

        'ABRE LIGACAO
        LigacaoComBaseDeDados.ConnectionString() = Me.String_de_conexao_local80
        LigacaoComBaseDeDados.Open()

        'MONTA INSTRUCAO QUE FILTRA PELO CODIGO
        Dim Filtro50 As String = " where Excluido = False and CodigoCategoriaproduto = ?"
        Dim SELECT_instrucao_sql As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos" & Filtro50 & " ORDER BY Designacao"
        ObjectoSQL.CommandText() = SELECT_instrucao_sql
        ObjectoSQL.CommandType() = CommandType.Text
        ObjectoSQL.Connection() = LigacaoComBaseDeDados
        ObjectoSQL.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        'INICIA BUSCAR A BASE DE DADOS
        Dim ObterDados As OleDb.OleDbDataReader = ObjectoSQL.ExecuteReader
        Dim Lista_de_designacoes50 As New List(Of String)
        Dim Designacao58 As String
        While ObterDados.Read

            Designacao58 = ObterDados.GetString(0)
            Lista_de_designacoes50.Add(Designacao58)

        End While

        'FECHA LIGACAO
        LigacaoComBaseDeDados.Close()
        ' The list is in Designacao order because of the ORDER BY; it is empty, never Nothing,
        ' when no child matches.
        Return Lista_de_designacoes50

    End Function

End Class
