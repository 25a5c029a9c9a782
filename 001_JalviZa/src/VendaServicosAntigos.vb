' Reads sales rows from the tb011VendasServicos table through OleDb and maps each one into a
' VendaServicosAntigos object whose properties are all strings. LISTAR_VENDAS builds its query
' from a client filter and a date range, or from a single document code. For each row it reads, it
' calls BUSCAR_CODIGO_KILAPI_DE_UMA_VENDA to look up a matching code in tb08KilapiDado. Both
' methods get their connection string from Navegacao.BUSCAR_STRING_DE_CONEXAO and open their own
' connection, so each lookup runs on a second connection while the listing reader is still open.
Imports System.Data.OleDb

Public Class VendaServicosAntigos

    Public Property CodigoCliente As String
    Public Property UsernameDaVenda As String
    Public Property CodigoModuloDaActividade As String 'Ou seja, qual é a origem da entrada da venda. É definido pelo utilizador
    Public Property CodigoTipoDocumento As String
    Public Property CodigoVendaSige As String
    Public Property CodigoVendaAGT As String
    Public Property ValorVenda As String
    Public Property ValorLiquido As String
    Public Property ValorCaixa As String
    Public Property ValorBanco As String
    Public Property ValorCliente As String
    Public Property ValorResidual As String
    Public Property ImpostoDeConsumo As String
    Public Property PrazoEmDias As String
    Public Property NomeCliente As String
    Public Property NifCliente As String
    Public Property TelefoneCliente As String
    Public Property EstadoDoDocumento As String
    Public Property FoiRectificado As String
    Public Property DataHoraVenda As String
    Public Property CodigoKilapiDado As String

    ''' <summary>
    ''' Returns at most Top_A_Mostrar50 sales. When EhPorNIF50 is True, only Numerofactura50 is
    ''' used, matched against CodigoDoDocumentoNoSaft, and the client and date arguments are
    ''' ignored.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS(ByVal Data_Inicio50 As Date,
                              ByVal Data_Fim50 As Date,
                              ByVal CodigoCliente50 As String,
                              ByVal Numerofactura50 As String,
                              ByVal EhPorNIF50 As Boolean,
                              ByVal Top_A_Mostrar50 As Integer) As List(Of VendaServicosAntigos)
        'Esta fução é geral, no sentido de que é usada por diversas outras funções
        Dim FiltroPorCodigoCliente As String = ""


        'Isto é para determinar se queremos todos os clientes ou se queremos um cliente em específico:
        If (UCase(CodigoCliente50) <> "TODOS") Then
            FiltroPorCodigoCliente = " AND CodigoCliente = ?"
        Else
            'Nada é feito quando são pedidos os clientes todos
        End If
        '********************************************************************************************
        Dim Conn As New OleDb.OleDbConnection
        Dim Comm As New OleDb.OleDbCommand
        Conn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Dim StrSql As String
        'Isto é geral para qualquer que seja o seleccionado
        'Os filtros que vão ser concatenados
        Dim Campos_A_Seleccionar As String = ""
        Dim StrWhere As String
        Dim StrFrom As String = "FROM tb011VendasServicos"

        Dim comCodigoVendaServico As String = "CodigoVendaServico,"
        Dim comCodigoCliente As String = "CodigoCliente, NomeCliente, ValorVenda,"
        Dim comDataRegistoDiario As String = "DataRegistoDiario, Username, ValorCliente,"
        Dim comValorCaixa As String = "ValorCaixa, ValorBanco, DescontoComercial,"
        Dim comDescontoFinanceiro As String = "DescontoFinanceiro, ImpostoDeConsumo, ValorAdiantado,"
        Dim comEstadoDoDocumento As String = "EstadoDoDocumento, TipoDeEmissao, NifDoCliente, "
        Dim comTelefoneDoCliente As String = "TelefoneDoCliente, CodigoDoDocumentoNoSaft,"
        Dim comValorAindaNaoLiquidado As String = "ValorAindaNaoLiquidado"

        ' The fragments join into one comma-separated list of 19 columns. The Dr(0) to Dr(18)
        ' reads below depend on this exact order, so inserting a column here shifts every later
        ' index.
        Campos_A_Seleccionar = comCodigoVendaServico & comCodigoCliente & comDataRegistoDiario &
                               comValorCaixa & comDescontoFinanceiro & comEstadoDoDocumento & comTelefoneDoCliente & comValorAindaNaoLiquidado

        Dim Filtro1 As String = ""
        Dim Filtro2 As String = " and (CDATE(DataRegistoDiario) BETWEEN CDATE(?) AND CDATE(?))" 'Fitro de datas

        StrWhere = " where CodigoVendaServico <> '0'" & FiltroPorCodigoCliente & Filtro1 & Filtro2
        If (EhPorNIF50) Then
            ' Replaces the whole clause instead of appending to it, so the client and date
            ' placeholders disappear and only one placeholder is left.
            StrWhere = " where CodigoDoDocumentoNoSaft = ?"
        Else
            'Nada é feito
        End If

        ' With Top_A_Mostrar50 = 50, the text starts "SELECT TOP 50
        ' CodigoVendaServico,CodigoCliente, ...".
        StrSql = "SELECT TOP " & Top_A_Mostrar50 & " " & Campos_A_Seleccionar & " " & StrFrom & StrWhere & ""
        Comm.CommandText = StrSql
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        ' OleDb binds ? placeholders by position, not by the names given here, so parameters must
        ' be added in the order the placeholders appear: client code first when present, then
        ' start date, then end date.
        If (EhPorNIF50) Then
            Comm.Parameters.AddWithValue("@NumeroFactura", If(Numerofactura50, ""))
        Else
            If (UCase(CodigoCliente50) <> "TODOS") Then
                Comm.Parameters.AddWithValue("@CodigoCliente", If(CodigoCliente50, ""))
            End If
            ' The dates are sent as text produced by CStr, which follows the current culture, and
            ' are converted back by CDATE inside the query.
            Comm.Parameters.AddWithValue("@DataInicio", CStr(Data_Inicio50))
            Comm.Parameters.AddWithValue("@DataFim", CStr(Data_Fim50))
        End If
        ' The Finally block closes the reader and the connection whether the loop finishes
        ' normally or throws.
        Try
        Dr = Comm.ExecuteReader()

        Dim Total_da_despesa As Double = 0
        Dim Lista_A_Retornar As New List(Of VendaServicosAntigos)
        Dim NumeroDeOcorrências As Integer = 0
        Do While Dr.Read()

            Dim VendaServicosAntigos = New VendaServicosAntigos

            ' A null column returns DBNull, which is read here as an empty string or zero.
            VendaServicosAntigos.CodigoVendaSige = TEXTO_OU_VAZIO(Dr(0))
            VendaServicosAntigos.CodigoCliente = TEXTO_OU_VAZIO(Dr(1))
            VendaServicosAntigos.NomeCliente = TEXTO_OU_VAZIO(Dr(2))
            VendaServicosAntigos.ValorVenda = TEXTO_OU_VAZIO(Dr(3))
            VendaServicosAntigos.DataHoraVenda = TEXTO_OU_VAZIO(Dr(4))
            VendaServicosAntigos.UsernameDaVenda = TEXTO_OU_VAZIO(Dr(5))
            VendaServicosAntigos.ValorCliente = TEXTO_OU_VAZIO(Dr(6))
            VendaServicosAntigos.ValorCaixa = TEXTO_OU_VAZIO(Dr(7))
            VendaServicosAntigos.ValorBanco = TEXTO_OU_VAZIO(Dr(8))
            Dim av1 As Double = If(IsDBNull(Dr(9)), 0.0, CDbl(Dr(9)))
            Dim av2 As Double = If(IsDBNull(Dr(10)), 0.0, CDbl(Dr(10)))
            Dim av3 As Double = If(IsDBNull(Dr(11)), 0.0, CDbl(Dr(11)))
            Dim av4 As Double = If(IsDBNull(Dr(12)), 0.0, CDbl(Dr(12)))
            VendaServicosAntigos.EstadoDoDocumento = TEXTO_OU_VAZIO(Dr(13))
            VendaServicosAntigos.CodigoTipoDocumento = TEXTO_OU_VAZIO(Dr(14))
            VendaServicosAntigos.NifCliente = TEXTO_OU_VAZIO(Dr(15))
            VendaServicosAntigos.TelefoneCliente = TEXTO_OU_VAZIO(Dr(16))
            VendaServicosAntigos.CodigoVendaAGT = TEXTO_OU_VAZIO(Dr(17))
            VendaServicosAntigos.ValorResidual = TEXTO_OU_VAZIO(Dr(18))
            VendaServicosAntigos.ValorLiquido = VendaServicosAntigos.ValorVenda 'Este valor é falso (não corresponde a realidade). Apenas foi criado para 
            ' Runs one extra query per row on a separate connection. The result is "Vazio" when no
            ' matching row exists.
            VendaServicosAntigos.CodigoKilapiDado = BUSCAR_CODIGO_KILAPI_DE_UMA_VENDA(VendaServicosAntigos.CodigoVendaSige, VendaServicosAntigos.CodigoVendaAGT)
            'preservar a integridade do codigo no lado de listagem (depois fazer uma nova criação de campo e alterar todo o código no frontend)

            NumeroDeOcorrências = NumeroDeOcorrências + 1
            Lista_A_Retornar.Add(VendaServicosAntigos)
        Loop
            Return Lista_A_Retornar
        Finally
            If Dr IsNot Nothing Then Dr.Close()
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the first CodigoKilapiDado that matches the sale code, or that matches the AGT
    ''' document code when the stored code is not empty. With IdVendaAGT50 = "", the second
    ''' condition can never hold, so only CodigoVendaOuPS decides.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_KILAPI_DE_UMA_VENDA(ByVal Idvenda50 As String, ByVal IdVendaAGT50 As String) As String

        Dim ConnFechaVenda As New OleDbConnection
        Dim CommFechaVenda As New OleDbCommand

        ConnFechaVenda.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        ConnFechaVenda.Open()

        Dim StrSqlFechaVenda As String

        StrSqlFechaVenda = "SELECT CodigoKilapiDado FROM tb08KilapiDado WHERE CodigoVendaOuPS = ? OR (CodigoDocumentoAGT = ? AND CodigoDocumentoAGT <> '')"

        CommFechaVenda.CommandText = StrSqlFechaVenda
        CommFechaVenda.CommandType = CommandType.Text
        CommFechaVenda.Connection = ConnFechaVenda
        ' Nothing arguments are bound as empty strings, and the two values fill the two
        ' placeholders in order.
        CommFechaVenda.Parameters.AddWithValue("@CodigoVendaOuPS", If(Idvenda50, ""))
        CommFechaVenda.Parameters.AddWithValue("@CodigoDocumentoAGT", If(IdVendaAGT50, ""))

        Dim CodigoKilapiDado As Object

        ' ExecuteScalar yields the first column of the first row, or Nothing when no row matches.
        ' A stored null comes back as DBNull, whose ToString is an empty string rather than
        ' "Vazio".
        CodigoKilapiDado = CommFechaVenda.ExecuteScalar
        ConnFechaVenda.Close()

        If (CodigoKilapiDado IsNot Nothing) Then
            'Nada é feito aqui
            Return CodigoKilapiDado.ToString
        Else
            Return "Vazio"
        End If
    End Function

    ''' <summary>
    ''' Used for every string column in LISTAR_VENDAS. Non-null numbers and dates become text
    ''' through CStr under the current culture.
    ''' </summary>
    Private Shared Function TEXTO_OU_VAZIO(ByVal Valor As Object) As String
        If IsDBNull(Valor) OrElse Valor Is Nothing Then Return ""
        Return CStr(Valor)
    End Function

End Class
