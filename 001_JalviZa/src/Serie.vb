' Reads and writes rows of tb100SerieDeDocumentos through OLE DB, and each shared method opens its
' own connection from Navegacao.BUSCAR_STRING_DE_CONEXAO and closes it itself. Listing collects
' the series codes for a document type and reloads each row through the single-row lookup. Adding
' a series first checks that the code is unused and then inserts it. It then makes the new series
' the only default through PADRONIZAR_UMA_SERIE, which first clears every default flag, and
' records it on the document type through TipoDeDocumento. Codes for manual series are built from
' the type, a NIF, the current and previous years and a count of existing series.
Imports System.Data.OleDb
Imports Torvalor

''' <summary>
''' Holds one series row with every column kept as text.
''' </summary>
Public Class Serie

    Public Property CodigoSerie As String
    Public Property Comentario As String
    Public Property Periodicidade As String
    Public Property DataInicio As String
    Public Property DataFim As String
    Public Property ModoDeUso As String
    Public Property EstaDepreciado As String  'MS-Acces   0-NÂO         1-SIM
    Public Property OrigemDoDocumento As String  'M-MANUAL   P-PROCESSADO A POSTERIOR
    Public Property CodigoTipoDocumento As String

    ''' <summary>
    ''' Loads the first row whose CodigoSerie matches, and a null code is searched as the empty
    ''' string. If no row matches, reading the columns after Read throws, and Finally still closes
    ''' the reader and the connection. NULL columns become empty strings through ToString.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(ByVal CodigoSerie50 As String) As Serie

        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()


        Dim Qr As String


        Dim DbAliasProperiedades, DbAliasAplicacao As String
        ' The trailing comma joins this list to DbAliasAplicacao in the SELECT, so keep it if
        ' either list changes.
        DbAliasProperiedades = "CodigoSerie, Comentario, Periodicidade,"
        DbAliasAplicacao = "DataInicio, DataFim, ModoDeUso, EstaDepreciado, OrigemDoDocumento, CodigoTipoDocumento"
        Qr = "SELECT " & DbAliasProperiedades & DbAliasAplicacao & " FROM tb100SerieDeDocumentos WHERE CodigoSerie = ?"
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoSerie50, ""))

        Dim rd As OleDbDataReader = Nothing
        Try
        rd = Cmd.ExecuteReader()

        rd.Read()

        Dim Objecto As New Serie


        Objecto.CodigoSerie = rd("CodigoSerie").ToString
        Objecto.Comentario = rd("Comentario").ToString
        Objecto.Periodicidade = rd("Periodicidade").ToString
        Objecto.DataInicio = rd("DataInicio").ToString
        Objecto.DataFim = rd("DataFim").ToString
        Objecto.ModoDeUso = rd("ModoDeUso").ToString
        Objecto.EstaDepreciado = rd("EstaDepreciado").ToString
        Objecto.OrigemDoDocumento = rd("OrigemDoDocumento").ToString
        Objecto.CodigoTipoDocumento = rd("CodigoTipoDocumento").ToString

        Return Objecto
        Finally
            If rd IsNot Nothing Then rd.Close()
            Cnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns a Serie for each row of the given document type, in whatever order the database
    ''' yields because Ordenar is empty. Each row is reloaded through BUSCAR_UM_CLIENTE_POR_CODIGO
    ''' on its own connection while this reader's connection stays open. An unknown type gives an
    ''' empty list.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CLIENTES(ByVal TipoDoc50 As String) As List(Of Serie)
        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()

        Dim Qr As String
        Dim Condicao As String
        Dim Ordenar As String


        Condicao = " WHERE CodigoTipoDocumento = ?"
        Ordenar = ""
        Qr = "SELECT CodigoSerie FROM tb100SerieDeDocumentos" & Condicao & Ordenar
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(TipoDoc50, ""))
        Dim dr As OleDbDataReader
        dr = Cmd.ExecuteReader

        Dim ListaGeral As New List(Of Serie)

        Dim CodigoExtraido As String
        Dim ObjectoExtraido As Serie

        Do While dr.Read
            CodigoExtraido = dr("CodigoSerie").ToString
            ObjectoExtraido = New Serie
            ObjectoExtraido = BUSCAR_UM_CLIENTE_POR_CODIGO(CodigoExtraido)
            ListaGeral.Add(ObjectoExtraido)
        Loop

        Cnn.Close()
        Return ListaGeral
    End Function


    ''' <summary>
    ''' Returns False with an error message when the code already exists. Otherwise it inserts the
    ''' row, makes it the default series and links it to the document type. The result reflects only
    ''' whether the default flag landed on exactly one row.
    ''' </summary>
    Public Shared Function ADICIONAR33(IdTipoDocumento50 As String, CodigoDaSerie50 As String, Modo_N_ou_C50 As String) As Boolean

        If ESTA_SERIE_AINDA_NAO_EXISTE(CodigoDaSerie50) = True Then

            ' The new Numeracao value comes from Buscas.BUSCAR_NOVA_NUMERACAO for this table and
            ' column.
            Dim Numeracao_Serie As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), "tb100SerieDeDocumentos", "Numeracao")

            Dim DataInicio, DataFinal As Date

            Dim _2_Anos_Em_Meses As Integer = 24


            Dim Origem As String

            Origem = "P"

            DataInicio = Now.Date
            ' DataFim is 24 months after today, and Periodicidade stores the same 24. AddMonths
            ' clamps to the end of the month, so a start on 29 February ends on 28 February.
            DataFinal = DataInicio.AddMonths(_2_Anos_Em_Meses)


            Dim Comentario As String
            Comentario = "Sem comentário"


            Dim Cnn = New OleDbConnection
            Dim Cmd = New OleDbCommand
            Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            Cnn.Open()

            Dim Qr As String
            ' Numeracao, the comment, Periodicidade, both dates and Origem are written into the
            ' SQL text, the dates through their default string conversion. Only the three ?
            ' placeholders are bound.
            Qr = "INSERT INTO tb100SerieDeDocumentos (Numeracao, CodigoSerie, Comentario, Excluido, Periodicidade, DataInicio, DataFim, ModoDeUso, EstaDepreciado, OrigemDoDocumento, CodigoTipoDocumento) VALUES (" & Numeracao_Serie & ", ?, '" & Comentario & "', False, " & _2_Anos_Em_Meses & ",'" & DataInicio & "', '" & DataFinal & "', ?, False, '" & Origem & "', ?" & ")"


            Cmd.CommandText = Qr
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cnn
            ' OLE DB binds ? by position, so these must stay in the order CodigoSerie, ModoDeUso,
            ' CodigoTipoDocumento, as they appear in the VALUES list.
            Cmd.Parameters.AddWithValue("?", If(CodigoDaSerie50, ""))
            Cmd.Parameters.AddWithValue("?", If(Modo_N_ou_C50, ""))
            Cmd.Parameters.AddWithValue("?", If(IdTipoDocumento50, ""))
            Dim dr As OleDbDataReader
            dr = Cmd.ExecuteReader

            Cnn.Close()

            ' Runs after the insert's connection is closed, and the update needs the new row to
            ' exist so that exactly one row matches.
            Dim ConfirmarActualizacao = PADRONIZAR_UMA_SERIE(CodigoDaSerie50)
            Dim ConfirmarActualizacaoDoTipoLink = TipoDeDocumento.ACTUALIZAR_SERIE_DESTE_TIPO_DE_DOCUMENTO(IdTipoDocumento50, CodigoDaSerie50, Modo_N_ou_C50)

            If ConfirmarActualizacao = True Then

                Return True

            Else

                Return False

            End If

        Else
            MessageBox.Show("Esta série já existe!", Programador.Nome_do_Aplicativo, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Counts rows with this code and returns True only when the count is zero. A null code is
    ''' counted as the empty string.
    ''' </summary>
    Public Shared Function ESTA_SERIE_AINDA_NAO_EXISTE(ByVal Nome_e_Id_serie50 As String) As Boolean

        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()



        Dim Qr As String
        Dim Condicao As String


        Condicao = " WHERE CodigoSerie = ?"


        Qr = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & Condicao
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(Nome_e_Id_serie50, ""))
        Dim dr As OleDbDataReader
        dr = Cmd.ExecuteReader

        Dim Resultado As Integer
        dr.Read()

        Resultado = dr.GetInt32(0)

        Cnn.Close()

        Return Resultado <= 0
    End Function

    ''' <summary>
    ''' The UPDATE has no WHERE, so it clears EhPadrao on every row, and the method returns True
    ''' whatever the row count.
    ''' </summary>
    Public Shared Function DESPADRONIZAR_TODAS_SERIES() As Boolean
        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()


        Dim Qr As String
        Dim CamposParaActualizacao As String


        CamposParaActualizacao = "EhPadrao = False"


        Qr = "UPDATE tb100SerieDeDocumentos SET " & CamposParaActualizacao
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Dim dr As OleDbDataReader
        dr = Cmd.ExecuteReader

        Dim LinhasAfectadas As Integer

        LinhasAfectadas = dr.RecordsAffected

        Cnn.Close()


        Return True

    End Function

    ''' <summary>
    ''' Clears every default first, so at most this code ends up marked. Returns True only when
    ''' exactly one row matched. An unknown code gives 0 and False, and a code stored twice gives 2
    ''' and False. In both cases the clearing has already happened.
    ''' </summary>
    Public Shared Function PADRONIZAR_UMA_SERIE(ByVal CodigoSerie50 As String) As Boolean

        Dim NaoPadronizouTodas = DESPADRONIZAR_TODAS_SERIES()

        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()


        Dim Qr As String
        Dim CamposParaActualizacao As String
        Dim Condicao As String


        CamposParaActualizacao = "EhPadrao = True"
        Condicao = " WHERE CodigoSerie = ?"

        Qr = "UPDATE tb100SerieDeDocumentos SET " & CamposParaActualizacao & Condicao
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoSerie50, ""))
        Dim dr As OleDbDataReader
        dr = Cmd.ExecuteReader

        Dim LinhasAfectadas As Integer

        LinhasAfectadas = dr.RecordsAffected

        Cnn.Close()

        If LinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds the code as type, then the last two NIF characters, the current two-digit year, "S",
    ''' the previous two-digit year, a three-character count and "N". For type "FT", a NIF ending
    ''' "42" and 4 existing series, the parts are "FT", "42", the two years and the string Torvalor
    ''' makes from 5. Right uses a NIF shorter than two characters whole.
    ''' </summary>
    Public Shared Function criar_serie_manual(ByVal NifEmpresa50 As String, ByVal iDtIPO50 As String) As String

        Dim DoisUltimosDigitosNif = Right(NifEmpresa50, 2)


        Dim DoisUltimosDigitosANO_ACTUAL = Right(Now.Year.ToString, 2)
        Dim DoisUltimosDigitosANO_ANTERIOR = Right(Now.AddYears(-1).Year.ToString, 2)

        Dim QuantoTemDeste = QUANTAS_SERIES_TEM_DESTE_TIPO_DE_DOCUMENTO(iDtIPO50)
        ' Adding one makes numbering start at 1 for a type with no series. Because the count query
        ' returns 0 on failure, a failed count also yields 1.
        QuantoTemDeste = QuantoTemDeste + 1


        Dim _3_string_de_numeros As String

        _3_string_de_numeros = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(QuantoTemDeste, 3)



        Return iDtIPO50 & DoisUltimosDigitosNif & DoisUltimosDigitosANO_ACTUAL & "S" & DoisUltimosDigitosANO_ANTERIOR & _3_string_de_numeros & "N"

    End Function


    ''' <summary>
    ''' Uses ExecuteScalar for the COUNT. Any exception, including a failed connection, becomes 0,
    ''' and Finally closes the connection either way.
    ''' </summary>
    Public Shared Function QUANTAS_SERIES_TEM_DESTE_TIPO_DE_DOCUMENTO(CodigoTipoDocumento50 As String) As Integer
        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Try
            Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            Cnn.Open()


            Dim Qr As String
            Qr = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos WHERE CodigoTipoDocumento = ?"

            Cmd.CommandText = Qr
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cnn
            Cmd.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))
            Dim Quantidade_Linhas As Object = Cmd.ExecuteScalar()

            Return Convert.ToInt32(Quantidade_Linhas)

        Catch Ex As Exception
            Return 0
        Finally
            Cnn.Close()
        End Try



    End Function


End Class
