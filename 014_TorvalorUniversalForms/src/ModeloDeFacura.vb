''' <summary>
''' Reads and writes rows of TbModelos through OleDb, joining TbTamanhos and TbTiposDocumentos to
''' fill each ModeloDeFacura with the size and document-type names and aliases. Every shared method
''' opens its own connection from the connection string passed as St50, runs one command and closes
''' it, so calls need no set order and share no state. The listing methods first select only
''' matching CodigoModelo values and then call BUSCAR once per row, which makes each listed model
''' cost one extra query on a fresh connection. Text arguments are bound as positional "?"
''' parameters, and Nothing is replaced by an empty string before binding. Rows with Excluido set to
''' True are left out of the listings and the name list but can still be fetched by code.
''' </summary>
Public Class ModeloDeFacura
    ''' <summary>
    ''' BUSCAR sets this to 1 on every object it builds, so models returned by the listing methods
    ''' all carry 1 rather than their position or the table's Ordem column.
    ''' </summary>
    Public Property NumeroOrdem As Integer
    Public Property CodigoModelo As String
    Public Property NomeModelo As String
    Public Property CodigoTamnaho As String
    Public Property NomeTamanho As String
    Public Property CodigoTipo As String
    Public Property NomeTipo As String
    Public Property ApelidoModelo As String
    Public Property ApelidoTamanho As String
    Public Property ApelidoTipo As String
    Public Property Comentario As String
    ''' <summary>
    ''' Written as False by ADICIONAR and never changed by the update methods; LISTAR,
    ''' LISTAR_MODELOS_DO_TIPO_X_TAMANHO_X and LISTAR_TODOS_NOMES skip rows where it is True.
    ''' </summary>
    Public Property Excluido As Boolean
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Stores the connection string on the instance; the shared methods ignore it and use the St50
    ''' they are given.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Inserts one model row and returns True once the command has run; a failing open or insert
    ''' raises an exception instead of returning False.
    ''' </summary>
    Public Shared Function ADICIONAR(St50 As String,
                               IdTamanho50 As String,
                               IdTipo50 As String,
                               IdModelo50 As String,
                               NomeModelo50 As String,
                               Apelido50 As String,
                               Comentario50 As String,
                               Ordem50 As Integer) As Boolean

        Dim Valores_dos_campos80 As String

        Dim Query_de_insercao80 As String

        Dim CAMPOS As String = "CodigoTamanho, CodigoTipoDocumento, CodigoModelo, Designacao, Apelido, Comentario, Excluido, Ordem"

        Dim VALOR1 As String

        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        ' Four placeholders here and two in VALOR2 give six "?" in all, which must match the six
        ' AddWithValue calls below in count and order.
        VALOR1 = "?, " +
                 "?, " +
                 "?, " +
                 "?,"

        Dim VALOR2 As String
        ' Excluido and Ordem are written into the SQL text as literals, so only the six text
        ' columns travel as parameters; for Ordem50 = 3 the values list ends "?, ?, False, 3".
        VALOR2 = "?, " +
                 "?, " +
                 "False, " &
                 Ordem50 & ""

        Valores_dos_campos80 = VALOR1 + VALOR2


        Query_de_insercao80 = "INSERT INTO TbModelos (" + CAMPOS + ") VALUES (" + Valores_dos_campos80 + ")"

        Comando_local80.CommandText = Query_de_insercao80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80
        ' OleDb binds "?" by position and ignores the parameter name, so these calls must follow
        ' the CAMPOS order: size, type, model code, name, alias, comment; swapping two lines
        ' stores values in the wrong columns.
        Comando_local80.Parameters.AddWithValue("?", If(IdTamanho50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(IdTipo50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(IdModelo50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(NomeModelo50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(Apelido50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(Comentario50, ""))


        Reader_local80 = Comando_local80.ExecuteReader
        Conexao_local80.Close()

        Return True

    End Function

    ''' <summary>
    ''' Rewrites size, type, name, alias, comment and order of the row whose CodigoModelo equals
    ''' IdModelo50, returning True when at least one row changed and False when no row has that
    ''' code.
    ''' </summary>
    Public Shared Function ACTUALIZA(St50 As String,
                                     IdTamanho50 As String,
                                     IdTipo50 As String,
                                     IdModelo50 As String,
                                     NomeModelo50 As String,
                                     Apelido50 As String,
                                     Comentario50 As String,
                                     Ordem50 As Integer) As Boolean

        Dim CondicaoActualizacao80, CAMPOS_E_VALORES As String

        Dim QueryDeActualizacao80 As String

        Dim CAMPOS As String = "CodigoTamanho, CodigoTipoDocumento, CodigoModelo, Designacao, Apelido, Comentario, Excluido, Ordem"

        Dim CAMPOS_E_VALORES1 As String

        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        ' The model code is not in the SET list; it serves only as the key in the WHERE clause, so
        ' this method cannot rename a code (ACTUALIZA_CODIGO does that).
        CAMPOS_E_VALORES1 = "CodigoTamanho = ?, " +
                "CodigoTipoDocumento = ?, " +
                "Designacao = ?,"

        Dim CAMPOS_E_VALORES2 As String
        ' Ordem is concatenated as a number, so only five "?" sit in SET and the sixth is the
        ' WHERE key.
        CAMPOS_E_VALORES2 = "Apelido = ?, " +
                 "Comentario = ?, " +
                 "Ordem = " & Ordem50 & ""

        CAMPOS_E_VALORES = CAMPOS_E_VALORES1 + CAMPOS_E_VALORES2

        CondicaoActualizacao80 = " WHERE " +
                 "CodigoModelo = ?"

        QueryDeActualizacao80 = "UPDATE TbModelos SET " + CAMPOS_E_VALORES + "" + CondicaoActualizacao80 + ""


        Comando_local80.CommandText = QueryDeActualizacao80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80
        ' Order follows the SET clause and then the WHERE clause, which is why the model code is
        ' added last even though it is the third argument.
        Comando_local80.Parameters.AddWithValue("?", If(IdTamanho50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(IdTipo50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(NomeModelo50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(Apelido50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(IdModelo50, ""))


        Reader_local80 = Comando_local80.ExecuteReader


        ' RecordsAffected reports how many rows the UPDATE changed; it is read before Close so the
        ' count is taken from the live reader.
        Dim linhasAfectadas80 As Integer = Reader_local80.RecordsAffected


        Conexao_local80.Close()

        ' Zero affected rows means no row had that model code, which the caller sees as False.
        If linhasAfectadas80 >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Assigns IdModelo50 as the new CodigoModelo of every row whose alias, name, size code and
    ''' type code all match, so a model can get a new code when it is identified by its other fields
    ''' instead of its current code.
    ''' </summary>
    Public Shared Function ACTUALIZA_CODIGO(St50 As String,
                                     IdTamanho50 As String,
                                     IdTipo50 As String,
                                     IdModelo50 As String,
                                     NomeModelo50 As String,
                                     Apelido50 As String) As Boolean

        Dim Campos_e_valores80 As String

        Dim QueryDeActualizacao80 As String
        Dim Condicao_para_actualizacao80 As String

        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        ' Only the code changes; Comentario, Ordem and Excluido keep their stored values.
        Campos_e_valores80 = "CodigoModelo = ?"
        Condicao_para_actualizacao80 = " WHERE " +
                 "Apelido = ? AND " +
                 "Designacao = ? and " +
                 "CodigoTamanho = ? and " +
                 "CodigoTipoDocumento = ?"

        QueryDeActualizacao80 = "UPDATE TbModelos SET " + Campos_e_valores80 + "" + Condicao_para_actualizacao80 + ""

        Comando_local80.CommandText = QueryDeActualizacao80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80
        ' The first question mark is the new model code in SET and the fourth is the
        ' CodigoTamanho filter in WHERE.
        Comando_local80.Parameters.AddWithValue("?", If(IdModelo50, ""))
        ' The remaining parameters follow the WHERE order Apelido, Designacao, CodigoTamanho,
        ' CodigoTipoDocumento, not the order of the method's arguments.
        Comando_local80.Parameters.AddWithValue("?", If(Apelido50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(NomeModelo50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(IdTamanho50, ""))
        Comando_local80.Parameters.AddWithValue("?", If(IdTipo50, ""))


        Reader_local80 = Comando_local80.ExecuteReader


        Dim linhasAfectadas80 As Integer = Reader_local80.RecordsAffected


        Conexao_local80.Close()

        ' True when one or more rows were renamed; if several rows share the same alias, name,
        ' size and type, all of them receive the same new code.
        If linhasAfectadas80 >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Loads one model by its code together with its size and document-type names, using an
    ''' implicit join of three tables in the WHERE clause.
    ''' </summary>
    Public Shared Function BUSCAR(St50 As String, CodigoModelo50 As String) As ModeloDeFacura


        Dim CampoComQFTS_TbModelos80, CampoSemQFTS_TbModelos80 As String
        Dim CampoComQFTS_TbTamnahosFacturas80 As String
        Dim Campos_a_selecionar80 As String
        Dim Campos_TbModelos80 As String
        Dim Tabelas80 As String

        Dim Condicao_de_selecao80 As String

        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        ' The eleven selected columns are read back by index below, so adding, removing or
        ' reordering a column here means renumbering every Reader_local80(n) in the same way.
        CampoComQFTS_TbModelos80 = "M.CodigoTamanho, M.CodigoTipoDocumento, M.CodigoModelo, M.Designacao, M.Apelido,"

        CampoSemQFTS_TbModelos80 = "M.Comentario, M.Excluido,"

        ' TbTamanhos and TbTiposDocumentos both have Designacao and Apelido, so the aliases T and
        ' C and index positions, not column names, tell the values apart.
        CampoComQFTS_TbTamnahosFacturas80 = "T.Designacao, T.Apelido, C.Designacao, C.Apelido"

        ' The join conditions sit in the WHERE clause, so a model whose size or type code has no
        ' matching row in the other tables returns no row at all.
        Condicao_de_selecao80 = " WHERE " +
            "M.CodigoModelo = ?" +
            " AND M.CodigoTamanho = T.CodigoTamanho AND M.CodigoTipoDocumento = C.CodigoTipoDocumento"

        Campos_TbModelos80 = CampoComQFTS_TbModelos80 + CampoSemQFTS_TbModelos80 + CampoComQFTS_TbTamnahosFacturas80

        Tabelas80 = "TbModelos as M, TbTamanhos as T, TbTiposDocumentos as C"

        Campos_a_selecionar80 = "SELECT " + Campos_TbModelos80 + " FROM " + Tabelas80 + "" + Condicao_de_selecao80 + ""
        Campos_a_selecionar80 = Campos_a_selecionar80

        Comando_local80.CommandText = Campos_a_selecionar80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80
        ' The single "?" is the model code in the WHERE clause.
        Comando_local80.Parameters.AddWithValue("?", If(CodigoModelo50, ""))


        Reader_local80 = Comando_local80.ExecuteReader

        ' Only the first row is read; with the join keyed on one model code, more rows would only
        ' appear if TbTamanhos or TbTiposDocumentos held duplicate codes.
        Reader_local80.Read()

        Dim NovoModelo As New ModeloDeFacura(St50)
        NovoModelo.NumeroOrdem = 1
        ' Indexes 0 to 6 come from TbModelos (M), 7 and 8 from TbTamanhos (T) and 9 and 10 from
        ' TbTiposDocumentos (C).
        NovoModelo.CodigoTamnaho = Reader_local80(0)
        NovoModelo.CodigoTipo = Reader_local80(1)
        NovoModelo.CodigoModelo = Reader_local80(2)
        NovoModelo.NomeModelo = Reader_local80(3)
        NovoModelo.ApelidoModelo = Reader_local80(4)
        NovoModelo.Comentario = Reader_local80(5)
        NovoModelo.Excluido = Reader_local80(6)
        NovoModelo.NomeTamanho = Reader_local80(7)
        NovoModelo.ApelidoTamanho = Reader_local80(8)
        NovoModelo.NomeTipo = Reader_local80(9)
        NovoModelo.ApelidoTipo = Reader_local80(10)

        Conexao_local80.Close()
        Return NovoModelo

    End Function

    ''' <summary>
    ''' Returns every model not marked as deleted whose size and type codes exist in their tables,
    ''' each loaded in full through BUSCAR.
    ''' </summary>
    Public Shared Function LISTAR(St50) As List(Of ModeloDeFacura)

        Dim Campos_a_selecionar80 As String
        Dim Condicao_de_selecao80, Condicao_de_selecao81 As String

        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Dim Lista_de_modelos80 As List(Of ModeloDeFacura)
        Dim Modelo_temporario80 As ModeloDeFacura
        Dim Modelo_a_carregar80 As String

        Dim Tabelas80 As String

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        Condicao_de_selecao80 = " WHERE M.Excluido = False"

        Condicao_de_selecao81 = " AND M.CodigoTamanho = T.CodigoTamanho AND M.CodigoTipoDocumento = C.CodigoTipoDocumento"

        Tabelas80 = "TbModelos as M, TbTamanhos as T, TbTiposDocumentos as C"

        ' Only the code is selected here; the join with T and C keeps this list consistent with
        ' what BUSCAR can load, since BUSCAR uses the same joins.
        Campos_a_selecionar80 = "SELECT " + "M.CodigoModelo" + " FROM " + Tabelas80 + "" + Condicao_de_selecao80 + Condicao_de_selecao81 + ""

        Comando_local80.CommandText = Campos_a_selecionar80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80


        Reader_local80 = Comando_local80.ExecuteReader

        Lista_de_modelos80 = New List(Of ModeloDeFacura)


        Dim Contador As Integer = 0

        ' The outer reader stays open on this connection while each BUSCAR call opens and closes a
        ' second one, so n rows mean n + 1 queries.
        While Reader_local80.Read()
            Contador += 1


            Modelo_temporario80 = New ModeloDeFacura(St50)

            Modelo_a_carregar80 = Reader_local80(0)

            ' BUSCAR returns a new object, replacing the instance created on the previous line,
            ' and the result keeps the St50 connection string.
            Modelo_temporario80 = ModeloDeFacura.BUSCAR(St50, Modelo_a_carregar80)

            Lista_de_modelos80.Add(Modelo_temporario80)

        End While

        Conexao_local80.Close()

        Return Lista_de_modelos80

    End Function

    'Para preencher a DataGridView
    Public Shared Function LISTAR_MODELOS_DO_TIPO_X_TAMANHO_X(St50 As String, NomeTipo50 As String, NomeTamanho50 As String) As List(Of ModeloDeFacura)

        Dim Campos_a_selecionar80 As String
        Dim Condicao_de_selecao80, Condicao_de_selecao81, Condicao_de_selecao1, Condicao_de_selecao2 As String
        Dim Condicao_geral80 As String

        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Dim Lista_de_modelos80 As List(Of ModeloDeFacura)
        Dim Modelo_temporario80 As ModeloDeFacura
        Dim Modelo_a_carregar80 As String

        Dim Tabelas80 As String

        Condicao_de_selecao1 = ""
        Condicao_de_selecao2 = ""
        Condicao_geral80 = ""
        Dim Chave_imaginaria80 As Boolean = False

        Chave_imaginaria80 = Not UCase(NomeTipo50) = "TODOS" And Not UCase(NomeTipo50) = "TODAS" And Not UCase(NomeTipo50) = ""

        If Chave_imaginaria80 = True Then

            Dim DesignacaoDosTiposCodigo80 As String
            ' The name is turned into a type code by another class's lookup, and the code, not the
            ' name, is compared with M.CodigoTipoDocumento.
            DesignacaoDosTiposCodigo80 = TipoDocFacturas.BUSCAR_CODIGO_POR_DESIGNACAO(St50, NomeTipo50)
            Condicao_de_selecao1 = " AND M.CodigoTipoDocumento = ?"
            ' Parameters are added before the command text exists; this works because OleDb
            ' matches them by position, and the type filter is added first because
            ' Condicao_de_selecao1 comes before Condicao_de_selecao2 in the WHERE text.
            Comando_local80.Parameters.AddWithValue("?", If(DesignacaoDosTiposCodigo80, ""))

        End If


        'inicio da criacao
        Dim Chave_imaginaria81 As Boolean = False


        Condicao_de_selecao2 = ""

        Chave_imaginaria81 = Not UCase(NomeTamanho50) = "TODOS" And Not UCase(NomeTamanho50) = "TODAS" And Not UCase(NomeTamanho50) = ""

        If Chave_imaginaria81 = True Then

            'Determinamos o Codigo do Tamanho por meio da Designacao que nos é passada
            Dim DesignacaoDosTamanhosCodigo80 As String
            DesignacaoDosTamanhosCodigo80 = TamanhoFactura.BUSCAR_CODIGO_POR_DESIGNACAO1(St50, NomeTamanho50)


            Condicao_de_selecao2 = " AND M.CodigoTamanho = ?"
            Comando_local80.Parameters.AddWithValue("?", If(DesignacaoDosTamanhosCodigo80, ""))

        End If

        'fim da criacao

        Condicao_geral80 = Condicao_de_selecao1 + Condicao_de_selecao2

        ' The connection is opened only after both lookups, each of which uses its own connection.
        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        Condicao_de_selecao80 = " WHERE M.Excluido = False"
        ' The optional filters are inserted after "Excluido = False" and before the join
        ' conditions; any order works in SQL, but the "?" order must still be type then size.
        Dim Condicao_geral82 As String = Condicao_de_selecao80 + Condicao_geral80


        Condicao_de_selecao81 = " AND M.CodigoTamanho = T.CodigoTamanho AND M.CodigoTipoDocumento = C.CodigoTipoDocumento"

        Tabelas80 = "TbModelos as M, TbTamanhos as T, TbTiposDocumentos as C"

        Campos_a_selecionar80 = "SELECT " + "M.CodigoModelo" + " FROM " + Tabelas80 + "" + Condicao_geral82 + Condicao_de_selecao81 + ""

        Comando_local80.CommandText = Campos_a_selecionar80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80


        Reader_local80 = Comando_local80.ExecuteReader

        Lista_de_modelos80 = New List(Of ModeloDeFacura)


        Dim Contador As Integer = 0

        While Reader_local80.Read()
            Contador += 1


            Modelo_temporario80 = New ModeloDeFacura(St50)

            Modelo_a_carregar80 = Reader_local80(0)

            ' As in LISTAR, each code found triggers one BUSCAR query on a separate connection.
            Modelo_temporario80 = ModeloDeFacura.BUSCAR(St50, Modelo_a_carregar80)

            Lista_de_modelos80.Add(Modelo_temporario80)

        End While

        Conexao_local80.Close()

        Return Lista_de_modelos80

    End Function

    ''' <summary>
    ''' Returns the CodigoModelo of the first row whose Designacao equals the given text; it is an
    ''' instance method although it uses only its arguments.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(St50 As String, Designacao50 As String) As String
        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Dim Query_local80, Provincia_temporaria80 As String

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        Query_local80 = "SELECT CodigoModelo FROM TbModelos WHERE Designacao = ?"


        Comando_local80.CommandText = Query_local80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80
        Comando_local80.Parameters.AddWithValue("?", If(Designacao50, ""))


        Reader_local80 = Comando_local80.ExecuteReader

        ' Read is called once, so when several models share a name only the first returned row's
        ' code is given back.
        Reader_local80.Read()

        Provincia_temporaria80 = Reader_local80(0)

        Conexao_local80.Close()

        Return Provincia_temporaria80

    End Function

    ''' <summary>
    ''' The reverse lookup: the Designacao of the model with the given code, taken from the first
    ''' returned row.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO(St50 As String, Codigo_Municipio50 As String) As String
        Dim Conexao_local80 As New OleDb.OleDbConnection
        Dim Comando_local80 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local80 As Data.OleDb.OleDbDataReader

        Dim Query_local80, Provincia_temporaria80 As String

        Conexao_local80.ConnectionString = St50
        Conexao_local80.Open()

        Query_local80 = "SELECT Designacao FROM TbModelos WHERE CodigoModelo = ?"


        Comando_local80.CommandText = Query_local80
        Comando_local80.CommandType = CommandType.Text
        Comando_local80.Connection = Conexao_local80
        Comando_local80.Parameters.AddWithValue("?", If(Codigo_Municipio50, ""))


        Reader_local80 = Comando_local80.ExecuteReader

        Reader_local80.Read()

        Provincia_temporaria80 = Reader_local80(0)

        Conexao_local80.Close()

        Return Provincia_temporaria80

    End Function

    ''' <summary>
    ''' All non-deleted model names in alphabetical order, without joining the size or type tables,
    ''' so names whose codes have no match in those tables are still listed.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(St50 As String) As List(Of String)
        Dim Conexao_local40 As New OleDb.OleDbConnection
        Dim Comando_local40 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local40 As Data.OleDb.OleDbDataReader

        Dim Lista_de_nomes40 As List(Of String)

        Conexao_local40.ConnectionString = St50
        Conexao_local40.Open()

        Comando_local40.CommandText = "SELECT Designacao FROM TbModelos where Excluido = False ORDER BY Designacao"
        Comando_local40.CommandType = CommandType.Text
        Comando_local40.Connection = Conexao_local40

        Reader_local40 = Comando_local40.ExecuteReader

        Lista_de_nomes40 = New List(Of String)

        While Reader_local40.Read()
            ' GetString reads column 0 as text; a NULL Designacao would make it throw rather than
            ' add an empty entry.
            Lista_de_nomes40.Add(Reader_local40.GetString(0))
        End While

        Conexao_local40.Close()

        Return Lista_de_nomes40

    End Function

    ''' <summary>
    ''' Reads from Tb00Municipios, not TbModelos: the names of non-deleted rows whose
    ''' CodigoProvincia equals the given code, sorted by name.
    ''' </summary>
    Public Function LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_CODIGO_PROVINCIA(St50 As String, IdProvincia50 As String) As List(Of String)
        Dim Conexao_local40 As New OleDb.OleDbConnection
        Dim Comando_local40 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local40 As Data.OleDb.OleDbDataReader

        Dim Lista_de_nomes40 As List(Of String)

        Conexao_local40.ConnectionString = St50
        Conexao_local40.Open()

        Comando_local40.CommandText = "SELECT Designacao FROM Tb00Municipios where CodigoProvincia = ? and Excluido = False ORDER BY Designacao"
        Comando_local40.CommandType = CommandType.Text
        Comando_local40.Connection = Conexao_local40
        Comando_local40.Parameters.AddWithValue("?", If(IdProvincia50, ""))

        Reader_local40 = Comando_local40.ExecuteReader

        Lista_de_nomes40 = New List(Of String)

        While Reader_local40.Read()
            Lista_de_nomes40.Add(Reader_local40.GetString(0))
        End While

        Conexao_local40.Close()

        Return Lista_de_nomes40

    End Function

    ''' <summary>
    ''' Like the method above, but the province is given by name; the subquery turns that name into
    ''' its CodigoProvincia inside one command.
    ''' </summary>
    Public Function LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_NOME_PROVINCIA(St50 As String, NomeProvincia50 As String) As List(Of String)
        Dim Conexao_local40 As New OleDb.OleDbConnection
        Dim Comando_local40 As New System.Data.OleDb.OleDbCommand
        Dim Reader_local40 As Data.OleDb.OleDbDataReader

        Dim Lista_de_nomes40 As List(Of String)

        Conexao_local40.ConnectionString = St50
        Conexao_local40.Open()

        ' The subquery is compared with "=", so it must yield at most one code; a name matching no
        ' province gives an empty list.
        Comando_local40.CommandText = "SELECT Designacao FROM Tb00Municipios where " & _
                                            "CodigoProvincia = (SELECT CodigoProvincia FROM Tb00Provincias WHERE " & _
                                            "Designacao = ?) and Excluido = False ORDER BY Designacao"

        Comando_local40.CommandType = CommandType.Text
        Comando_local40.Connection = Conexao_local40
        Comando_local40.Parameters.AddWithValue("?", If(NomeProvincia50, ""))

        Reader_local40 = Comando_local40.ExecuteReader

        Lista_de_nomes40 = New List(Of String)

        While Reader_local40.Read()
            Lista_de_nomes40.Add(Reader_local40.GetString(0))
        End While

        Conexao_local40.Close()

        Return Lista_de_nomes40

    End Function

End Class
