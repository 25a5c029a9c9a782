Imports System.Data.OleDb

''' <summary>
''' Holds one row of tb03MicroCategoriaProdutos together with a copy of its parent category's data,
''' taken from CategoriaProdutos27. Instance methods use the connection string given to the
''' constructor. Shared methods take the connection string as an argument.
''' </summary>
Public Class ProdutoMicroCategoria27

    ''' <summary>
    ''' The listing methods set this to the row's 1-based position in the returned list, not to the
    ''' table's Numeracao column. The two search methods leave it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    ''' <summary>
    ''' Kept as text. ADICIONAR builds it as "0" followed by the new number, so numbering 12 gives
    ''' "012".
    ''' </summary>
    Public Property Codigo_micro_Categoria As String

    Public Property Designacao As String ' é a designacao da micro_categoria
    Public Property Comentario As String
    ''' <summary>
    ''' When changed through ACTUALIZAR, this value is also copied into EssaCategoriaExpira of every
    ''' product in tb03Produtos that points to this micro-category.
    ''' </summary>
    Public Property Expira As Boolean
    ''' <summary>
    ''' Read from the Excluido column. The listing methods only return rows where Excluido = False,
    ''' while EXCLUIR removes the row outright instead of setting this flag.
    ''' </summary>
    Public Property Foi_Excluido As Boolean
    ''' <summary>
    ''' Number of tb03Produtos rows whose CodigoMicroCategoriaProduto equals this code. It is filled
    ''' by QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA each time a row is loaded.
    ''' </summary>
    Public Property Ligacoes As Integer

    ''' ''''''''''''''''''''''''''''''' DADOS DA CATEGORIA QUE ESTA ASSOCIADO A ESTA MINI CATEGORIA
    Public Property Nome_Categoria As String
    ''' <summary>
    ''' This field and the ones below it are copied from the CategoriaProdutos27 object returned by
    ''' Busca_uma_Categoria for the row's CodigoCategoriaProduto. They are not stored in this table.
    ''' </summary>
    Public Property Nome_super_Categoria As String
    Public Property Codigo_Categoria As String

    Public Property Codigo_Super_Categoria As String
    ''' <summary>
    ''' Copy of the parent category's Expira. It is kept apart from this micro-category's own
    ''' Expira.
    ''' </summary>
    Public Property A_sua_categoria_Expira As Boolean

    ''' ''''''''''''''''''''''''''''''''''''''''''''' FIM >>   DADOS DA CATEGORIA QUE ESTA ASSOCIADO A ESTA MINI CATEGORIA


    ''''''''''''''''''''''''''''''''''''''''''''''' CONEXAO COM A BASE DE DADOS '''''''''''''''''''''''''''''''''''''
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' The stored string is used by every instance method. It is also passed on to the objects the
    ''' listing methods create, even when the list itself was read through the St50 argument.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''' FIM ::: CONEXAO COM A BASE DE DADOS '''''''''''''''''''''''''''''

    ' PESQUISA DA CATEGORIA MINI ASSOCIADA AO PRODUTO_______________________________________________________________________

    Public Shared Function Busca_uma_Categoria_por_codigo(ByVal St50 As String, Codigo_mini_Categoria50 As String) As ProdutoMicroCategoria27
        ' Used further down to look up the parent category of the row that is found.
        Dim Instância_C27 As New CategoriaProdutos27(St50)

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = St50
        ' The connection is opened before the Try, so the Finally below closes it on both return
        ' paths, including the early Return Nothing.
        Conexão.Open()
        Try

        Dim leitor As OleDbDataReader

        ' OleDb binds ? placeholders by position, not by name. The name given to AddWithValue is
        ' only a label, so the order of Parameters must match the order of the ? marks.
        Dim where As String = " WHERE CodigoMicroCategoriaProduto = ?"
        Dim NomesColunas As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SqlCommand As String = "SELECT " & NomesColunas & " FROM tb03MicroCategoriaProdutos" & where & ""
        comando.CommandText = SqlCommand
        ' Nothing is replaced with an empty string so the parameter always carries a value.
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(Codigo_mini_Categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader
        ' No matching code gives Nothing. The caller has to test for it before reading any
        ' property.
        If Not leitor.Read() Then Return Nothing

        ' PRODUTO
        Dim InstanciaMinicategoria_27New1 As New ProdutoMicroCategoria27(St50)

        ' Ordinals follow the order of NomesColunas: 0 code, 1 designation, 2 comment, 3 Expira, 4
        ' Excluido, 5 parent code. GetString and GetBoolean expect these columns to be non-null.
        InstanciaMinicategoria_27New1.Codigo_micro_Categoria = leitor.GetString(0)
        InstanciaMinicategoria_27New1.Designacao = leitor.GetString(1)
        InstanciaMinicategoria_27New1.Comentario = leitor.GetString(2)
        InstanciaMinicategoria_27New1.Expira = leitor.GetBoolean(3)
        InstanciaMinicategoria_27New1.Foi_Excluido = leitor.GetBoolean(4)

        ' Only this method checks the parent code for DBNull. It substitutes "0" and reads the
        ' column by name, while the other readers use GetString(5) directly.
        Dim CodigoSubCateg50 As String = If(IsDBNull(leitor("CodigoCategoriaProduto")), "0", leitor("CodigoCategoriaProduto").ToString())

        Dim InstanciaCategoria27New1 As New CategoriaProdutos27(St50)
        ' The object created on the line above is replaced by whatever Busca_uma_Categoria
        ' returns, and the category fields below are read from that result.
        InstanciaCategoria27New1 = Instância_C27.Busca_uma_Categoria(CodigoSubCateg50)

        ' CATEGORIA
        InstanciaMinicategoria_27New1.Nome_Categoria = InstanciaCategoria27New1.Designacao
        InstanciaMinicategoria_27New1.Nome_super_Categoria = InstanciaCategoria27New1.Nome_Super_Categoria
        InstanciaMinicategoria_27New1.Codigo_Categoria = InstanciaCategoria27New1.Codigo_Categoria
        InstanciaMinicategoria_27New1.Codigo_Super_Categoria = InstanciaCategoria27New1.Codigo_Super_Categoria
        InstanciaMinicategoria_27New1.A_sua_categoria_Expira = InstanciaCategoria27New1.Expira

        ' The count runs on its own connection while this one and its reader are still open.
        InstanciaMinicategoria_27New1.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, InstanciaMinicategoria_27New1.Codigo_micro_Categoria)
        Return InstanciaMinicategoria_27New1
        Finally
            Conexão.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same result shape as the search by code, but matched on Designacao. If several rows share
    ''' the name, only the first one the reader returns is used. There is no Try here, so the
    ''' connection is closed explicitly on each return path.
    ''' </summary>
    Public Shared Function Busca_uma_Categoria_Por_Nome1(ByVal St50 As String, NomeCategoria50 As String) As ProdutoMicroCategoria27
        Dim Instância_C27 As New CategoriaProdutos27(St50)

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = St50
        Conexão.Open()

        Dim leitor As OleDbDataReader

        Dim where As String = " WHERE Designacao = ?"
        Dim NomesColunas As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SqlCommand As String = "SELECT " & NomesColunas & " FROM tb03MicroCategoriaProdutos" & where & ""

        comando.CommandText = SqlCommand
        comando.Parameters.AddWithValue("@Designacao", If(NomeCategoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader
        ' The connection must be closed before the early return, because nothing else closes it in
        ' this method.
        If Not leitor.Read() Then
            Conexão.Close()
            Return Nothing
        End If

        Dim InstanciaMinicategoria_27New1 As New ProdutoMicroCategoria27(St50)
        InstanciaMinicategoria_27New1.Codigo_micro_Categoria = leitor.GetString(0)
        InstanciaMinicategoria_27New1.Designacao = leitor.GetString(1)
        InstanciaMinicategoria_27New1.Comentario = leitor.GetString(2)
        InstanciaMinicategoria_27New1.Expira = leitor.GetBoolean(3)
        InstanciaMinicategoria_27New1.Foi_Excluido = leitor.GetBoolean(4)


        ' The parent code is read by ordinal with no DBNull fallback, unlike the search by code.
        Dim CodigoSubCateg50 As String = leitor.GetString(5)
        Dim InstanciaCategoria27New1 As New CategoriaProdutos27(St50)
        InstanciaCategoria27New1 = Instância_C27.Busca_uma_Categoria(CodigoSubCateg50)

        InstanciaMinicategoria_27New1.Nome_Categoria = InstanciaCategoria27New1.Designacao
        InstanciaMinicategoria_27New1.Nome_super_Categoria = InstanciaCategoria27New1.Nome_Super_Categoria
        InstanciaMinicategoria_27New1.Codigo_Categoria = InstanciaCategoria27New1.Codigo_Categoria
        InstanciaMinicategoria_27New1.Codigo_Super_Categoria = InstanciaCategoria27New1.Codigo_Super_Categoria
        InstanciaMinicategoria_27New1.A_sua_categoria_Expira = InstanciaCategoria27New1.Expira

        InstanciaMinicategoria_27New1.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, InstanciaMinicategoria_27New1.Codigo_micro_Categoria)

        Conexão.Close()
        Return InstanciaMinicategoria_27New1
    End Function

    ' ::::::::::::::::::     MÉTODOS::::::   CRUD BÁSICO ::: 

    Public Function ADICIONAR(Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_categoria50 As String) As String

        ' The returned number is used twice: as the Numeracao column and to build the text code.
        ' For example, 7 becomes Numeracao 7 and code "07".
        Dim Numeracao_nova50 As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03MicroCategoriaProdutos", "Numeracao")
        Dim CodigoMicroProduto80 As String = "0" & Numeracao_nova50

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        Dim Nomes_Colunas50 As String = "Numeracao, CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, CodigoCategoriaProduto"
        ' Numeracao and the code are written into the SQL as literals. Designation, comment and
        ' parent code go through ? placeholders, in the same order as the AddWithValue calls
        ' below.
        Dim Valores50 As String = Numeracao_nova50 & ", '" & CodigoMicroProduto80 & "', " &
                                        "?,"

        ' Concatenating a Boolean in VB yields the text True or False, and that word becomes a
        ' literal in the SQL. Excluido is not in the column list, so no value is supplied for it
        ' here.
        Dim temp50 As String = " ?, " & Expira50 & ", ?"
        Dim V2 As String = Valores50 & temp50

        Dim Query50 As String = "INSERT INTO tb03MicroCategoriaProdutos (" & Nomes_Colunas50 & ") VALUES (" & V2 & ")"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        comando.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        comando.Parameters.AddWithValue("@CodigoCategoriaProduto", If(Codigo_categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        ' The INSERT is run through ExecuteReader. The method returns the code built above without
        ' reading RecordsAffected.
        leitor = comando.ExecuteReader
        Conexão.Close()
        Return CodigoMicroProduto80
    End Function

    ''' <summary>
    ''' Returns True only when exactly one micro-category row was updated and the Expira value was
    ''' then pushed to its products. The product update runs only after the first connection is
    ''' closed.
    ''' </summary>
    Public Function ACTUALIZAR(Codigo_Mini_Categoria50 As String, Designacao50 As String, Comentario50 As String, Expira50 As Boolean, Codigo_Categoria50 As String) As Boolean
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' The four placeholders bind in this order: designation, comment, parent code, then the
        ' code in WHERE. This matches the AddWithValue calls below, and swapping either side would
        ' write values into the wrong columns.
        Dim NovoString50 As String = "UPDATE tb03MicroCategoriaProdutos SET Designacao = ?, " &
                                      "Comentario = ?, " &
                                      "Expira = " & Expira50 & ", " &
                                      "CodigoCategoriaProduto = ? " &
                                      "WHERE CodigoMicroCategoriaProduto = ?"
        comando.CommandText = NovoString50
        comando.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        comando.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        comando.Parameters.AddWithValue("@CodigoCategoriaProduto", If(Codigo_Categoria50, ""))
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(Codigo_Mini_Categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader
        ' RecordsAffected is read before Close, while the reader is still usable.
        Dim Valor_de_efeito50 As Integer = leitor.RecordsAffected
        Conexão.Close()

        ' An unknown code gives 0 affected rows and returns False without touching tb03Produtos.
        If Valor_de_efeito50 = 1 Then
            Dim Resultado11 As Boolean = ACTUALIZAR_EXPIRABILIDADE_DE_TODOS_PRODUTOS(Codigo_Mini_Categoria50, Expira50)

            If Resultado11 = True Then
                Return True

            Else
                ' Shows a WinForms message box, so this path expects to run where a UI can show
                ' it.
                MessageBox.Show("Não foi possível actualizar a tabela de Produtos!")
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copies the micro-category's Expira into EssaCategoriaExpira of every product linked to the
    ''' given micro-category code. Expira is concatenated as a True or False literal, and only the
    ''' code is a parameter.
    ''' </summary>
    Public Function ACTUALIZAR_EXPIRABILIDADE_DE_TODOS_PRODUTOS(Codigo_Micro_Categoria50 As String, Expira50 As Boolean) As Boolean

        Dim InstanciaC80 As New CategoriaProdutos27(String_de_conexao_local80)


        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        Dim where As String = " where CodigoMicroCategoriaProduto = ?"
        Dim campos1 As String = "EssaCategoriaExpira = " & Expira50 & ""

        comando.CommandText = "UPDATE tb03Produtos SET " & campos1 & where & ""
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(Codigo_Micro_Categoria50, ""))


        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader
        Dim Valor_de_efeito As Integer = leitor.RecordsAffected
        Conexão.Close()
        ' Any count of 0 or more is accepted. A micro-category with no products still returns
        ' True, so in practice only an exception keeps this from succeeding.
        If Valor_de_efeito >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Deletes the row itself rather than setting Excluido. It returns True only when exactly one
    ''' row was removed, and it does not change tb03Produtos.
    ''' </summary>
    Public Function EXCLUIR(Codigo_nimi_Categoria50 As String) As Boolean
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        Dim Where As String = " WHERE CodigoMicroCategoriaProduto = ?"
        Dim SQL_COMMAND As String = "DELETE FROM tb03MicroCategoriaProdutos " & Where & ""

        comando.CommandText = SQL_COMMAND
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(Codigo_nimi_Categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader
        Dim rec_affect As Integer = leitor.RecordsAffected
        Conexão.Close()
        If rec_affect = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The main query uses the stored connection string, while St50 is only passed to the product
    ''' count for each row. Rows with Excluido = False come back ordered by Designacao.
    ''' </summary>
    Public Function Listar_Todas_Categorias(ByVal St50 As String) As List(Of ProdutoMicroCategoria27)

        Dim Instância_C27 As New CategoriaProdutos27(String_de_conexao_local80)


        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader
        Dim NomesColunas As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SqlCommand As String = "SELECT " & NomesColunas & " FROM tb03MicroCategoriaProdutos where Excluido = False " & "ORDER BY Designacao"

        comando.CommandText = SqlCommand
        comando.CommandType = CommandType.Text

        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Lista_dos_Produtos As New List(Of ProdutoMicroCategoria27)
        ' Counts rows as they are read, so the third row in the list gets Numeracao 3 whatever its
        ' stored number is.
        Dim Contador50 As Integer = 1
        While leitor.Read() = True

            ' PRODUTO
            Dim Instancia29_V As New ProdutoMicroCategoria27(String_de_conexao_local80)

            Instancia29_V.Numeracao = Contador50
            Instancia29_V.Codigo_micro_Categoria = leitor.GetString(0)
            Instancia29_V.Designacao = leitor.GetString(1)
            Instancia29_V.Comentario = leitor.GetString(2)
            Instancia29_V.Expira = leitor.GetBoolean(3)
            Instancia29_V.Foi_Excluido = leitor.GetBoolean(4)

            Dim CodigoSubCateg50 As String = leitor.GetString(5)
            Dim InstanciaCategoria27New As New CategoriaProdutos27(String_de_conexao_local80)
            ' Each row triggers one parent-category lookup and one count query, so a list of n
            ' rows costs 2n extra database calls.
            InstanciaCategoria27New = Instância_C27.Busca_uma_Categoria(CodigoSubCateg50)

            ' CATEGORIA
            Instancia29_V.Nome_Categoria = InstanciaCategoria27New.Designacao
            Instancia29_V.Nome_super_Categoria = InstanciaCategoria27New.Nome_Super_Categoria
            Instancia29_V.Codigo_Categoria = InstanciaCategoria27New.Codigo_Categoria
            Instancia29_V.Codigo_Super_Categoria = InstanciaCategoria27New.Codigo_Super_Categoria
            Instancia29_V.A_sua_categoria_Expira = InstanciaCategoria27New.Expira
            ' Ligacoes is computed with St50, not the stored string, so the caller must pass a
            ' string pointing to the same database.
            Instancia29_V.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, Instancia29_V.Codigo_micro_Categoria)

            Contador50 += 1
            Lista_dos_Produtos.Add(Instancia29_V)
        End While
        Conexão.Close()
        Return Lista_dos_Produtos

    End Function
    ''' <summary>
    ''' Same as the full listing, restricted to non-deleted rows of one parent category code. This
    ''' version reads through St50 and builds its category helper with St50, but gives the new
    ''' objects the stored string.
    ''' </summary>
    Public Function LISTAR_MINI_CATEGORIAS_DESTA_CATEGORIA(ByVal St50 As String, Codigo_Categoria50 As String) As List(Of ProdutoMicroCategoria27)

        Dim Instância_C27 As New CategoriaProdutos27(St50)

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = St50
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' The parent code is bound as the only ? parameter. Excluido = False is fixed text.
        Dim where As String = " where Excluido = False and CodigoCategoriaproduto = ?"
        Dim NomesColunas As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SqlCommand As String = "SELECT " & NomesColunas & " FROM tb03MicroCategoriaProdutos" & where & "" & " ORDER BY Designacao"

        comando.CommandText = SqlCommand
        comando.Parameters.AddWithValue("@CodigoCategoriaProduto", If(Codigo_Categoria50, ""))
        comando.CommandType = CommandType.Text

        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Lista_dos_Produtos As New List(Of ProdutoMicroCategoria27)
        Dim Contador50 As Integer = 1
        While leitor.Read() = True

            ' PRODUTO
            Dim Instancia29_V As New ProdutoMicroCategoria27(String_de_conexao_local80)

            Instancia29_V.Numeracao = Contador50
            Instancia29_V.Codigo_micro_Categoria = leitor.GetString(0)
            Instancia29_V.Designacao = leitor.GetString(1)
            Instancia29_V.Comentario = leitor.GetString(2)
            Instancia29_V.Expira = leitor.GetBoolean(3)
            Instancia29_V.Foi_Excluido = leitor.GetBoolean(4)

            Dim CodigoSubCateg50 As String = leitor.GetString(5)
            Dim InstanciaCategoria27New As New CategoriaProdutos27(String_de_conexao_local80)
            InstanciaCategoria27New = Instância_C27.Busca_uma_Categoria(CodigoSubCateg50)

            ' CATEGORIA
            Instancia29_V.Nome_Categoria = InstanciaCategoria27New.Designacao
            Instancia29_V.Nome_super_Categoria = InstanciaCategoria27New.Nome_Super_Categoria
            Instancia29_V.Codigo_Categoria = InstanciaCategoria27New.Codigo_Categoria
            Instancia29_V.Codigo_Super_Categoria = InstanciaCategoria27New.Codigo_Super_Categoria
            Instancia29_V.A_sua_categoria_Expira = InstanciaCategoria27New.Expira
            Instancia29_V.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, Instancia29_V.Codigo_micro_Categoria)

            Contador50 += 1
            Lista_dos_Produtos.Add(Instancia29_V)
        End While
        Conexão.Close()
        Return Lista_dos_Produtos
    End Function
    ''' <summary>
    ''' The filter text is appended right after "Excluido = False", so it must start with a space
    ''' and AND. For example, " AND Designacao LIKE 'ab%'" gives "WHERE Excluido = False AND
    ''' Designacao LIKE 'ab%'".
    ''' </summary>
    Public Function Listar_Todas_Categorias_Por_Nome_Aproximado(ByVal St50 As String, Filtro_COM_ESPACO_E_and_Nome50 As String) As List(Of ProdutoMicroCategoria27)

        Dim Instância_C27 As New CategoriaProdutos27(St50)

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = St50
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' The filter is pasted into the SQL as it stands. Nothing is bound as a parameter here.
        Dim where As String = " WHERE Excluido = False" & Filtro_COM_ESPACO_E_and_Nome50 & ""
        Dim NomesColunas As String = "CodigoMicroCategoriaProduto, Designacao, Comentario, Expira, Excluido, CodigoCategoriaProduto"
        Dim SqlCommand As String = "SELECT " & NomesColunas & " FROM tb03MicroCategoriaProdutos" & where & " ORDER BY Designacao"

        comando.CommandText = SqlCommand
        comando.CommandType = CommandType.Text

        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Lista_dos_Produtos As New List(Of ProdutoMicroCategoria27)
        Dim Contador50 As Integer = 1
        ' The loop body repeats the full listing's mapping: position-based Numeracao, then the
        ' parent category and the product count for each row.
        While leitor.Read() = True

            ' PRODUTO
            Dim Instancia29_V As New ProdutoMicroCategoria27(String_de_conexao_local80)

            Instancia29_V.Numeracao = Contador50
            Instancia29_V.Codigo_micro_Categoria = leitor.GetString(0)
            Instancia29_V.Designacao = leitor.GetString(1)
            Instancia29_V.Comentario = leitor.GetString(2)
            Instancia29_V.Expira = leitor.GetBoolean(3)
            Instancia29_V.Foi_Excluido = leitor.GetBoolean(4)

            Dim CodigoSubCateg50 As String = leitor.GetString(5)
            Dim InstanciaCategoria27New As New CategoriaProdutos27(String_de_conexao_local80)
            InstanciaCategoria27New = Instância_C27.Busca_uma_Categoria(CodigoSubCateg50)

            ' CATEGORIA
            Instancia29_V.Nome_Categoria = InstanciaCategoria27New.Designacao
            Instancia29_V.Nome_super_Categoria = InstanciaCategoria27New.Nome_Super_Categoria
            Instancia29_V.Codigo_Categoria = InstanciaCategoria27New.Codigo_Categoria
            Instancia29_V.Codigo_Super_Categoria = InstanciaCategoria27New.Codigo_Super_Categoria
            Instancia29_V.A_sua_categoria_Expira = InstanciaCategoria27New.Expira
            Instancia29_V.Ligacoes = QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(St50, Instancia29_V.Codigo_micro_Categoria)

            Contador50 += 1
            Lista_dos_Produtos.Add(Instancia29_V)
        End While
        Conexão.Close()
        Return Lista_dos_Produtos
    End Function

    ' NOME DE CATEGORIA E CODIGO DA MESMA _______________________________________________________________________________________

    Public Function BUSCAR_NOME_DE_CATEGORIA(ByVal CodigoCategoria50 As String) As String
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' Despite the method name, it looks up the micro-category table by micro-category code. An
        ' empty string is returned when no row matches.
        Dim Query50 As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos WHERE CodigoMicroCategoriaProduto = ?"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(CodigoCategoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Nome_de_Categoria50 As String = If(leitor.Read(), leitor.GetString(0), "")
        Conexão.Close()
        Return Nome_de_Categoria50
    End Function
    ''' <summary>
    ''' Shared so the loaders can call it without an instance. It opens its own connection each
    ''' time.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_USAM_ESTA_CATEGORIA(ByVal St50 As String, Codigo_Categoria50 As String) As Integer

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = St50
        Conexão.Open()

        Dim leitor As OleDbDataReader

        Dim Query50 As String = "SELECT Count(CodigoProduto) FROM tb03Produtos WHERE CodigoMicroCategoriaProduto = ?"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(Codigo_Categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        ' COUNT always returns exactly one row, even when no product matches, so Read is not
        ' checked.
        leitor.Read()

        ' The count passes through a String variable and is converted back by implicit conversion.
        ' For example, 5 becomes "5" and then 5 again.
        Dim Numero_de_Registos50 As String = leitor.GetInt32(0)
        Dim NumeroConvertido As Integer = Numero_de_Registos50


        Conexão.Close()
        Return NumeroConvertido
    End Function
    Public Function BUSCAR_CODIGO_DE_MICRO_CATEGORIA(ByVal DesignacaoCategoria50 As String) As String
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' If several rows share the designation, the first one read is returned. An empty string
        ' is returned when none matches.
        Dim Query50 As String = "SELECT CodigoMicroCategoriaProduto FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@Designacao", If(DesignacaoCategoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Codigo_de_Categoria50 As String = If(leitor.Read(), leitor.GetString(0), "")
        Conexão.Close()
        Return Codigo_de_Categoria50
    End Function

    Public Function ESTE_TIPO_DE_PRODUTO_EXPIRA(Designacao_dacategoria50 As String) As Boolean
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' Returns False both when the matching row has Expira = False and when no row has that
        ' designation.
        Dim Query50 As String = "SELECT Expira FROM tb03MicroCategoriaProdutos WHERE Designacao = ?"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Expira50 As Boolean = If(leitor.Read(), leitor.GetBoolean(0), False)
        Conexão.Close()
        Return Expira50
    End Function

    'NOME DE MICRO-categorias________________________________________________________________________________________________

    Public Function JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME(CodigoCategoria50 As String, Designacao_dacategoria50 As String) As Boolean
        ' True when some row other than the one with the given code already uses this designation.
        ' When editing, pass the row's own code so it is not counted against itself.
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader
        Dim Where50 As String = " WHERE Designacao = ? AND" &
                            " CodigoMicroCategoriaProduto <> ?"
        Dim Query50 As String = "SELECT COUNT(Designacao) FROM tb03MicroCategoriaProdutos" & Where50 & ""
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@Designacao", If(Designacao_dacategoria50, ""))
        comando.Parameters.AddWithValue("@CodigoMicroCategoriaProduto", If(CodigoCategoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        leitor.Read()
        ' Item(0) returns an Object and is converted to Integer implicitly. COUNT always gives one
        ' row, so Read is not checked.
        Dim Numero_de_Registos50 As Integer = leitor.Item(0)
        Conexão.Close()
        Return Numero_de_Registos50 > 0
    End Function

    Public Function LISTAR_NOME_DE_CATEGORIA() As List(Of String)
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' Only non-deleted rows are returned, sorted alphabetically by name. This is the same
        ' filter and order as the full listing.
        Dim Query50 As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos WHERE Excluido = False ORDER BY Designacao"
        comando.CommandText = Query50
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Nomes_de_Categorias50 As New List(Of String)
        Dim Item50 As String
        While leitor.Read()
            Item50 = leitor.GetString(0)
            Nomes_de_Categorias50.Add(Item50)
        End While
        Conexão.Close()
        Return Nomes_de_Categorias50
    End Function
    Public Function LISTAR_NOME_DE_MICRO_CATEGORIAS_DESTA_CATEGORIA(Codigo_Categoria50 As String) As List(Of String)
        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = String_de_conexao_local80
        Conexão.Open()

        Dim leitor As OleDbDataReader

        ' Same filter as LISTAR_MINI_CATEGORIAS_DESTA_CATEGORIA, but only the names are returned.
        Dim Where50 As String = " where Excluido = False and CodigoCategoriaproduto = ?"
        Dim Query50 As String = "SELECT Designacao FROM tb03MicroCategoriaProdutos" & Where50 & " ORDER BY Designacao"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@CodigoCategoriaProduto", If(Codigo_Categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Nomes_de_Categorias50 As New List(Of String)
        Dim Item50 As String
        While leitor.Read()
            Item50 = leitor.GetString(0)
            Nomes_de_Categorias50.Add(Item50)
        End While
        Conexão.Close()
        Return Nomes_de_Categorias50
    End Function

    ''' <summary>
    ''' Looks up the code that matches the combo box's current Text, not its selected item. The code
    ''' is written into the status label.
    ''' </summary>
    Public Shared Sub BUSCAR_E_ESCREVER_CODIGO_CATEGORIA(ByVal St50 As String, ComboCategoria50 As ComboBox, Rodape50 As ToolStripStatusLabel)

        Dim Conexão As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexão.ConnectionString = St50
        Conexão.Open()

        Dim leitor As OleDbDataReader

        Dim Query50 As String = "SELECT CodigoMicroCategoriaProduto FROM tb03MicroCategoriaProdutos" &
                                " WHERE Designacao = ?"
        comando.CommandText = Query50
        comando.Parameters.AddWithValue("@Designacao", If(ComboCategoria50.Text, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexão
        leitor = comando.ExecuteReader

        Dim Codigo_de_Categoria50 As String = If(leitor.Read(), leitor.GetString(0), "")
        Conexão.Close()

        ' When no row matches, the label is set to an empty string, which clears any earlier code.
        Rodape50.Text = Codigo_de_Categoria50
    End Sub

End Class
