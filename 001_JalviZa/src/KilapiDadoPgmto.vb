''' <summary>
''' Records, lists and annuls instalment payments against a debt kept in table tb08KilapiDadoPgmto,
''' and totals what has been paid. Each instance holds the OleDb connection string given to its
''' constructor. Every method opens its own connection, runs one command with positional ?
''' parameters, and closes it, so no connection is shared between calls. ADICIONAR_UMA_PRESTACAO11
''' takes the client and document codes from a KilapiDado looked up by the debt code.
''' ASSINALAR_O_ANULAMENTO_DA_PRESTACAO flags a row as annulled instead of deleting it; the count
''' and sum queries skip flagged rows, but EXISTE_PRESTACAO_PAGA_DESTE_DOCUMENTO counts them too.
''' </summary>
Public Class KilapiDadoPgmto
    Public Property NumeroOrdem As Integer
    Public Property CodigoKilapiDadoPgmto As String
    Public Property CodigoKilapiDado As String
    Public Property CodigoCaeNata As String
    Public Property CodigoCliente As String
    Public Property ValorDaPrestacao As Double
    Public Property DescontoDaPrestacao As Double
    Public Property DataRegistoDiario As String
    Public Property UsernameRecebe As String
    Public Property CodigoVendaOuPS As String
    Public Property CodigoDocumentoAGT As String
    Public Property NumeroDaPrestacao As Integer
    Public Property RegistoAnulado As Boolean
    ''' <summary>
    ''' Connection string used by every instance method; it is also passed to each instance built
    ''' from query results.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Returns every instalment whose CodigoVendaOuPS equals the argument, in the order the
    ''' provider returns them, or an empty list when none match.
    ''' </summary>
    Public Function LISTAR_PRESTACOES_DE_UM_KILAPI(Id_VendaOuPS50 As String) As List(Of KilapiDadoPgmto)
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        ' The Finally closes the connection even when the query or a column conversion throws.
        Try
        Dim primeiro_parte = "CodigoKilapiDadoPgmto, CodigoKilapiDado, CodigoCaeNata, CodigoCliente,"
        Dim segunda_parte = "ValorDaPrestacao, DescontoDaPrestacao, DataRegistoDiario, UsernameRecebe, CodigoVendaOuPS,"
        Dim terceira_parte = "CodigoDocumentoAGT, NumeroDaPrestacao, RegistoAnulado"
        Dim quarta_parte = ""
        Dim o_que_quero = primeiro_parte & segunda_parte & terceira_parte
        quarta_parte = " WHERE CodigoVendaOuPS = ?"
        Dim sql = "SELECT " & o_que_quero & " FROM tb08KilapiDadoPgmto" & quarta_parte & ""

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        ' OleDb binds ? placeholders by position, not by the name given here. A Nothing argument
        ' becomes an empty string, which matches only rows with an empty code.
        COMM.Parameters.AddWithValue("@CodigoVendaOuPS", If(Id_VendaOuPS50, ""))
        LEITOR = COMM.ExecuteReader
        Dim Lista_de_prestacoes_De_um_kilapi As New List(Of KilapiDadoPgmto)
        While LEITOR.Read = True
            Dim Prestacao_de_um_kilapi As New KilapiDadoPgmto(String_de_conexao_local80)
            ' NumeroOrdem is the 1-based position in this result: the third row read gets 2 + 1 =
            ' 3.
            Prestacao_de_um_kilapi.NumeroOrdem = Lista_de_prestacoes_De_um_kilapi.Count + 1
            ' The column indexes follow the SELECT list built above, so reordering that list
            ' requires changing these indexes.
            Prestacao_de_um_kilapi.CodigoKilapiDadoPgmto = LEITOR.Item(0)
            Prestacao_de_um_kilapi.CodigoKilapiDado = LEITOR.Item(1)
            Prestacao_de_um_kilapi.CodigoCaeNata = LEITOR.Item(2)
            Prestacao_de_um_kilapi.CodigoCliente = LEITOR.Item(3)
            Prestacao_de_um_kilapi.ValorDaPrestacao = LEITOR.Item(4)
            Prestacao_de_um_kilapi.DescontoDaPrestacao = LEITOR.Item(5)
            Prestacao_de_um_kilapi.DataRegistoDiario = LEITOR.Item(6)
            Prestacao_de_um_kilapi.UsernameRecebe = LEITOR.Item(7)
            Prestacao_de_um_kilapi.CodigoVendaOuPS = LEITOR.Item(8)
            Prestacao_de_um_kilapi.CodigoDocumentoAGT = LEITOR.Item(9)
            Prestacao_de_um_kilapi.NumeroDaPrestacao = LEITOR.Item(10)
            Prestacao_de_um_kilapi.RegistoAnulado = LEITOR.Item(11)
            Lista_de_prestacoes_De_um_kilapi.Add(Prestacao_de_um_kilapi)
        End While
        Return Lista_de_prestacoes_De_um_kilapi
        Finally
            CONN.Close()
        End Try
    End Function
    ''' <summary>
    ''' Inserts one instalment and returns True only when exactly one row was inserted. Its code
    ''' joins the receipt code and the instalment number with a slash, so receipt R12 and instalment
    ''' 3 give R12/3.
    ''' </summary>
    Public Function ADICIONAR_UMA_PRESTACAO11(Id_Kilapi50 As String, CodigoreciboSige50 As String, CodigoReciboAGT50 As String, TipoActividade_PS_Venda50 As String, Valor50 As Double, Desconto50 As String, Data50 As Date, Num_Prestacao50 As Integer, Username50 As String, UsuarioMesmo50 As String) As Boolean
        Dim Divida As KilapiDado = KilapiDado.BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(Id_Kilapi50)
        Dim Codigo As String = CodigoreciboSige50 & "/" & Num_Prestacao50
        Dim CONN As New OleDb.OleDbConnection(String_de_conexao_local80)
        Dim COMM As New OleDb.OleDbCommand("INSERT INTO tb08KilapiDadoPgmto (CodigoKilapiDadoPgmto, CodigoKilapiDado, CodigoCaeNata, CodigoCliente, ValorDaPrestacao, DescontoDaPrestacao, " &
                                           "DataRegistoDiario, UsernameRecebe, CodigoVendaOuPS, CodigoDocumentoAGT, CodigoReciboSige, CodigoReciboAGT, NumeroDaPrestacao, RegistoAnulado) " &
                                           "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", CONN)
        ' The values must stay in the same order as the fourteen columns of the INSERT, since the
        ' placeholders are positional. Val reads only the leading number of the discount text:
        ' "12.5" gives 12.5 and an empty string gives 0. Data50.Date drops the time of day, and
        ' the row always starts as not annulled.
        For Each Valor As Object In New Object() {Codigo, Id_Kilapi50, TipoActividade_PS_Venda50, Divida.CodigoCliente, Valor50, Val(Desconto50), Data50.Date, Username50,
                                                  Divida.IdVendaOuPS, Divida.IdDocumentoAGT, CodigoreciboSige50, CodigoReciboAGT50, Num_Prestacao50, False}
            ' Any Nothing value, including fields taken from the looked-up debt, is stored as an
            ' empty string.
            COMM.Parameters.AddWithValue("?", If(Valor, ""))
        Next
        CONN.Open()
        ' ExecuteReader runs the INSERT; RecordsAffected reports how many rows it changed.
        Dim LEITOR As OleDb.OleDbDataReader = COMM.ExecuteReader()
        Dim Linhas As Integer = LEITOR.RecordsAffected
        CONN.Close()
        Return Linhas = 1
    End Function
    ''' <summary>
    ''' Marks the instalment that matches both receipt codes as annulled. It returns True only if
    ''' exactly one row was changed; zero matches give False, and so do several matches, even though
    ''' all of those rows would have been updated.
    ''' </summary>
    Public Function ASSINALAR_O_ANULAMENTO_DA_PRESTACAO(CodigoReciboSige50 As String, CodigoReciboAGT50 As String, Motivo50 As String) As Boolean
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        ' The stored reason is the given text followed by the current date and time, formatted by
        ' the machine's culture.
        Dim Segunda_parte = ". Na data: " & Date.Now
        Dim Motivo_completo = Motivo50 & Segunda_parte
        Dim primeira_parte = "RegistoAnulado = True, MotivoDaAnulacao = ?"
        Dim terceira_parte = ""
        Dim quarta_parte = " WHERE CodigoReciboSige = ? and CodigoReciboAGT = ?"
        Dim sql = "UPDATE tb08KilapiDadoPgmto SET " & primeira_parte & terceira_parte & quarta_parte & ""

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@MotivoDaAnulacao", Motivo_completo)
        COMM.Parameters.AddWithValue("@CodigoReciboSige", If(CodigoReciboSige50, ""))
        COMM.Parameters.AddWithValue("@CodigoReciboAGT", If(CodigoReciboAGT50, ""))
        LEITOR = COMM.ExecuteReader
        Dim resultado As Integer = LEITOR.RecordsAffected
        CONN.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True when at least one row carries both receipt codes; annulled rows are counted as well.
    ''' </summary>
    Public Function EXISTE_PRESTACAO_PAGA_DESTE_DOCUMENTO(IdReciboSige50 As String, IdReciboAGT50 As String) As Boolean
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader
        Dim terceira_parte = " WHERE CodigoReciboSige = ? and CodigoReciboAGT = ?"
        Dim sql = "SELECT COUNT(CodigoKilapiDado) FROM tb08KilapiDadoPgmto" & terceira_parte & ""


        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoReciboSige", If(IdReciboSige50, ""))
        COMM.Parameters.AddWithValue("@CodigoReciboAGT", If(IdReciboAGT50, ""))
        LEITOR = COMM.ExecuteReader
        ' COUNT without grouping yields exactly one row, so reading it without checking Read is
        ' enough.
        LEITOR.Read()
        Dim resultado = LEITOR.GetInt32(0)
        CONN.Close()

        If resultado > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Counts the non-annulled instalments of a debt. Because the method is Shared, it has no
    ''' instance connection string and takes one from Navegacao.BUSCAR_STRING_DE_CONEXAO.
    ''' </summary>
    Public Shared Function Quantas_prestacoe_ja_foram_pagas(IdKilapi50 As String) As Integer
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        Dim terceira_parte = "CodigoKilapiDado = ? and RegistoAnulado = False"
        Dim sql = "SELECT COUNT(CodigoKilapiDado) FROM tb08KilapiDadoPgmto WHERE " & terceira_parte & ""

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoKilapiDado", If(IdKilapi50, ""))
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim resultado As Integer = LEITOR.GetInt32(0)
        CONN.Close()
        Return resultado
    End Function
    ''' <summary>
    ''' Sums ValorDaPrestacao over the debt's non-annulled instalments; discounts are not
    ''' subtracted.
    ''' </summary>
    Public Function QUANTO_JA_FOI_PAGO_DETA_DIVIDA(IdKilapi50 As String) As Double
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        Dim terceira_parte = "CodigoKilapiDado = ? and RegistoAnulado = False"
        Dim sql = "SELECT sum(ValorDaPrestacao) FROM tb08KilapiDadoPgmto WHERE " & terceira_parte & ""


        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoKilapiDado", If(IdKilapi50, ""))
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim resultado As Double = 0
        ' SUM returns NULL when no row matches, so a debt with no payments, or only annulled ones,
        ' yields 0 instead of failing the conversion.
        If IsDBNull(LEITOR.Item(0)) = True Then
            resultado = 0
        Else
            resultado = LEITOR.Item(0)
        End If
        CONN.Close()
        Return resultado
    End Function

End Class
