''' <summary>
''' Stores and reads supplier categories in the tb01CategoriaFornecedores table through OleDb, and
''' each instance simply carries the values of one category row. Every method opens its own
''' connection from the connection string passed in as St50, runs one SQL command and closes it
''' again, so no connection or reader is shared between calls. GRVAR_DADOS inserts when the code
''' argument is "NOVO" and updates otherwise, EXCLUIR11 deletes by code, the BUSCAR and LISTAR
''' methods read single values or lists, and two counting methods answer duplicate-name and in-use
''' checks. User values go through ? parameters, which OleDb binds by position, so each method adds
''' its parameters in the same order as its ? marks.
''' </summary>
Public Class FornecedorCategoria
    ''' <summary>
    ''' Numero is text, but the listing methods assign the row's 1-based position to it and the
    ''' single-row lookup assigns 0, so it holds "1", "2" or "0" rather than the stored Numeracao
    ''' column.
    ''' </summary>
    Public Property Numero As String
    Public Property Codigo_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String


    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Saves one category and returns a string: the new code after an insert, or the text "True" or
    ''' "False" after an update, because the Boolean results in that branch are converted to the
    ''' String return type. IdCli50 picks the branch: "NOVO" in any letter case inserts, and
    ''' anything else is taken as an existing CodigoCategoriaFornecedor.
    ''' </summary>
    Public Shared Function GRVAR_DADOS(ByVal St50 As String, ByVal IdCli50 As String, ByVal Designacao50 As String, ByVal Comentario50 As String) As String
        ' Only the insert uses this default; a Nothing or empty Comentario50 both compare equal to
        ' "" in VB, so either one stores "Sem comentário", while the update branch writes
        ' Comentario50 as given.
        Dim COMENTARIO As String = "Sem comentário"
        If Comentario50 <> "" Then
            COMENTARIO = Comentario50
        End If
        If UCase(IdCli50) = "NOVO" Then
            ' The next value for the Numeracao column is fetched before the row exists; it feeds
            ' both the Numeracao column and the code string built below.
            Dim NumeroProduto As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb01CategoriaFornecedores", "Numeracao") '--- Não apagar esta linha
            Dim NumeroProdutoTexto As String = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NumeroProduto, 6)
            ' The code is "AAM" followed by the number rendered as text at the requested length 6,
            ' and this string is what the caller gets back.
            Dim Codigo40 As String = "AAM" & NumeroProdutoTexto
            ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
            Dim MeuCon As New OleDb.OleDbConnection
            Dim MeuCom As New OleDb.OleDbCommand
            MeuCon.ConnectionString = St50
            MeuCon.Open()
            Dim MeuResultado As OleDb.OleDbDataReader
            Dim MeuSql As String
            Dim uChamarCabecalho As String = "Numeracao, CodigoCategoriaFornecedor, Designacao, Comentario"
            ' The number and the generated code are concatenated straight into the VALUES list,
            ' while the two ? marks take Designacao and then Comentario from the parameters added
            ' below.
            Dim uChamarValores As String = NumeroProduto & ", '" & Codigo40 & "', " &
                       "?,"
            Dim uChamarValores1 As String = "?"
            Dim uChamarValores2 As String = uChamarValores & uChamarValores1
            MeuSql = "INSERT INTO tb01CategoriaFornecedores (" & uChamarCabecalho & ") VALUES (" & uChamarValores2 & ")"
            MeuCom.CommandText = MeuSql
            MeuCom.CommandType = CommandType.Text
            MeuCom.Connection = MeuCon
            ' OleDb ignores the parameter names and binds by order, so Designacao must be added
            ' before Comentario to land in the matching ? marks.
            MeuCom.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
            MeuCom.Parameters.AddWithValue("@Comentario", COMENTARIO)
            ' The INSERT runs through ExecuteReader; the reader is never read, and the code is
            ' returned without checking how many rows were inserted.
            MeuResultado = MeuCom.ExecuteReader
            MeuCon.Close()
            Return Codigo40
        Else


            ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
            Dim MeuCon As New OleDb.OleDbConnection
            Dim MeuCom As New OleDb.OleDbCommand
            MeuCon.ConnectionString = St50
            MeuCon.Open()
            Dim MeuResultado As OleDb.OleDbDataReader
            Dim MeuSql As String
            Dim uChamarCabecalho As String = ""
            Dim uChamarValores As String = "Designacao = ?,"
            Dim uChamarValores1 As String = "Comentario = ?"
            Dim uChamarValores2 As String = uChamarCabecalho & uChamarValores & uChamarValores1
            Dim uChamarValores4 As String = " WHERE CodigoCategoriaFornecedor = ?"
            ' The SET list and the WHERE clause give three ? marks in the order Designacao,
            ' Comentario, code, which the three AddWithValue calls below follow.
            Dim uFinalSQL As String = "UPDATE tb01CategoriaFornecedores SET " & uChamarValores2 & uChamarValores4 & ""
            MeuSql = uFinalSQL
            MeuCom.CommandText = MeuSql
            MeuCom.CommandType = CommandType.Text
            MeuCom.Connection = MeuCon
            MeuCom.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
            MeuCom.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
            MeuCom.Parameters.AddWithValue("@Codigo", If(IdCli50, ""))
            MeuResultado = MeuCom.ExecuteReader
            ' For an UPDATE, RecordsAffected is the number of changed rows; exactly 1 means the
            ' code matched one category, while 0 for an unknown code or more than one both yield
            ' False.
            Dim uContar As Integer = MeuResultado.RecordsAffected
            MeuCon.Close()
            If uContar = 1 Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Deletes the rows whose CodigoCategoriaFornecedor equals the given code and returns True only
    ''' when exactly one row was removed; an unknown or Nothing code, the latter sent as "", deletes
    ''' nothing and returns False.
    ''' </summary>
    Public Shared Function EXCLUIR11(St50 As String, Codigo_Categoria_Cliente50 As String) As Boolean
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String

        Dim Delete10 As String = ("Excluido = True")
        Dim Delete11 As String = ("CodigoCategoriaFornecedor = ?")
        MeuSql = ("DELETE FROM tb01CategoriaFornecedores WHERE " & (Delete11 & "") & ""
              )
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuCom.Parameters.AddWithValue("@Codigo", If(Codigo_Categoria_Cliente50, ""))
        MeuResultado = MeuCom.ExecuteReader
        Dim uContar As Integer = MeuResultado.RecordsAffected
        MeuCon.Close()
        If uContar = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Instance method that loads one category by code into a new object with Numero 0. The result
    ''' of Read is not checked, so when no row matches, the first GetString raises an exception; the
    ''' Finally block still closes the connection before the exception propagates.
    ''' </summary>
    Public Function BUSCAR_UM_TIMPO_DE_CLIENTE(St50 As String, Codigo_Categoria_Cliente50 As String) As FornecedorCategoria
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        Dim uWhere As String = " WHERE CodigoCategoriaFornecedor = ?"
        Dim uWhere1 As String = uWhere & ""
        MeuSql = "SELECT CodigoCategoriaFornecedor, Designacao, Comentario FROM tb01CategoriaFornecedores" & uWhere1 & ""
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuCom.Parameters.AddWithValue("@Codigo", If(Codigo_Categoria_Cliente50, ""))
        MeuResultado = MeuCom.ExecuteReader
        Try
        MeuResultado.Read()
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------

        Dim MinhaVariavel As New FornecedorCategoria With {
            .Numero = 0,
            .Codigo_Categoria = MeuResultado.GetString(0),
            .Designacao = MeuResultado.GetString(1),
            .Comentario = MeuResultado.GetString(2)
            }
        Return MinhaVariavel
        Finally
        MeuCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the code of the first row whose Designacao equals the given name; as in the lookup
    ''' above, a name with no match makes GetString throw after Read, and Finally closes the
    ''' connection.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_UMA_CATEGORIA_DE_CLIENTES(St50 As String, Designacao50 As String) As String
        Dim uWhere As String = " WHERE Designacao = ?"
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        Dim uWhere1 As String = uWhere & ""
        MeuSql = "SELECT CodigoCategoriaFornecedor FROM tb01CategoriaFornecedores" & uWhere1 & ""
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuCom.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        MeuResultado = MeuCom.ExecuteReader
        Try
        MeuResultado.Read()
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------
        Return MeuResultado.GetString(0)
        Finally
        MeuCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works in the reverse direction from the method above: it looks up the Designacao for a code,
    ''' with the same behaviour when the code does not exist.
    ''' </summary>
    Public Function BUSCAR_NOME_DE_UMA_CATEGORIA_DE_CLIENTES(St50 As String, Id50 As String) As String
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        MeuSql = "SELECT Designacao FROM tb01CategoriaFornecedores WHERE CodigoCategoriaFornecedor = ?"
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuCom.Parameters.AddWithValue("@Codigo", If(Id50, ""))
        MeuResultado = MeuCom.ExecuteReader
        Try
        MeuResultado.Read()
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------
        Return MeuResultado.GetString(0)
        Finally
        MeuCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Checks whether another category already uses the name Nome80, excluding the row whose code
    ''' is IdCat50 so that saving a category under its own name is not counted. With one row ("C1",
    ''' "Metais"), passing IdCat50 "C1" and Nome80 "Metais" counts 0 and returns False, while
    ''' passing IdCat50 "NOVO" counts 1 and returns True.
    ''' </summary>
    Public Shared Function EXISTE_JA_UMA_CATEGORIA_ALEM_DESTA(St50 As String, IdCat50 As String, Nome80 As String) As Boolean
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        Dim uWhere As String = " WHERE Designacao = ? AND CodigoCategoriaFornecedor <> ?"
        Dim uWhere1 As String = uWhere & ""
        MeuSql = "SELECT COUNT(CodigoCategoriaFornecedor) FROM tb01CategoriaFornecedores" & uWhere1 & ""
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuCom.Parameters.AddWithValue("@Designacao", If(Nome80, ""))
        MeuCom.Parameters.AddWithValue("@Codigo", If(IdCat50, ""))
        MeuResultado = MeuCom.ExecuteReader
        MeuResultado.Read()
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------
        Dim Codigo20 As Integer = MeuResultado.GetInt32(0)
        MeuCon.Close()
        If Codigo20 > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Counts rows in tb01Fornecedores, not in the category table, that reference the given
    ''' category code; a result above 0 shows the category is used by suppliers.
    ''' </summary>
    Public Shared Function QUANTOS_FORNECEDORES_TEM_ESTA_CATEGORIA(St50 As String, Id50 As String) As Integer
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        Dim uWhere As String = " WHERE CodigoCategoriaFornecedor = ?"
        Dim uWhere1 As String = uWhere & ""
        MeuSql = "SELECT COUNT(CodigoCategoriaFornecedor) FROM tb01Fornecedores" & uWhere1 & ""
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuCom.Parameters.AddWithValue("@Codigo", If(Id50, ""))
        MeuResultado = MeuCom.ExecuteReader
        MeuResultado.Read()
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------
        Dim Codigo20 As Integer = MeuResultado.GetInt32(0)
        MeuCon.Close()
        Return Codigo20
    End Function

    ''' <summary>
    ''' Returns only the names of categories that are not flagged Excluido and whose code is not the
    ''' text '0'; without an ORDER BY, the order is whatever the provider returns.
    ''' </summary>
    Public Shared Function LISTARNOMES_DE_CATEGORIAS(St50 As String) As List(Of String)
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        MeuSql = "SELECT Designacao FROM tb01CategoriaFornecedores where CodigoCategoriaFornecedor <> '0' and Excluido = False"
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuResultado = MeuCom.ExecuteReader
        '----------------------------------------------------------------------------------------------------------------------------------
        Dim ListaCategorias As New List(Of String)
        ' Each row adds its name; a query with no matching rows returns an empty list, not
        ' Nothing.
        While MeuResultado.Read
            ListaCategorias.Add(MeuResultado.GetString(0))
        End While
        MeuCon.Close()
        Return ListaCategorias
    End Function

    ''' <summary>
    ''' Lists the code and name of every non-Excluido category, sorted by Designacao; unlike the
    ''' name-only list and the search below, it does not leave out code '0'.
    ''' </summary>
    Public Shared Function LISTAR_CATEGORIAS_DE_CLIENTES(St50 As String) As List(Of FornecedorCategoria)
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        Dim uChamarCabecalho As String = "CodigoCategoriaFornecedor, Designacao"
        Dim uChamarValores As String = ""
        Dim uChamarCabecalho1 As String = uChamarCabecalho & uChamarValores
        MeuSql = "SELECT " & uChamarCabecalho1 & " FROM tb01CategoriaFornecedores where Excluido = False ORDER BY Designacao"
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        MeuResultado = MeuCom.ExecuteReader
        '----------------------------------------------------------------------------------------------------------------------------------
        Dim ListaCategoria As New List(Of FornecedorCategoria)
        Dim Contador As Integer = 0
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------
        While MeuResultado.Read
            ' Contador numbers rows in the sorted result order, so the alphabetically first
            ' category gets Numero 1, the second gets 2, and so on; the value is not read from the
            ' database.
            Contador += 1
            Dim MyLingConta As New FornecedorCategoria With {
                .Numero = Contador,
            .Codigo_Categoria = MeuResultado.GetString(0),
            .Designacao = MeuResultado.GetString(1)
                }
            ListaCategoria.Add(MyLingConta)
        End While
        MeuCon.Close()
        Return ListaCategoria
    End Function
    ''' <summary>
    ''' Search version of the list above: returns categories whose Designacao contains Nome50
    ''' anywhere, excluding code '0' and Excluido rows, sorted by name and numbered from 1 in the
    ''' same way.
    ''' </summary>
    Public Shared Function LISTAR_CATEGORIAS_DE_CLIENTES_POR_NOME(St50 As String, Nome50 As String) As List(Of FornecedorCategoria)
        ' ------------------------------------------- 01 - Vou em busca do método para o preenchimento dos dados do meu interessese ------------------------------------------------------------
        Dim MeuCon As New OleDb.OleDbConnection
        Dim MeuCom As New OleDb.OleDbCommand
        MeuCon.ConnectionString = St50
        MeuCon.Open()
        Dim MeuResultado As OleDb.OleDbDataReader
        Dim MeuSql As String
        Dim uChamarCabecalho As String = "CodigoCategoriaFornecedor, Designacao"
        Dim uChamarValores As String = ""
        Dim uChamarCabecalho1 As String = uChamarCabecalho & uChamarValores
        Dim uWhere As String = " WHERE CodigoCategoriaFornecedor <> '0' and Excluido = False and Designacao like ?"
        Dim uWhere1 As String = uWhere & ""
        MeuSql = "SELECT " & uChamarCabecalho1 & " FROM tb01CategoriaFornecedores" & uWhere1 & " ORDER BY Designacao"
        MeuCom.CommandText = MeuSql
        MeuCom.CommandType = CommandType.Text
        MeuCom.Connection = MeuCon
        ' Wrapping the text in % makes LIKE a contains match, so "eta" becomes "%eta%" and matches
        ' "Metais". A Nothing or empty Nome50 gives "%%", which matches every name, and any % or _
        ' typed into Nome50 also acts as a wildcard.
        MeuCom.Parameters.AddWithValue("@Designacao", "%" & Nome50 & "%")
        MeuResultado = MeuCom.ExecuteReader
        '----------------------------------------------------------------------------------------------------------------------------------
        Dim ListaCategoria As New List(Of FornecedorCategoria)
        Dim Contador As Integer = 0
        ' ------------------------------------------- 02 - Vou-me a transportadora buscar os dados do meu interessese ------------------------------------------------------------
        While MeuResultado.Read
            Contador += 1
            Dim MyLingConta As New FornecedorCategoria With {
                .Numero = Contador,
            .Codigo_Categoria = MeuResultado.GetString(0),
            .Designacao = MeuResultado.GetString(1)
                }
            ListaCategoria.Add(MyLingConta)
        End While
        MeuCon.Close()
        Return ListaCategoria
    End Function

    ''' <summary>
    ''' Returns False for every input; neither argument is used and no database is queried.
    ''' </summary>
    Public Function ESTA_CATEGORIA_NAO_TEM_NENHUM_CLIENTE(Entidade50 As String, Codigo_Categoria50 As String) As Boolean
        Return False
    End Function
End Class
