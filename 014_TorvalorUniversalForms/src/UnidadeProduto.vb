' Reads and writes unit-of-measure records in the tb03UnidadeProdutos table and counts their use
' in tb03Produtos. It does this through shared methods that each take an OLE DB connection string,
' open their own connection, run one parameterised command and close the connection before
' returning. Rows come back as UnidadeProduto objects, plain strings or counts. Insertion numbers
' the row and builds its code; updates and deletion find the row by that code. Deletion only sets
' the Excluido flag, which the listing methods filter on and the single-row lookups do not.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports Torvalor

''' <summary>
''' Holds one unit row; instances are filled by the lookup and listing methods below and keep no
''' link to the database.
''' </summary>
Public Class UnidadeProduto

    ''' <summary>
    ''' In the two listing methods this is the 1-based position in the sorted result, not the stored
    ''' Numeracao column; e.g. three rows get 1, 2, 3, and a filtered search renumbers from 1.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property Codigo_Unidade As String
    Public Property Designacao As String
    Public Property Comentario As String
    Public Property Abreviatura As String
    ''' <summary>
    ''' Mirrors the Excluido column, which EXCLUIR sets instead of removing the row.
    ''' </summary>
    Public Property Foi_excluido As Boolean


    ''' <summary>
    ''' Inserts a unit with the next number and a code derived from it, and returns True only when
    ''' the provider reports exactly one inserted row. The caller does not supply the code, so it
    ''' can be found afterwards by designation with BUSCAR_CODIGO_DE_UMA_UNIDADE.
    ''' </summary>
    Public Shared Function ADICIONAR(
                               St50 As String,
                               Designacao50 As String,
                               Comentario50 As String,
                               Abreviatura50 As String) As Boolean
        Dim Codigo_Unidade_Formato = ""
        Dim String_SQL As String
        Dim Nova_numeracao = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb03UnidadeProdutos", "Numeracao")

        ' Example: a next number of 7 gives Un07 and 12 gives Un012; the 0 is put before every
        ' number, so codes have no fixed width.
        Codigo_Unidade_Formato = "Un0" & Nova_numeracao

        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        Dim Atributos As String
        Atributos = "Numeracao, CodigoUnidadeProduto, Designacao, Comentario, Abreviatura"

        Dim Valores1, Valores2, Valores3 As String

        Valores1 = "?, ?, ?, ?"
        Valores2 = ", ?"
        ' Builds five placeholders, one per column in Atributos; adding a column needs one more ?
        ' here and one more parameter below at the same position.
        Valores3 = Valores1 + Valores2

        String_SQL = "INSERT INTO tb03UnidadeProdutos (" + Atributos + ") VALUES (" + Valores3 + ")"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        ' OLE DB ignores the parameter names and binds by order, so these five calls must follow
        ' the column order of Atributos.
        Comando_OLE.Parameters.AddWithValue("?", Nova_numeracao)
        Comando_OLE.Parameters.AddWithValue("?", Codigo_Unidade_Formato)
        ' If(x, "") turns Nothing into an empty string, so every placeholder gets a value.
        Comando_OLE.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando_OLE.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando_OLE.Parameters.AddWithValue("?", If(Abreviatura50, ""))

        Dim Leitor As OleDbDataReader
        ' ExecuteReader runs the INSERT here only so that RecordsAffected can be read.
        Leitor = Comando_OLE.ExecuteReader()
        Ligacao_OLE.Close()
        Dim Linhas_afectadas = Leitor.RecordsAffected
        If Linhas_afectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Overwrites the designation, comment and abbreviation of the rows with the given code;
    ''' Numeracao, the code and Excluido are left as they are. It returns True only for exactly one
    ''' changed row, so an unknown code gives False. If two rows shared a code, both would change
    ''' and False would be returned.
    ''' </summary>
    Public Shared Function ACTUALIZAR(
                               St50 As String,
                               CodigoUnidadeProduto50 As String,
                               Designacao50 As String,
                               Comentario50 As String,
                               Abreviatura50 As String) As Boolean
        Dim String_SQL As String
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        String_SQL = "UPDATE tb03UnidadeProdutos SET Designacao = ?, Comentario = ?, Abreviatura = ? WHERE CodigoUnidadeProduto = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando_OLE.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando_OLE.Parameters.AddWithValue("?", If(Abreviatura50, ""))
        ' The code goes last because its ? sits in the WHERE clause after the three SET
        ' placeholders; a Nothing code becomes an empty string and matches only rows whose code is
        ' empty.
        Comando_OLE.Parameters.AddWithValue("?", If(CodigoUnidadeProduto50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()
        Dim Linhas = Leitor.RecordsAffected
        Ligacao_OLE.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes by setting Excluido, so the row can still be found by BUSCAR_UMA_UNIDADE and
    ''' BUSCAR_CODIGO_DE_UMA_UNIDADE while the listings hide it. A repeated call still matches the
    ''' row and reports one affected row. The return type is String, so callers receive the Boolean
    ''' results as the text True or False.
    ''' </summary>
    Public Shared Function EXCLUIR(
                               St50 As String,
                               CodigoUnidadeProduto50 As String) As String

        Dim String_SQL As String
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        String_SQL = "UPDATE tb03UnidadeProdutos SET Excluido = True WHERE CodigoUnidadeProduto = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(CodigoUnidadeProduto50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()
        Ligacao_OLE.Close()

        Dim Linhas_afectadas = Leitor.RecordsAffected
        If Linhas_afectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads one unit by code with no Excluido filter, so units marked deleted are returned too.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_UNIDADE(
                               St50 As String,
                               CodigoCodigoUnidade50 As String) As UnidadeProduto

        Dim String_SQL As String
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        String_SQL = "SELECT CodigoUnidadeProduto, Designacao, Comentario, Excluido, Abreviatura FROM tb03UnidadeProdutos WHERE CodigoUnidadeProduto = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(CodigoCodigoUnidade50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        ' The result of Read is not checked. When no row matches, the GetString calls below throw
        ' instead of returning Nothing. A NULL column also throws.
        ' Numeracao is not read here and stays 0.
        Dim Categoria = New UnidadeProduto
        Try
            Leitor.Read()
            Categoria.Codigo_Unidade = Leitor.GetString(0)
            Categoria.Designacao = Leitor.GetString(1)
            Categoria.Comentario = Leitor.GetString(2)
            Categoria.Foi_excluido = Leitor.GetBoolean(3)
            Categoria.Abreviatura = Leitor.GetString(4)
        Finally
            ' Finally closes the connection even when one of the Get calls throws.
            Ligacao_OLE.Close()
        End Try
        Return Categoria
    End Function


    ''' <summary>
    ''' Lists the units not marked deleted, sorted by Designacao and numbered in that order; an
    ''' empty table gives an empty list, not Nothing.
    ''' </summary>
    Public Shared Function Listar_Todas_Categorias(St50 As String) As List(Of UnidadeProduto)
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand

        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        Dim String_SQL As String
        Dim Atributos As String = "CodigoUnidadeProduto, Designacao, Comentario, Excluido, Abreviatura"

        String_SQL = "SELECT " + Atributos + " FROM tb03UnidadeProdutos where Excluido = False" + " ORDER BY Designacao"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        Dim Lista_Categoria As New List(Of UnidadeProduto)
        Dim i = 1
        Do While Leitor.Read()
            Dim Categoria = New UnidadeProduto
            ' i starts at 1 and rises once per row read, so Numeracao reflects this result's order
            ' only.
            Categoria.Numeracao = i
            ' Each GetString needs a non-NULL text value, so a NULL Comentario or Abreviatura in
            ' any row stops the whole listing with an exception.
            Categoria.Codigo_Unidade = Leitor.GetString(0)
            Categoria.Designacao = Leitor.GetString(1)
            Categoria.Comentario = Leitor.GetString(2)
            Categoria.Foi_excluido = Leitor.GetBoolean(3)
            Categoria.Abreviatura = Leitor.GetString(4)
            i += 1

            Lista_Categoria.Add(Categoria)
        Loop
        Ligacao_OLE.Close()
        Return Lista_Categoria
    End Function

    ''' <summary>
    ''' Works like Listar_Todas_Categorias but keeps only designations that contain the filter text
    ''' anywhere.
    ''' </summary>
    Public Shared Function Listar_Todas_Categorias_Por_Nome_Aproximado(St50 As String, Filtro_Nome50 As String) As List(Of UnidadeProduto)
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand

        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        Dim String_SQL As String
        Dim Onde = " WHERE Designacao LIKE ? AND Excluido = False"
        Dim Atributos As String = "CodigoUnidadeProduto, Designacao, Comentario, Excluido, Abreviatura"

        String_SQL = "SELECT " + Atributos + " FROM tb03UnidadeProdutos" + Onde + " ORDER BY Designacao"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        ' The filter is wrapped in % on both sides, so 'ixa' matches 'Caixa'. A Nothing or empty
        ' filter gives %% and returns every non-deleted unit. Any % or _ in the filter also acts
        ' as a wildcard.
        Comando_OLE.Parameters.AddWithValue("?", "%" & Filtro_Nome50 & "%")

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        Dim Lista_Categoria As New List(Of UnidadeProduto)
        Dim i = 1
        Do While Leitor.Read()
            Dim Categoria = New UnidadeProduto
            Categoria.Numeracao = i
            Categoria.Codigo_Unidade = Leitor.GetString(0)
            Categoria.Designacao = Leitor.GetString(1)
            Categoria.Comentario = Leitor.GetString(2)
            Categoria.Foi_excluido = Leitor.GetBoolean(3)
            Categoria.Abreviatura = Leitor.GetString(4)
            i += 1

            Lista_Categoria.Add(Categoria)
        Loop
        Ligacao_OLE.Close()
        Return Lista_Categoria
    End Function

    ''' <summary>
    ''' Maps a designation to its code and returns Nothing when no row matches. Deleted rows are
    ''' searched too, and when several rows share the designation only the first row the reader
    ''' returns is used.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DE_UMA_UNIDADE(St50 As String,
                                DesignacaoUnidadeProduto50 As String) As String


        Dim String_SQL As String
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        String_SQL = "SELECT CodigoUnidadeProduto FROM tb03UnidadeProdutos WHERE Designacao = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(DesignacaoUnidadeProduto50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        If Not Leitor.Read() Then
            Ligacao_OLE.Close()
            Return Nothing
        End If
        Dim Codigo_Unidade = Leitor.GetString(0)


        Ligacao_OLE.Close()
        Return Codigo_Unidade
    End Function

    ''' <summary>
    ''' Counts the tb03Produtos rows whose CodigoUnidadeProduto equals the given code; COUNT yields
    ''' exactly one row, 0 when nothing matches, so the unchecked Read still lands on a value.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_USAM_ESTA_UNIDADE(St50 As String,
                                Codigo_Unidade50 As String) As Integer


        Dim String_SQL As String

        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        String_SQL = "SELECT Count(CodigoProduto) FROM tb03Produtos WHERE CodigoUnidadeProduto = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(Codigo_Unidade50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        Leitor.Read()
        ' The count passes through a String variable and is converted back to Integer on return: 3
        ' becomes "3" and then 3 again.
        Dim Quantos As String = Leitor.GetInt32(0)


        Ligacao_OLE.Close()
        Return Quantos
    End Function


    ''' <summary>
    ''' Returns the unit's designation or its abbreviation, or Nothing when the code is unknown.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_DE_UMA_UNIDADE(St50 As String,
                                Codigo_Unidade50 As String,
                                 Abreviado_ou_Completo_QUERO_O_ABREVIADO As String) As String

        Dim String_SQL As String
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        String_SQL = "SELECT Designacao, Abreviatura FROM tb03UnidadeProdutos WHERE CodigoUnidadeProduto = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(Codigo_Unidade50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        If Not Leitor.Read() Then
            Ligacao_OLE.Close()
            Return Nothing
        End If
        Dim Nome_Completo = Leitor.GetString(0)
        ' Both columns are read before the choice is made, so a NULL abbreviation throws even when
        ' the full name is wanted.
        Dim Nome_Abreviado = Leitor.GetString(1)
        Dim Forma_Final = Nome_Completo

        ' VB converts the String argument to Boolean here: "True" or a nonzero number selects the
        ' abbreviation, "False" or "0" keeps the full name, and other text such as "sim" throws
        ' InvalidCastException.
        If Abreviado_ou_Completo_QUERO_O_ABREVIADO Then
            Forma_Final = Nome_Abreviado
        End If

        Ligacao_OLE.Close()
        Return Forma_Final
    End Function

    'Buscar quantidades inteiras de produto em gabos, cartuchos, Uns
    'Catvez nao devamos buscar desta forma porque parece me mais desastrada.
    Public Shared Function BUSCAR_QUANTIDADES_DE_UMA_UNIDADE(St50 As String,
                                Codigo_Unidade50 As String) As Integer


        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        Dim String_SQL = "SELECT Quantidade FROM tb03UnidadeProdutos WHERE CodigoUnidadeProduto = ?"

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(Codigo_Unidade50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        ' With an unknown code the reader has no row and GetInt32 throws rather than giving 0;
        ' Quantidade must hold a 32-bit integer for GetInt32 to succeed.
        Leitor.Read()

        Dim Quantidade = Leitor.GetInt32(0)

        Ligacao_OLE.Close()
        Return Quantidade
    End Function

    'Carregar nome de unidade para combo box
    Public Shared Function LISTAR_NOME_DE_UNIDADE_DE_PRODUTO(St50 As String,
                                                             Ordenar_Pelo_Atributo50 As String) As List(Of String)
        Dim String_SQL As String
        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        ' ORDER BY cannot take a ? parameter, so the sort text is joined into the SQL. Only one
        ' name of letters, digits and underscores is accepted, optionally followed by one space
        ' and ASC or DESC in any case. For example, "Abreviatura desc" passes, while "Designacao,
        ' Abreviatura" or Nothing falls back to Designacao.
        If Ordenar_Pelo_Atributo50 Is Nothing OrElse Not Regex.IsMatch(Ordenar_Pelo_Atributo50, "^[A-Za-z0-9_]+( (ASC|DESC))?$", RegexOptions.IgnoreCase) Then
            Ordenar_Pelo_Atributo50 = "Designacao"
        End If

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        String_SQL = "SELECT Designacao FROM tb03UnidadeProdutos WHERE Excluido = False ORDER BY " + Ordenar_Pelo_Atributo50 + ""

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        Dim Lista_Nomes_das_unidades As New List(Of String)
        Dim Nome_da_unidade As String
        ' Only the designations of non-deleted units are returned, in the chosen order; a selected
        ' name can be turned back into a code with BUSCAR_CODIGO_DE_UMA_UNIDADE.
        Do While Leitor.Read()
            Nome_da_unidade = Leitor.GetString(0)

            Lista_Nomes_das_unidades.Add(Nome_da_unidade)
        Loop

        Ligacao_OLE.Close()
        Return Lista_Nomes_das_unidades
    End Function

    ''' <summary>
    ''' Runs the same count over tb03Produtos as QUANTOS_PRODUTOS_USAM_ESTA_UNIDADE but keeps the
    ''' result as Integer throughout; it gives 0 when no product uses the code.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_TEM_ESTA_UNIDADE_A_GROSSO(St50 As String,
                                                             CodigoUnidade50 As String) As Integer
        Dim String_SQL As String

        'Aqui abrimos a ligação
        Dim Ligacao_OLE As New OleDbConnection
        Dim Comando_OLE As New OleDbCommand
        Ligacao_OLE.ConnectionString = St50
        Ligacao_OLE.Open()

        'Quando os 2 registos estão na mesma tabela não usar Alias ou Apelido
        Dim Onde = " WHERE CodigoUnidadeProduto = ?"
        String_SQL = "SELECT COUNT(CodigoProduto) FROM tb03Produtos" + Onde + ""

        Comando_OLE.CommandText = String_SQL
        Comando_OLE.CommandType = CommandType.Text
        Comando_OLE.Connection = Ligacao_OLE
        Comando_OLE.Parameters.AddWithValue("?", If(CodigoUnidade50, ""))

        Dim Leitor As OleDbDataReader
        Leitor = Comando_OLE.ExecuteReader()

        Leitor.Read()
        Dim Quantos = Leitor.GetInt32(0)

        Ligacao_OLE.Close()
        Return Quantos
    End Function

End Class
