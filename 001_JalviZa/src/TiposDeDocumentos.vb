' Reads and writes rows of the tb100TiposDocAGT table through OleDb. Each row is one document
' type, and each carries three series codes chosen by the origin letter P, M or I. Each instance
' keeps only the connection string given to its constructor; every method opens its own
' OleDbConnection, runs one parameterised command and closes it, so no connection or reader is
' shared between calls. Lookups and listings return new TiposDeDocumentos objects built with the
' same connection string and filled from columns read by position, while deletion only sets the
' Excluido flag, which the full listing filters out.
Imports System.Data.OleDb
''' <summary>
''' Instances act both as the holder of one row's values and as the object whose methods query and
''' change the table.
''' </summary>
Public Class TiposDeDocumentos
    Public Property Numero As Integer
    Public Property Codigo_Tipo As String
    Public Property Nome As String
    Public Property Apelido As String
    Public Property Modulo As String
    Public Property Comentario As String
    Public Property Codigo_da_serie_Aplicacao As String
    Public Property Codigo_da_serie_Manual As String
    Public Property Codigo_da_serie_Integrado As String

    ''' <summary>
    ''' Set only by the constructor and handed on to every object these methods create, so returned
    ''' objects point at the same database as their creator.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Only stores the string; no connection is opened here, so a bad connection string fails at
    ''' the first method call, not at construction.
    ''' </summary>
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub

    ''' <summary>
    ''' Maps the origin letter to a column: "P" or any unrecognised value reads
    ''' CodigoSerieAplicacao, "M" reads CodigoSerieManual and "I" reads CodigoSerieIntegrado. The
    ''' comparison is case-sensitive, so "m" falls back to the application column. Only the first
    ''' returned row is read; if none matches, Read returns False and GetString throws, while the
    ''' Finally block still closes the connection.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DA_SERIE_POR_CODIGO_TIPO_DOCUMENTO(ByVal CodigoTipoDocumento50 As String, Origem_P_ou_M_ou_I50 As String) As String

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim Campo_da_Linha As String
        Dim Campo_COmpleto As String = ""
        Dim where As String

        If Origem_P_ou_M_ou_I50 = "P" Then
            Campo_COmpleto = "CodigoSerieAplicacao"
        ElseIf Origem_P_ou_M_ou_I50 = "M" Then
            Campo_COmpleto = "CodigoSerieManual"
        ElseIf Origem_P_ou_M_ou_I50 = "I" Then
            Campo_COmpleto = "CodigoSerieIntegrado"
        Else
            Campo_COmpleto = "CodigoSerieAplicacao"
        End If

        where = " WHERE CodigoTipoDocumento = ?"

        ' The column name is concatenated into the SQL but comes only from the fixed list above,
        ' not from the caller; for example, origin "I" gives SELECT CodigoSerieIntegrado FROM
        ' tb100TiposDocAGT WHERE CodigoTipoDocumento = ?.
        Campo_da_Linha = "SELECT " & Campo_COmpleto & " FROM tb100TiposDocAGT" & where

        Comando_Local.CommandText = Campo_da_Linha
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        ' OleDb binds parameters by position, not by name, so each "?" is filled in the order
        ' AddWithValue is called; a Nothing code is sent as an empty string so the parameter
        ' always has a value.
        Comando_Local.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))

        Resultados_Local = Comando_Local.ExecuteReader
        Dim CodigoDaSerie As String

        Try
            Resultados_Local.Read()
            ' GetString does not convert DBNull, so a NULL series column throws here instead of
            ' returning Nothing.
            CodigoDaSerie = Resultados_Local.GetString(0)
        Finally
            Conexao_Local.Close()
        End Try

        Return CodigoDaSerie
    End Function

    ''' <summary>
    ''' Overwrites all three series columns of one document type in a single UPDATE and returns True
    ''' only when exactly one row changed, so both an unknown code and a code shared by several rows
    ''' give False.
    ''' </summary>
    Public Function ACTUALIZAR_SO_O_CODIGO_DA_SERIE_DO_TIPO_DE_DOCUMENTO(CodigoTipoDocumento50 As String, SERIE_Aplicacao50 As String, Serie_Manual50 As String, Serie_Integrado50 As String) As Boolean

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim where As String
        Dim Campo_da_Linha As String
        Dim SETAR As String


        where = " WHERE CodigoTipoDocumento = ?"

        SETAR = "CodigoSerieAplicacao = ?, CodigoSerieManual = ?, CodigoSerieIntegrado = ?"

        Campo_da_Linha = "UPDATE tb100TiposDocAGT SET " & SETAR & where

        Comando_Local.CommandText = Campo_da_Linha
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        ' The four values must be added in placeholder order, first the three series in SET order
        ' and then the code for the WHERE clause; swapping two of these lines would write one
        ' series into another column without any error.
        Comando_Local.Parameters.AddWithValue("?", If(SERIE_Aplicacao50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Manual50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Integrado50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))

        ' ExecuteReader is used for an UPDATE; RecordsAffected on the returned reader gives the
        ' row count the provider reports for the statement.
        Resultados_Local = Comando_Local.ExecuteReader()
        Dim Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Creates a new document type whose number comes from Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO
    ''' over the Numeracao column, and returns the code built from that number. Excluido is written
    ''' as False, so the new row shows up in LISTAR_TODOS_TIPOS_DE_DOCUMENTO.
    ''' </summary>
    Public Function ADICIONAR(Serie_Aplicacao50 As String, Serie_Manual50 As String, Serie_Integrado50 As String, Designacao50 As String, Apelido50 As String, Modulo50 As String, Comentario50 As String, Modelo_da_Factura50 As String) As String

        Dim Proximo_Numero As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb100TiposDocAGT", "Numeracao")
        ' The code is the prefix "td" followed by the number, so number 12 gives "td12"; this is
        ' the value the update, lookup and delete methods later match in CodigoTipoDocumento.
        Dim Codigo_Tipo As String = "td" & Proximo_Numero

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim Campos As String
        Dim Valores As String
        Dim Valores_Codigos As String
        Dim Valores_Atributos As String
        Dim INSERT As String
        Dim where As String

        Campos = "Numeracao, CodigoTipoDocumento, Designacao, Apelido, Modulo, Comentario, Excluido, CodigoSerieAplicacao, CodigoSerieManual, CodigoSerieIntegrado, ModeloDaFactura"
        ' Number and code are embedded as literals, which leaves eight placeholders for the
        ' caller's values; with number 12 the VALUES list reads 12, 'td12', ?, ?,?, ?, False, ?,
        ' ?, ?, ?.
        Valores_Codigos = Proximo_Numero & ", '" & Codigo_Tipo & "', ?, ?,"
        Valores_Atributos = "?, ?, False, ?, ?, ?, ?"

        where = ""

        Valores = Valores_Codigos & Valores_Atributos & where

        INSERT = "INSERT INTO tb100TiposDocAGT (" & Campos & ") VALUES (" & Valores & ")"

        Comando_Local.CommandText = INSERT
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        ' Parameters follow the column order in Campos after the literal values: Designacao,
        ' Apelido, Modulo, Comentario, the three series, then ModeloDaFactura.
        Comando_Local.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Apelido50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Modulo50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Aplicacao50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Manual50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Integrado50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Modelo_da_Factura50, ""))

        ' The returned code does not depend on the insert result; an insert error reaches the
        ' caller only as an exception from ExecuteReader.
        Resultados_Local = Comando_Local.ExecuteReader
        Conexao_Local.Close()

        Return Codigo_Tipo

    End Function
    ''' <summary>
    ''' Rewrites every editable column of one document type, including ModeloDaFactura, matched by
    ''' code; Numeracao, CodigoTipoDocumento and Excluido stay untouched. True means exactly one row
    ''' changed.
    ''' </summary>
    Public Function Actualiar(Serie_Aplicacao50 As String, Serie_Manual50 As String, Serie_Integrado50 As String, Codigo_Tipo50 As String, Designacao50 As String, Apelido50 As String, Modulo50 As String, Comentario50 As String, Modelo_da_Factura50 As String) As Boolean

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim Set1 As String
        Dim Set2 As String
        Dim Sets As String
        Dim Update As String

        Set1 = "Designacao = ?, Apelido = ?,"
        Set2 = "Modulo = ?, Comentario = ?, CodigoSerieAplicacao = ?, CodigoSerieManual = ?, CodigoSerieIntegrado = ?, ModeloDaFactura = ?"

        ' Set1 ends with a comma and Set2 starts without one, so the joined SET list reads
        ' "Apelido = ?,Modulo = ?"; that trailing comma in Set1 is what keeps the SQL valid.
        Sets = Set1 & Set2

        Update = "UPDATE tb100TiposDocAGT SET " & Sets & " WHERE CodigoTipoDocumento = ?"

        Comando_Local.CommandText = Update
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Apelido50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Modulo50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Aplicacao50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Manual50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Serie_Integrado50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(Modelo_da_Factura50, ""))
        ' The code is added last because its placeholder sits in the WHERE clause, after the eight
        ' SET placeholders.
        Comando_Local.Parameters.AddWithValue("?", If(Codigo_Tipo50, ""))

        Resultados_Local = Comando_Local.ExecuteReader()
        Dim Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Updates just one series column, chosen by origin letter. Unlike
    ''' BUSCAR_CODIGO_DA_SERIE_POR_CODIGO_TIPO_DOCUMENTO, this method upper-cases the letter first,
    ''' so "m" selects CodigoSerieManual.
    ''' </summary>
    Public Function ACTUALIZAR_UMA_SERIE(IdTipoDoc50 As String, Origem_P_M_I50 As String, ValorSerie50 As String) As Boolean

        Dim CampoSerie As String = ""

        If UCase(Origem_P_M_I50) = "P" Then
            CampoSerie = "CodigoSerieAplicacao"
        ElseIf UCase(Origem_P_M_I50) = "M" Then
            CampoSerie = "CodigoSerieManual"
        ElseIf UCase(Origem_P_M_I50) = "I" Then
            CampoSerie = "CodigoSerieIntegrado"
        Else
            ' An unknown letter does not stop the method: the user sees an error message box, and
            ' once it is closed the application column is updated anyway.
            CampoSerie = "CodigoSerieAplicacao"
            Dim Mensagem As String = "A origem (Aplicação/Manual/Integrado) não foi definida" & vbNewLine & "Contacte o desenvolvedor da aplicação!"
            MessageBox.Show(Mensagem, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()
        Dim Resultados_Local As OleDbDataReader
        Dim WHERE1, Constantes, WHERE_COMPLETO, Update As String
        Dim Registos_Afectados As Integer

        WHERE1 = " WHERE CodigoTipoDocumento = ?"

        ' For example, origin "M" gives UPDATE tb100TiposDocAGT SET CodigoSerieManual = ? WHERE
        ' CodigoTipoDocumento = ?, so the value parameter must be added before the code parameter.
        Constantes = CampoSerie & " = ?"

        WHERE_COMPLETO = WHERE1

        Update = "UPDATE tb100TiposDocAGT SET " & Constantes & WHERE_COMPLETO
        If Update Is Nothing Then Update = ""

        Comando_Local.CommandText = Update
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(ValorSerie50, ""))
        Comando_Local.Parameters.AddWithValue("?", If(IdTipoDoc50, ""))

        Resultados_Local = Comando_Local.ExecuteReader()
        Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Writes the same series value into all three series columns of every row, with no WHERE
    ''' clause, so rows flagged Excluido change too. All three parameters hold NovaSerie50, so the
    ''' order in which they are added does not change the result. Returns True when at least one row
    ''' changed, so an empty table gives False.
    ''' </summary>
    Public Function ATRIBUIR_SERIE_A_TODOS_DOCUMENTOS_so_P(NovaSerie50 As String) As Boolean

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand
        Dim Resultados_Local As OleDbDataReader
        Dim Constantes, Constantes1, WHERE_COMPLETO, Update As String
        Dim Registos_Afectados As Integer

        Dim CodigoSerieAplicacao As String = NovaSerie50
        Dim CodigoSerieManual As String = NovaSerie50
        Dim CodigoSerieIntegrado As String = NovaSerie50

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Constantes = "CodigoSerieAplicacao = ?, CodigoSerieManual = ?,"
        Constantes1 = "CodigoSerieIntegrado = ?"

        WHERE_COMPLETO = Constantes & Constantes1

        Update = "UPDATE tb100TiposDocAGT SET " & WHERE_COMPLETO
        If Update Is Nothing Then Update = ""

        Comando_Local.CommandText = Update
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(CodigoSerieManual, ""))
        Comando_Local.Parameters.AddWithValue("?", If(CodigoSerieAplicacao, ""))
        Comando_Local.Parameters.AddWithValue("?", If(CodigoSerieIntegrado, ""))

        Resultados_Local = Comando_Local.ExecuteReader()
        Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Soft delete: the row stays in the table with Excluido set to True. This hides it from
    ''' LISTAR_TODOS_TIPOS_DE_DOCUMENTO, but the lookups by code or by name do not filter on
    ''' Excluido and still find it.
    ''' </summary>
    Public Function EXCLUIR(Codigo_Tipo50 As String) As Boolean

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand


        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim DELETE As String

        DELETE = "UPDATE tb100TiposDocAGT SET Excluido = True WHERE CodigoTipoDocumento = ?"

        Comando_Local.CommandText = DELETE
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(Codigo_Tipo50, ""))

        Resultados_Local = Comando_Local.ExecuteReader()
        Dim Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Replaces all three series of one document type with the literal text 'Vazio', written in the
    ''' SQL itself so that the code is the only parameter; returns True only when exactly one row
    ''' matched.
    ''' </summary>
    Public Function DEPRECIAR_SERIE_ACTUAL_DESTE_DOCUMENTO(Codigo_Tipo50 As String) As Boolean

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim Update, SETAR, WHEREZITO As String

        SETAR = "CodigoSerieAplicacao = 'Vazio', CodigoSerieManual = 'Vazio', CodigoSerieIntegrado = 'Vazio'"

        WHEREZITO = " WHERE CodigoTipoDocumento = ?"

        Update = "UPDATE tb100TiposDocAGT SET " & SETAR & WHEREZITO
        If Update Is Nothing Then Update = ""

        Comando_Local.CommandText = Update
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(Codigo_Tipo50, ""))

        Resultados_Local = Comando_Local.ExecuteReader

        Dim Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Applies the same 'Vazio' reset as the single-document version to every row, because
    ''' WHEREZITO is empty; with no placeholders, no parameters are added. Returns True when any row
    ''' changed.
    ''' </summary>
    Public Function DEPRECIAR_SERIE_ACTUAL_DE_TODOS_DOCUMENTO() As Boolean

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim Update, SETAR, WHEREZITO As String

        SETAR = "CodigoSerieAplicacao = 'Vazio', CodigoSerieManual = 'Vazio', CodigoSerieIntegrado = 'Vazio'"

        WHEREZITO = ""

        Update = "UPDATE tb100TiposDocAGT SET " & SETAR & WHEREZITO
        If Update Is Nothing Then Update = ""

        Comando_Local.CommandText = Update
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local

        Resultados_Local = Comando_Local.ExecuteReader

        Dim Registos_Afectados = Resultados_Local.RecordsAffected

        Conexao_Local.Close()

        If Registos_Afectados > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up a code by exact Designacao. If several rows share the name, only the first row
    ''' returned is used, and with no ORDER BY the provider decides which one that is. No match
    ''' makes GetString throw, with the connection still closed by Finally.
    ''' </summary>
    Public Function BUSCAR_CODIGO_DE_UM_SERVICO_POR_NOME(Nome_Produto50 As String) As String

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader

        Dim SQL_Comando As String = "SELECT CodigoTipoDocumento FROM tb100TiposDocAGT WHERE Designacao = ?"

        Comando_Local.CommandText = SQL_Comando
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(Nome_Produto50, ""))

        Resultados_Local = Comando_Local.ExecuteReader

        Dim Codigo_do_Produto As String

        Try
            Resultados_Local.Read()
            Codigo_do_Produto = Resultados_Local.GetString(0)
        Finally
            Conexao_Local.Close()
        End Try

        Return Codigo_do_Produto


    End Function

    ''' <summary>
    ''' Returns a new object filled from the row with this code; Numero stays at its default 0
    ''' because Numeracao is not selected. Columns are read by position, so the order of fields in
    ''' SELECT1 and SELECT2 must match GetString indexes 0 to 7.
    ''' </summary>
    Public Function BUSCAR_UM_SERVICO_POR_CODIGO(Codigo_do_Servico50 As String) As TiposDeDocumentos

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim SELECT1 As String
        Dim SELECT2 As String
        Dim Campos_Completos, Campos_Completos_com_Virgula As String
        Dim FROM1 As String
        Dim WHERE_COMPLETO As String
        Dim ORDERBY As String

        SELECT1 = "TD.CodigoTipoDocumento, TD.Designacao, TD.Apelido,"
        SELECT2 = "TD.Modulo, TD.Comentario, TD.CodigoSerieAplicacao, TD.CodigoSerieManual, TD.CodigoSerieIntegrado"

        Campos_Completos = SELECT1 & SELECT2

        ORDERBY = ""

        WHERE_COMPLETO = "TD.CodigoTipoDocumento = ?"

        FROM1 = "tb100TiposDocAGT AS TD"

        Campos_Completos_com_Virgula = "SELECT " & Campos_Completos & " FROM " & FROM1 & " where " & WHERE_COMPLETO
        If Campos_Completos_com_Virgula Is Nothing Then Campos_Completos_com_Virgula = ""

        Dim SQL_Comando As String = Campos_Completos_com_Virgula & ORDERBY

        Comando_Local.CommandText = SQL_Comando
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(Codigo_do_Servico50, ""))

        Resultados_Local = Comando_Local.ExecuteReader

        Dim Produto As New TiposDeDocumentos(String_de_conexao_local80)

        Try
            ' If no row matches, Read returns False and the first GetString throws, so a missing
            ' code raises an exception and no partly filled object is returned.
            Resultados_Local.Read()

            Produto.Codigo_Tipo = Resultados_Local.GetString(0)
            Produto.Nome = Resultados_Local.GetString(1)
            Produto.Apelido = Resultados_Local.GetString(2)
            Produto.Modulo = Resultados_Local.GetString(3)
            Produto.Comentario = Resultados_Local.GetString(4)
            Produto.Codigo_da_serie_Aplicacao = Resultados_Local.GetString(5)
            Produto.Codigo_da_serie_Manual = Resultados_Local.GetString(6)
            Produto.Codigo_da_serie_Integrado = Resultados_Local.GetString(7)
        Finally
            Conexao_Local.Close()
        End Try

        Return Produto

    End Function

    ''' <summary>
    ''' Lists document types not flagged Excluido. When the first flag is False, every such row is
    ''' returned; when it is True, only rows for which
    ''' Seriedor.TODAS_AS_SERIES_DESTE_DOCUMENTO_ESTAO_EM_DIAS returns False are kept.
    ''' </summary>
    Public Function LISTAR_TODOS_TIPOS_DE_DOCUMENTO(So_quero_ver_os_sem_serie_em_dia50 As Boolean, UsaManual50 As Boolean, UsaIntegrado50 As Boolean) As List(Of TiposDeDocumentos)

        Dim Produto As New TiposDeDocumentos(String_de_conexao_local80)
        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader
        Dim SELECT1 As String
        Dim SELECT2 As String
        Dim Campos_Completos, Campos_Completos_com_Virgula As String
        Dim FROM1 As String
        Dim WHERE_COMPLETO As String
        Dim ORDERBY As String

        SELECT1 = "TD.CodigoTipoDocumento, TD.Designacao, TD.Apelido,"
        SELECT2 = "TD.Modulo, TD.Comentario, TD.CodigoSerieAplicacao, TD.CodigoSerieManual, TD.CodigoSerieIntegrado"

        Campos_Completos = SELECT1 & SELECT2

        ORDERBY = ""
        WHERE_COMPLETO = "TD.Excluido = False"

        FROM1 = "tb100TiposDocAGT AS TD"

        Campos_Completos_com_Virgula = "SELECT " & Campos_Completos & " FROM " & FROM1 & " where " & WHERE_COMPLETO
        If Campos_Completos_com_Virgula Is Nothing Then Campos_Completos_com_Virgula = ""

        Dim SQL_Comando As String = Campos_Completos_com_Virgula & ORDERBY

        Comando_Local.CommandText = SQL_Comando
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local

        Resultados_Local = Comando_Local.ExecuteReader

        Dim Lista_de_Produtos As New List(Of TiposDeDocumentos)
        Dim i As Integer = 0
        Dim EstaEmDia As Boolean

        Do While Resultados_Local.Read()
            i = i + 1
            Dim Prod_Local As New TiposDeDocumentos(String_de_conexao_local80)

            Prod_Local.Codigo_Tipo = Resultados_Local.GetString(0)
            Prod_Local.Nome = Resultados_Local.GetString(1)
            Prod_Local.Apelido = Resultados_Local.GetString(2)
            Prod_Local.Modulo = Resultados_Local.GetString(3)
            Prod_Local.Comentario = Resultados_Local.GetString(4)
            Prod_Local.Codigo_da_serie_Aplicacao = Resultados_Local.GetString(5)
            Prod_Local.Codigo_da_serie_Manual = Resultados_Local.GetString(6)
            Prod_Local.Codigo_da_serie_Integrado = Resultados_Local.GetString(7)

            ' This call runs for every row, even when the flag makes its result irrelevant, and it
            ' runs while this method's reader is still open on its own connection.
            EstaEmDia = Seriedor.TODAS_AS_SERIES_DESTE_DOCUMENTO_ESTAO_EM_DIAS(String_de_conexao_local80, Prod_Local.Codigo_Tipo)

            If So_quero_ver_os_sem_serie_em_dia50 = False Then

                Lista_de_Produtos.Add(Prod_Local)

            ElseIf So_quero_ver_os_sem_serie_em_dia50 = True Then

                If EstaEmDia = False Then

                    Lista_de_Produtos.Add(Prod_Local)

                End If

            End If

        Loop

        Conexao_Local.Close()

        Return Lista_de_Produtos

    End Function

    Public Function BUSCAR_NOME_DE_UM_SERVICO(Codigo_Tipo50 As String) As String

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader

        Dim SQL_Comando As String = "SELECT Designacao FROM tb100TiposDocAGT WHERE CodigoTipoDocumento = ?"

        Comando_Local.CommandText = SQL_Comando
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local
        Comando_Local.Parameters.AddWithValue("?", If(Codigo_Tipo50, ""))

        Resultados_Local = Comando_Local.ExecuteReader

        Dim Codigo_do_Servico As String

        Try
            Resultados_Local.Read()
            Codigo_do_Servico = Resultados_Local.GetString(0)
        Finally
            Conexao_Local.Close()
        End Try

        Return Codigo_do_Servico


    End Function

    ''' <summary>
    ''' Returns the distinct values of one column named by the caller. A column name cannot be
    ''' passed as a parameter, so it is wrapped in brackets with each ] doubled; for example, a]b
    ''' becomes [a]]b].
    ''' </summary>
    Public Function LISTAR_UM_ATRIBUTO_STRING(ATRIBUTO50 As String) As List(Of String)

        Dim Conexao_Local As New OleDbConnection
        Dim Comando_Local As New OleDbCommand

        Conexao_Local.ConnectionString = String_de_conexao_local80
        Conexao_Local.Open()

        Dim Resultados_Local As OleDbDataReader

        Dim SQL_Comando As String = "SELECT distiNct [" & Replace(ATRIBUTO50, "]", "]]") & "] FROM tb100TiposDocAGT"

        Comando_Local.CommandText = SQL_Comando
        Comando_Local.CommandType = CommandType.Text
        Comando_Local.Connection = Conexao_Local

        Resultados_Local = Comando_Local.ExecuteReader

        Dim lista_de_Atributos As New List(Of String)
        Dim Atributo As String
        Do While Resultados_Local.Read()

            ' Resultados_Local(0) returns an Object that is converted to String on assignment;
            ' because of DISTINCT, a value shared by many rows is added only once.
            Atributo = Resultados_Local(0)
            lista_de_Atributos.Add(Atributo)

        Loop

        Conexao_Local.Close()

        Return lista_de_Atributos

    End Function

End Class
