''' <summary>
''' Manages service categories stored in the tb011CategoriaServicos table over OleDb, and also
''' serves as the record type that its own queries fill and return. Each method opens its own
''' connection from the string given to the constructor, runs one statement and closes it, so calls
''' share no state beyond that string. Values are bound as positional "?" parameters, which OleDb
''' matches in the order they are added. Deletion only sets the Excluido flag. The listing methods
''' hide flagged rows, but the lookups by code or name still see them.
''' </summary>
Public Class CategoriaServico
    Public Property Numeracao As Integer
    Public Property Codigo_Categoria As String
    Public Property Designacao As String
    Public Property Comentario As String
    ''' <summary>
    ''' Filled from the Excluido column by BUSCAR_UMA_CATEGORIA_POR_CODIGO, so True means the row
    ''' was flagged by EXCLUIR; the listing methods leave it False.
    ''' </summary>
    Public Property EstadoServico As Boolean

    ''' <summary>
    ''' Copied into every CategoriaServico this class builds, so returned objects can run further
    ''' queries against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Function ADICIONAR1(Designacao50 As String, Comentario50 As String) As String
        ' The number comes from a helper for the Numeracao column and also forms the code, so both
        ' stored values stay in step.
        Dim NovaNumeracao = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb011CategoriaServicos", "Numeracao")
        ' Builds the category code by prefixing the number, e.g. 12 gives "CAT012" and 5 gives
        ' "CAT05"; the number is not padded.
        Dim CodigoCategoria = "CAT0" & NovaNumeracao

        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        'Conexao
        Dim CamposAdicionados As String = "Numeracao, CodigoCategoriaServico, Designacao, Comentario, Excluido"
        ' The number and code are placed in the SQL text, while Designacao and Comentario go
        ' through the two "?" parameters; new rows start with Excluido False.
        Dim ValoresAdicionados As String = NovaNumeracao & ", '" & CodigoCategoria & "', ?," & _
                                    " ?, False"

        Dim StringInstrucaoSQL As String = "INSERT INTO tb011CategoriaServicos" & _
                        " (" & CamposAdicionados & ") VALUES (" & ValoresAdicionados & ")"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ' Nothing is stored as an empty string, so later GetString reads of these columns do not
        ' meet a null from this path.
        ComandoL.Parameters.AddWithValue("?", If(Designacao50, ""))
        ComandoL.Parameters.AddWithValue("?", If(Comentario50, ""))

        ' Finally closes the connection even when the insert throws, and the exception still
        ' reaches the caller.
        Try
            DataReaderL = ComandoL.ExecuteReader()
        Finally
            ConexaoL.Close()
        End Try

        ' Returns the generated code so the caller can refer to the new row, for example in
        ' ACTUALIZAR1 or EXCLUIR.
        Return CodigoCategoria
    End Function

    Function ACTUALIZAR1(CodigoCategoria50 As String, Designacao50 As String, Comentario50 As String) As Boolean
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        'Conexao
        Dim StringInstrucaoSQL As String = "UPDATE tb011CategoriaServicos SET " & _
                                            "Designacao = ?, Comentario = ?" & _
                                        " WHERE CodigoCategoriaServico = ?"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ' Parameter order must follow the placeholders: Designacao, then Comentario, then the code
        ' in the WHERE clause.
        ComandoL.Parameters.AddWithValue("?", If(Designacao50, ""))
        ComandoL.Parameters.AddWithValue("?", If(Comentario50, ""))
        ComandoL.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        DataReaderL = ComandoL.ExecuteReader()
        Dim LinhasAlteradas = DataReaderL.RecordsAffected
        ConexaoL.Close()

        ' Succeeds only when exactly one row changed: an unknown code gives 0 and duplicate codes
        ' give more than 1, and both return False.
        If LinhasAlteradas = 1 Then Return True Else Return False
    End Function

    Function EXCLUIR(Codigo_Categoria50 As String) As Boolean
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        'Conexao
        Dim StringInstrucaoSQL As String = "UPDATE tb011CategoriaServicos SET Excluido = True" &
                                        " WHERE CodigoCategoriaServico = ?"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ComandoL.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))

        DataReaderL = ComandoL.ExecuteReader()
        Dim LinhasAlteradas = DataReaderL.RecordsAffected
        ConexaoL.Close()

        ' True only when one row was flagged; an already flagged row still counts as one affected
        ' row.
        If LinhasAlteradas = 1 Then Return True Else Return False
    End Function


    Function BUSCAR_UMA_CATEGORIA_POR_CODIGO(CodigoCategoria50 As String) As CategoriaServico
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        'Conexao
        Dim Campos As String = "CodigoCategoriaServico, Designacao, Comentario, Excluido"
        Dim StringInstrucaoSQL As String = "SELECT " & Campos & " FROM tb011CategoriaServicos " &
                                                    "WHERE CodigoCategoriaServico = ?"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ComandoL.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))

        DataReaderL = ComandoL.ExecuteReader()
        ' The code must match a row; the result of Read is not checked, so with no match the
        ' GetString calls below throw.
        DataReaderL.Read()

        ' Numeracao is left at 0 here, because this query does not select that column.
        Dim Servico As New CategoriaServico(String_de_conexao_local80)
        Servico.Codigo_Categoria = DataReaderL.GetString(0)
        Servico.Designacao = DataReaderL.GetString(1)
        Servico.Comentario = DataReaderL.GetString(2)
        ' Excluido is read into EstadoServico, so a flagged category comes back with True.
        Servico.EstadoServico = DataReaderL.GetBoolean(3)
        ConexaoL.Close()
        Return Servico
    End Function

    Function BUSCAR_NOME_DE_CATEGORIA(CodigoCategoria50 As String) As String
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()
        Dim StringInstrucaoSQL As String = "SELECT Designacao FROM tb011CategoriaServicos WHERE CodigoCategoriaServico = ?"
        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ComandoL.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        DataReaderL = ComandoL.ExecuteReader()
        Dim NomeTipo = ""
        ' An unknown code yields an empty string instead of an error.
        If DataReaderL.Read() Then NomeTipo = DataReaderL.GetString(0)
        ConexaoL.Close()

        Return NomeTipo
    End Function
    Function BUSCAR_CODIGO_DE_CATEGORIA(DesignacaoCategoria50 As String) As String
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader

        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        'Conexao
        Dim StringInstrucaoSQL As String = "SELECT CodigoCategoriaServico FROM tb011CategoriaServicos WHERE Designacao = ?"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ComandoL.Parameters.AddWithValue("?", If(DesignacaoCategoria50, ""))

        DataReaderL = ComandoL.ExecuteReader()
        Dim Codigo = ""
        ' When several rows share the same Designacao, only the first one the reader returns is
        ' used; with no match the result is an empty string.
        If DataReaderL.Read() Then Codigo = DataReaderL.GetString(0)

        ConexaoL.Close()

        Return Codigo
    End Function

    Function ESTA_CATEGORIA_JA_EXISTE(Nome_do_Produto50 As String) As String
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        ' Matches the exact Designacao, including flagged rows, so a deleted name still counts as
        ' taken.
        Dim NomeCliente = " WHERE Designacao = ?"
        Dim StringInstrucaoSQL As String = "SELECT COUNT(CodigoCategoriaServico) FROM tb011CategoriaServicos" & NomeCliente & ""

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ComandoL.Parameters.AddWithValue("?", If(Nome_do_Produto50, ""))

        DataReaderL = ComandoL.ExecuteReader()
        DataReaderL.Read()

        ' COUNT always returns one row, so the unchecked Read is enough here; zero means the name
        ' is free.
        Dim ClientesTotal = DataReaderL.GetInt32(0)

        ConexaoL.Close()

        ' The check is a plain count above zero, e.g. two rows named alike still give the same
        ' answer as one.
        Return ClientesTotal > 0
    End Function

    Function LISTAR_TODAS_CATEGORIAS() As List(Of CategoriaServico)
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()


        'Conexao
        Dim CondicionadoPor As String = " WHERE Excluido = False"
        Dim Campos As String = "CodigoCategoriaServico, Designacao, Comentario"
        Dim StringInstrucaoSQL As String = "SELECT " & Campos & " FROM tb011CategoriaServicos" & CondicionadoPor & " ORDER BY Designacao"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL

        DataReaderL = ComandoL.ExecuteReader()

        Dim Lista As New List(Of CategoriaServico)
        ' Numeracao is set to the 1-based position in this result, not the stored Numeracao, so it
        ' changes whenever the filter or the order changes.
        Dim conter = 1
        While DataReaderL.Read
            Dim Servico As New CategoriaServico(String_de_conexao_local80)
            Servico.Numeracao = conter
            Servico.Codigo_Categoria = DataReaderL.GetString(0)
            Servico.Designacao = DataReaderL.GetString(1)
            ' Comentario is read with GetString, so a row holding null there would throw; rows
            ' written by ADICIONAR1 hold an empty string instead.
            Servico.Comentario = DataReaderL.GetString(2)

            conter += 1
            Lista.Add(Servico)
        End While
        ConexaoL.Close()

        Return Lista
    End Function

    Function LISTAR_TODAS_CATEGORIAS_por_nome(Nome50 As String) As List(Of CategoriaServico)
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()


        'Conexao
        Dim CondicionadoPor As String = " WHERE Excluido = False and Designacao Like ?"
        Dim Campos As String = "CodigoCategoriaServico, Designacao, Comentario"
        Dim StringInstrucaoSQL As String = "SELECT " & Campos & " FROM tb011CategoriaServicos" & CondicionadoPor & "  ORDER BY Designacao"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL
        ' Wraps the term for a contains-match, e.g. "lav" becomes "%lav%"; Nothing becomes "%%",
        ' which matches every active row.
        ComandoL.Parameters.AddWithValue("?", "%" & Nome50 & "%")

        DataReaderL = ComandoL.ExecuteReader()

        Dim Lista As New List(Of CategoriaServico)
        Dim conter = 1
        While DataReaderL.Read
            Dim Servico As New CategoriaServico(String_de_conexao_local80)
            ' Positions restart at 1 for each search, as in LISTAR_TODAS_CATEGORIAS.
            Servico.Numeracao = conter
            Servico.Codigo_Categoria = DataReaderL.GetString(0)
            Servico.Designacao = DataReaderL.GetString(1)
            Servico.Comentario = DataReaderL.GetString(2)

            conter += 1
            Lista.Add(Servico)
        End While
        ConexaoL.Close()

        Return Lista
    End Function


    Function LISTAR_NOME_DE_CATEGORIA_Activas() As List(Of String)
        Dim ConexaoL As New OleDb.OleDbConnection
        Dim ComandoL As New OleDb.OleDbCommand
        Dim DataReaderL As OleDb.OleDbDataReader
        ConexaoL.ConnectionString = String_de_conexao_local80
        ConexaoL.Open()

        ' Returns only names of active rows, sorted, which suits filling a choice list whose
        ' picked name can then be turned into a code with BUSCAR_CODIGO_DE_CATEGORIA.
        Dim CondicionadoPor As String = " where Excluido = False"
        Dim StringInstrucaoSQL As String = "SELECT Designacao FROM tb011CategoriaServicos" & CondicionadoPor & " ORDER BY Designacao"

        ComandoL.CommandText = StringInstrucaoSQL
        ComandoL.CommandType = CommandType.Text
        ComandoL.Connection = ConexaoL

        DataReaderL = ComandoL.ExecuteReader()

        Dim Lista As New List(Of String)
        While DataReaderL.Read
            ' Duplicate names are kept as separate entries, since the query does not use DISTINCT.
            Dim Cliente = DataReaderL.GetString(0)
            Lista.Add(Cliente)
        End While
        ConexaoL.Close()

        Return Lista
    End Function

End Class
