' Data access for product units in an Access database reached through OleDb, with each shared
' method opening its own connection from the connection string it receives and closing it before
' returning. ADICIONAR builds the unit code from a new numeration, ACTUALIZAR and EXCLUIR change a
' row found by CodigoUnidadeProduto, and the lookup and listing methods map rows of
' tb03UnidadeProdutos into UnidadeProduto objects or single values. Deletion only sets the
' Excluido flag, so the list methods hide such units while the single-unit lookups still find
' them. The two count methods read tb03Produtos to see how many products reference a unit.
Imports System.Data.OleDb
Imports Torvalor.ACCESS.Buscas


''' <summary>
''' A UnidadeProduto instance is only a data holder filled by the lookup and listing methods; all
''' database work goes through the shared methods, which share no state beyond the connection string
''' passed to each call.
''' </summary>
Public Class UnidadeProduto



    ''' <summary>
    ''' In objects built by the two listing methods this holds the row's 1-based position in the
    ''' returned list, not a value read from the table; BUSCAR_UMA_UNIDADE leaves it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property Codigo_Unidade As String
    Public Property Designacao As String
    Public Property Comentario As String
    Public Property Abreviatura As String
    ''' <summary>
    ''' Mirrors the table's Excluido column, which EXCLUIR sets to True instead of removing the row.
    ''' </summary>
    Public Property Foi_excluido As Boolean


    '============================================================================ADICIONAR=============================================================================
    Public Overloads Shared Function ADICIONAR(St50 As String, Designacao50 As String,
                                                    Comentario50 As String, Abreviatura50 As String) As Boolean
        'Buscar A nova numeração para produto
        'Adicionar O Produto
        Dim Nova_Numeracao As Integer = BUSCAR_NOVA_NUMERACAO(St50, "tb03UnidadeProdutos", "Numeracao")
        ' The code is the literal prefix "Un0" followed by the number with no padding, so 7 gives
        ' "Un07" and 12 gives "Un012".
        Dim Nova_Codigo_Unidade_Produto As String = "Un0" & Nova_Numeracao

        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader

        Dim st1 As String = "Numeracao, CodigoUnidadeProduto, Designacao, Comentario, Abreviatura"
        ' Only the numeration and generated code are written into the SQL text; the three
        ' user-supplied strings go through ? markers so their content never becomes part of the
        ' statement.
        Dim st2 As String = Nova_Numeracao & ", '" & Nova_Codigo_Unidade_Produto & "', ?, ?"
        Dim st3 As String = ", ?"
        Dim st4 As String = st2 & st3


        Dim str = "INSERT INTO tb03UnidadeProdutos " & "(" & st1 & ")" & " VALUES " & "(" & st4 & ")"
        Cmd1.CommandText = str
        ' OleDb binds ? markers by position, not by the names given here, so these three
        ' AddWithValue calls must stay in the same order as Designacao, Comentario, Abreviatura in
        ' the column list; a Nothing argument is stored as an empty string.
        Cmd1.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd1.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        Cmd1.Parameters.AddWithValue("@Abreviatura", If(Abreviatura50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        ' ExecuteReader is used for the INSERT; the reader carries no rows, and only its
        ' RecordsAffected count is used afterwards.
        reader = Cmd1.ExecuteReader
        Cn1.Close()

        Dim ID = reader.RecordsAffected
        ' True means exactly one row was inserted; any other count gives False.
        If ID = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    '============================================================================ACTUALIZAR============================================================================
    Public Overloads Shared Function ACTUALIZAR(St50 As String, CodigoUnidadeProduto50 As String, Designacao50 As String, Comentario50 As String, Abreviatura50 As String) As Boolean
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader

        Dim str = "UPDATE tb03UnidadeProdutos SET Designacao = ?, Comentario = ?, Abreviatura = ? WHERE CodigoUnidadeProduto = ?"


        Cmd1.CommandText = str
        ' Parameter order must follow the ? order in the statement: the three SET values first,
        ' then the code used in the WHERE clause.
        Cmd1.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd1.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        Cmd1.Parameters.AddWithValue("@Abreviatura", If(Abreviatura50, ""))
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(CodigoUnidadeProduto50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader
        Dim ID = reader.RecordsAffected
        Cn1.Close()
        ' Returns True only when exactly one row matched the code; an unknown code, or a code
        ' shared by several rows, gives False.
        If ID = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    '============================================================================EXCLUIR===============================================================================
    Public Overloads Shared Function EXCLUIR(St50 As String, CodigoUnidadeProduto50 As String) As String
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader

        ' A soft delete: the row stays in the table with Excluido set, which makes it vanish from
        ' Listar_Todas_Categorias, the name search and LISTAR_NOME_DE_UNIDADE_DE_PRODUTO.
        Dim str = "UPDATE tb03UnidadeProdutos SET Excluido = True WHERE CodigoUnidadeProduto = ?"


        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(CodigoUnidadeProduto50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader

        Cn1.Close()

        Dim ID = reader.RecordsAffected
        ' Yields True when exactly one row was flagged and False otherwise; the value is returned
        ' through the String return type.
        If ID = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    '============================================================================BUSCAR UMA UNIDADE============================================================================
    Public Overloads Shared Function BUSCAR_UMA_UNIDADE(St50 As String, CodigoCodigoUnidade50 As String) As UnidadeProduto
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader


        Dim str = "SELECT CodigoUnidadeProduto, Designacao, Comentario, Excluido, Abreviatura FROM tb03UnidadeProdutos WHERE CodigoUnidadeProduto = ?"
        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(CodigoCodigoUnidade50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        Try
        reader = Cmd1.ExecuteReader
        ' The result of Read is not checked, so when no row matches, the GetString call below
        ' throws; the Finally block still closes the connection in that case.
        reader.Read()

        Dim UnidadeEStaty As New UnidadeProduto
        ' Column indexes follow the order of the SELECT list; GetString and GetBoolean throw if
        ' the column holds a null value, so every one of these columns must be filled.
        UnidadeEStaty.Codigo_Unidade = reader.GetString(0)
        UnidadeEStaty.Designacao = reader.GetString(1)
        UnidadeEStaty.Comentario = reader.GetString(2)
        UnidadeEStaty.Foi_excluido = reader.GetBoolean(3)
        UnidadeEStaty.Abreviatura = reader.GetString(4)

        Return UnidadeEStaty
        Finally
            Cn1.Close()
        End Try

    End Function
    ''============================================================================LISTAR TODAS CATEGORIAS=================================================================
    Public Overloads Shared Function Listar_Todas_Categorias(St50 As String) As List(Of UnidadeProduto)

        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader


        Dim Filtro_Geral = "CodigoUnidadeProduto, Designacao, Comentario, Excluido, Abreviatura"
        ' Only units not flagged as deleted are listed, sorted by designation, so the positional
        ' Numeracao assigned below follows that alphabetical order.
        Dim st = "SELECT " & Filtro_Geral & " FROM tb03UnidadeProdutos where Excluido = False ORDER BY Designacao"


        Cmd1.CommandText = st
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader


        Dim Lista = New List(Of UnidadeProduto)
        ' Running counter giving each object its 1-based place in the result; for three rows the
        ' objects get 1, 2 and 3 whatever their stored numeration.
        Dim nt = 1
        Dim unidade As UnidadeProduto


        While reader.Read
            unidade = New UnidadeProduto

            unidade.Numeracao = nt
            unidade.Codigo_Unidade = reader.GetString(0)
            unidade.Designacao = reader.GetString(1)
            unidade.Comentario = reader.GetString(2)
            unidade.Foi_excluido = reader.GetBoolean(3)
            unidade.Abreviatura = reader.GetString(4)

            nt = nt + 1
            Lista.Add(unidade)

        End While

        Cn1.Close()

        Return Lista


    End Function
    '=================================================================Listar Todas Categorias Por Nome Aproximado=================================================
    Public Overloads Shared Function Listar_Todas_Categorias_Por_Nome_Aproximado(St50 As String, Filtro_Nome50 As String) As List(Of UnidadeProduto)

        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader


        ' Same filter as the full listing, narrowed to designations containing the search text.
        Dim Por_Nome = " WHERE Designacao LIKE ? AND Excluido = False"
        Dim Filtro_Geral = "CodigoUnidadeProduto, Designacao, Comentario, Excluido, Abreviatura"
        Dim st = "SELECT " & Filtro_Geral & " FROM tb03UnidadeProdutos" & Por_Nome & " ORDER BY Designacao"


        Cmd1.CommandText = st
        ' The search text is wrapped in % on both sides for a contains match, so "kg" finds
        ' "Pacote kg" and "kg/m"; a Nothing filter concatenates as an empty string, giving "%%",
        ' which matches every non-null designation.
        Cmd1.Parameters.AddWithValue("@Designacao", "%" & Filtro_Nome50 & "%")
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader


        Dim Lista = New List(Of UnidadeProduto)
        Dim nt = 1
        Dim unidade As UnidadeProduto


        While reader.Read
            unidade = New UnidadeProduto

            unidade.Numeracao = nt
            unidade.Codigo_Unidade = reader.GetString(0)
            unidade.Designacao = reader.GetString(1)
            unidade.Comentario = reader.GetString(2)
            unidade.Foi_excluido = reader.GetBoolean(3)
            unidade.Abreviatura = reader.GetString(4)

            nt = nt + 1
            Lista.Add(unidade)

        End While

        Cn1.Close()

        Return Lista


    End Function
    '============================================================================BUSCAR CODIGO DE UMA UNIDADE========================================================
    Public Overloads Shared Function BUSCAR_CODIGO_DE_UMA_UNIDADE(St50 As String, DesignacaoUnidadeProduto50 As String) As String
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader


        ' Designacao is matched exactly and only the first row read is returned. There is no
        ' Excluido filter, and if no row matches, Nothing is returned.
        Dim str = "SELECT CodigoUnidadeProduto FROM tb03UnidadeProdutos WHERE Designacao = ?"
        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@Designacao", If(DesignacaoUnidadeProduto50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        Try
        reader = Cmd1.ExecuteReader
        If Not reader.Read() Then Return Nothing

        Dim Resultado = reader.GetString(0)

        Return Resultado
        Finally
            Cn1.Close()
        End Try

    End Function
    '===================================================================Quantos produtos usam esta Unidade?===================================================
    Public Overloads Shared Function QUANTOS_PRODUTOS_USAM_ESTA_UNIDADE(St50 As String, Codigo_Unidade50 As String) As Integer
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader


        ' COUNT on CodigoProduto counts product rows whose code is not null, across all products
        ' regardless of any deletion flag; the result is read with GetInt32, so 0 is returned when
        ' no product uses the unit.
        Dim str = "SELECT Count(CodigoProduto) FROM tb03Produtos WHERE CodigoUnidadeProduto = ?"
        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(Codigo_Unidade50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader
        reader.Read()
        Dim Quantidade = reader.GetInt32(0)


        Dim Resultado = Quantidade
        Cn1.Close()

        Return Resultado
    End Function
    '========================================================================BUSCAR NOME DE UMA UNIDADE=======================================================================
    Public Overloads Shared Function BUSCAR_NOME_DE_UMA_UNIDADE(St50 As String, Codigo_Unidade50 As String,
                                                                Abreviado_ou_Completo_QUERO_O_ABREVIADO As String) As String
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader


        Dim str = "SELECT Designacao, Abreviatura FROM tb03UnidadeProdutos WHERE CodigoUnidadeProduto = ?"
        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(Codigo_Unidade50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader
        ' An unknown code returns Nothing after closing the connection instead of reading an empty
        ' row.
        If Not reader.Read() Then
            Cn1.Close()
            Return Nothing
        End If
        Dim Design = reader.GetString(0)
        Dim Abrev = reader.GetString(1)

        Dim Resultado = Design
        If Abreviado_ou_Completo_QUERO_O_ABREVIADO Then
            Resultado = Abrev
        End If
        Cn1.Close()

        Return Resultado
    End Function
    '=================================================================================BUSCAR QUANTIDADES DE UMA UNIDADE================================================
    Public Overloads Shared Function BUSCAR_QUANTIDADES_DE_UMA_UNIDADE(St50 As String, Codigo_Unidade50 As String) As Integer
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader

        Dim str = "SELECT Quantidade FROM tb03UnidadeProdutos WHERE CodigoUnidadeProduto = ?"
        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(Codigo_Unidade50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        Try
        reader = Cmd1.ExecuteReader
        reader.Read()
        Dim Quantidade = reader.GetInt32(0)


        Return Quantidade
        Finally
            Cn1.Close()
        End Try
    End Function
    '===========================================================================LISTAR NOMES DE UNIDADES DE PRODUTOS===================================================
    Public Overloads Shared Function LISTAR_NOME_DE_UNIDADE_DE_PRODUTO(St50 As String, Ordenar_Pelo_Atributo50 As String) As List(Of String)
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader

        ' The sort column cannot be passed as a ? parameter, so COLUNA_DE_ORDENACAO resolves it
        ' against the real column names before it is concatenated into the statement; it needs the
        ' connection already open because it reads the schema.
        Dim str = "SELECT Designacao FROM tb03UnidadeProdutos WHERE Excluido = False ORDER BY " & COLUNA_DE_ORDENACAO(Cn1, Ordenar_Pelo_Atributo50) & ""

        Cmd1.CommandText = str
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader
        Dim Designacao As String

        Dim Lista_Nomes = New List(Of String)
        While reader.Read()
            Designacao = reader.GetString(0)
            Lista_Nomes.Add(Designacao)
        End While

        Cn1.Close()

        Return Lista_Nomes

    End Function

    ''' <summary>
    ''' Maps a requested attribute name to an actual column of tb03UnidadeProdutos, so only a real
    ''' column name in brackets can reach the ORDER BY text.
    ''' </summary>
    Private Shared Function COLUNA_DE_ORDENACAO(Cn As OleDbConnection, Atributo As String) As String
        Dim Pedido = If(Atributo, "").Trim()
        ' The restriction array filters the Columns schema by table name only (catalog, schema,
        ' table, column), returning one row per column of the table.
        Dim Colunas = Cn.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "tb03UnidadeProdutos", Nothing})
        For Each Linha As DataRow In Colunas.Rows
            Dim Nome = CStr(Linha("COLUMN_NAME"))
            ' The match ignores case and surrounding spaces: " designacao " returns
            ' "[Designacao]", spelled as stored in the schema.
            If String.Equals(Nome, Pedido, StringComparison.OrdinalIgnoreCase) Then
                Return "[" & Nome & "]"
            End If
        Next
        ' An empty, Nothing or unknown attribute ends here, so the caller's query is never
        ' executed with an unchecked sort column.
        Throw New ArgumentException("Atributo de ordenação inválido.", NameOf(Atributo))
    End Function
    '================================================================================QUNTOS PRODUTOS TEM ESTA UNIDADE A GROSSO ==============================================
    Public Overloads Shared Function QUANTOS_PRODUTOS_TEM_ESTA_UNIDADE_A_GROSSO(St50 As String, CodigoUnidade50 As String) As Integer
        Dim Por_Codigo_De_Grupo = " WHERE CodigoUnidadeProduto = ?"
        Dim Cn1 As New OleDbConnection
        Dim Cmd1 As New OleDbCommand
        Cn1.ConnectionString = St50
        Cn1.Open()
        Dim reader As OleDbDataReader

        Dim str = "SELECT COUNT(CodigoProduto) FROM tb03Produtos" & Por_Codigo_De_Grupo & ""

        Cmd1.CommandText = str
        Cmd1.Parameters.AddWithValue("@CodigoUnidadeProduto", If(CodigoUnidade50, ""))
        Cmd1.CommandType = CommandType.Text
        Cmd1.Connection = Cn1
        reader = Cmd1.ExecuteReader
        reader.Read()
        ' Assigning Nothing to an Integer gives 0, and the value is overwritten by the count on
        ' the next line anyway.
        Dim Quantidade As Integer = Nothing
        Quantidade = reader.GetInt32(0)

        Cn1.Close()

        Return Quantidade
    End Function
End Class
