''' <summary>
''' Lists and counts in-stock products whose expiry date falls within an alert window, and also
''' serves as the row type for that list. The constructor stores a connection string, and each query
''' method uses it to open and close its own OleDb connection, so the methods can be called alone
''' and in any order. All three queries share one filter: stock above zero, an expiring category,
''' not deleted, and DataExpiracao converted with CDATE no later than a cutoff bound as a positional
''' date parameter. The list method also works out, per row, whether it has already expired and how
''' many days remain.
''' </summary>
Public Class ProdutoExpirador

    Public Property CodigoProduto As String
    Public Property NomeProduto As String
    Public Property DataDeExpiracao As Date
    Public Property EstadoDeExpiracaoPT As String
    Public Property EstadoDeExpiracaoEN As Boolean
    Public Property DiasRestantes As Integer


    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Returns products expiring on or before today plus TempoDeAlerta50 days, ordered by
    ''' Designacao. With TempoDeAlerta50 = 30 the cutoff is today plus 30 days, so already-expired
    ''' products and those expiring within the next 30 days are all included. Each item is built
    ''' with the same connection string, so it can run these queries itself.
    ''' </summary>
    Public Function LISTAR_PRODUTOS_COMPROMETIDOS(TempoDeAlerta50 As Integer) As List(Of ProdutoExpirador)

        Dim Con_86 As New OleDb.OleDbConnection
        Dim Cmd_93 As New OleDb.OleDbCommand
        Con_86.ConnectionString = String_de_conexao_local80
        Con_86.Open()
        Try
        Dim Dr_86 As OleDb.OleDbDataReader
        ' Now.Date removes the time of day, so the cutoff is the start of the target day.
        Dim MinhaDataProjectada50 As Date = (Now.Date).AddDays(TempoDeAlerta50)
        Dim OrderBy As String
        Dim WhereCond As String
        OrderBy = " ORDER BY Designacao"
        WhereCond = " WHERE EstoqueActual > 0 and EssaCategoriaExpira = True AND Excluido = False AND CDATE(DataExpiracao) <= ?"
        ' The trailing comma lets the two parts join into one valid column list; the reader below
        ' depends on this column order, since it reads by index 0 to 4.
        Dim StCampoOne As String = "CodigoProduto, Designacao, EstoqueActual,"
        Dim StCampoTwo As String = "EssaCategoriaExpira, DataExpiracao"
        Dim StCampos As String = StCampoOne & StCampoTwo
        Dim StSql = "SELECT " & StCampos & " FROM tb03Produtos" & WhereCond & OrderBy & ""
        Cmd_93.CommandText = StSql
        Cmd_93.CommandType = CommandType.Text
        Cmd_93.Connection = Con_86
        ' The single ? in WhereCond is filled by position with this value; OleDb does not use the
        ' parameter name.
        Cmd_93.Parameters.Add("@DataProjectada", OleDb.OleDbType.Date).Value = MinhaDataProjectada50
        Dr_86 = Cmd_93.ExecuteReader
        Dim ListaDeProdutos As New List(Of ProdutoExpirador)
        Dim QuantoFiltrados As Integer = 0
        Do While Dr_86.Read
            Dim ProdutoExpirado As New ProdutoExpirador(String_de_conexao_local80)
            ProdutoExpirado.CodigoProduto = CStr(Dr_86.Item(0))
            ProdutoExpirado.NomeProduto = CStr(Dr_86.Item(1))
            Dim Estoque As Integer = CInt(Dr_86.Item(2))
            Dim EssaCategoriaExpira As Boolean = CBool(Dr_86.Item(3))
            ' Taking only the date part drops any time part, so the
            ' comparisons below work day against day.
            ProdutoExpirado.DataDeExpiracao = CDate(Dr_86.Item(4)).Date

            'TESTAR SE A DATA JA PASSOU
            Dim diferencaEmDias As Integer = CInt(DateDiff(DateInterval.Day, Now.Date, ProdutoExpirado.DataDeExpiracao))

            ' A product expiring today counts as expired. Expiry five days ahead gives DateDiff 5,
            ' state Quase and DiasRestantes 5; expiry two days ago gives -2, state Expirado and
            ' DiasRestantes 0.
            If ProdutoExpirado.DataDeExpiracao <= Now.Date Then
                ProdutoExpirado.EstadoDeExpiracaoEN = True
            Else
                ProdutoExpirado.EstadoDeExpiracaoEN = False
            End If

            If ProdutoExpirado.EstadoDeExpiracaoEN = True Then
                ProdutoExpirado.EstadoDeExpiracaoPT = "Expirado"
            Else
                ProdutoExpirado.EstadoDeExpiracaoPT = "Quase"
            End If

            ' Clamping keeps DiasRestantes from going negative, so items that expire today and
            ' items already expired both show 0.
            If diferencaEmDias > 0 Then
                ProdutoExpirado.DiasRestantes = diferencaEmDias
            Else
                ProdutoExpirado.DiasRestantes = 0
            End If

            ListaDeProdutos.Add(ProdutoExpirado)
        Loop
        Return ListaDeProdutos
        Finally
        ' Runs after the list is built or after any exception, closing the connection together
        ' with its open reader.
        Con_86.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts the same rows that LISTAR_PRODUTOS_COMPROMETIDOS returns for the same
    ''' TempoDeAlerta50, without reading their fields.
    ''' </summary>
    Public Function QUANTOS_PRRODUTOS_PRESTES_A_EXPIRAR(TempoDeAlerta50 As Integer) As Integer
        Dim Con_86 As New OleDb.OleDbConnection
        Dim Cmd_93 As New OleDb.OleDbCommand
        Con_86.ConnectionString = String_de_conexao_local80
        Con_86.Open()
        Try
        Dim Dr_86 As OleDb.OleDbDataReader
        Dim MinhaDataProjectada50 As Date = (Now.Date).AddDays(TempoDeAlerta50)

        Dim WhereCond As String
        WhereCond = " WHERE EstoqueActual > 0 and EssaCategoriaExpira = True AND Excluido = False AND CDATE(DataExpiracao) <= ?"
        Dim StSql = "SELECT COUNT(DataExpiracao) FROM tb03Produtos" & WhereCond & ""
        Cmd_93.CommandText = StSql
        Cmd_93.CommandType = CommandType.Text
        Cmd_93.Connection = Con_86
        Cmd_93.Parameters.Add("@DataProjectada", OleDb.OleDbType.Date).Value = MinhaDataProjectada50
        Dr_86 = Cmd_93.ExecuteReader
        ' A COUNT query always yields exactly one row, so Read is not checked; no matching
        ' products gives 0.
        Dr_86.Read()
        Return CInt(Dr_86.Item(0))
        Finally
        Con_86.Close()
        End Try

    End Function
    ''' <summary>
    ''' Counts products expiring today or earlier, using the shared filter with today as the cutoff;
    ''' the result equals QUANTOS_PRRODUTOS_PRESTES_A_EXPIRAR(0).
    ''' </summary>
    Public Function QUANTOS_PRRODUTOS_EXPIRADOS() As Integer
        Dim Con_86 As New OleDb.OleDbConnection
        Dim Cmd_93 As New OleDb.OleDbCommand
        Con_86.ConnectionString = String_de_conexao_local80
        Con_86.Open()
        Try
        Dim Dr_86 As OleDb.OleDbDataReader
        Dim WhereCond As String = " WHERE EstoqueActual > 0 AND EssaCategoriaExpira = True AND Excluido = False AND CDATE(DataExpiracao) <= ?"
        Dim StSql As String = "SELECT COUNT(DataExpiracao) FROM tb03Produtos" & WhereCond
        Cmd_93.CommandText = StSql
        Cmd_93.CommandType = CommandType.Text
        Cmd_93.Connection = Con_86
        Cmd_93.Parameters.Add("@DataHoje", OleDb.OleDbType.Date).Value = Now.Date
        Dr_86 = Cmd_93.ExecuteReader
        Dr_86.Read()
        Return CInt(Dr_86.Item(0))
        Finally
        Con_86.Close()
        End Try
    End Function

End Class
