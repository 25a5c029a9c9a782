' Builds the rows of a customer statement report from the fiscal movements stored in
' tb01MovimentosDoCliente. LISTAR loads the customer and the company once, reads the movements
' through an OleDb reader, and skips those dated outside the period. It turns each remaining
' movement into an ImprimirExtratoCLIENTE whose properties carry raw amounts, formatted texts,
' colour names and header strings. Running totals build up across rows, so each row holds the
' totals up to and including itself. Header, footer and signature fields are repeated on every
' row.
Imports System.Data.OleDb

''' <summary>
''' One instance is one printed statement line; the shared LISTAR is the only code here that creates
''' and fills instances.
''' </summary>
Public Class ImprimirExtratoCLIENTE

    Public Property NumeroOrdem As String
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property ApelidoCliente As String
    Public Property DescricaoCompleta As String
    Public Property DescricaoContabil As String
    Public Property DescricaoDaLinha As String
    Public Property CodigoMovimento As String
    Public Property DataRegisto As String
    Public Property DataHoraRegisto As String
    Public Property CodigoDocumento As String
    Public Property EstadoDoCliente As String
    Public Property NomeResponsavel As String
    Public Property CabecalhoDadoaGerais As String
    Public Property CabecalhoDoRelatorio As String
    Public Property NomeDeUsuario As String
    Public Property NomeEmpresa As String
    Public Property NomeDoAtendente As String
    Public Property TituloDoRelatorio As String
    Public Property DataAssinatura As String
    Public Property PeriodoDoExtrato As String
    Public Property Foto As String
    Public Property RodapePublicidadeJALNEVAN As String
    Public Property DataUltimaCompra As String
    Public Property DataPrimeiraCompra As String
    Public Property NumeroDeFacturasVendas As Integer
    Public Property NumeroDeFacturasServicos As Integer
    ''' <summary>
    ''' Each numeric amount has a matching ...Texto property with its formatted form, and balance
    ''' texts may carry a leading "+".
    ''' </summary>
    Public Property ValorDoMovimento As Double
    Public Property ValorDoMovimentoTexto As String
    Public Property ValorDebito As Double
    Public Property ValorDebitoTexto As String
    Public Property ValorCredito As Double
    Public Property ValorCreditoTexto As String
    Public Property SaldoInicial As Double
    Public Property SaldoInicialTexto As String
    Public Property SaldoDoMovimento As Double
    Public Property SaldoDoMovimentoTexto As String
    Public Property SaldoFinal As Double
    Public Property SaldoFinalTexto As String
    'Globais
    Public Property GlobalDebito As Double
    Public Property GlobalDebitoTexto As String
    Public Property GlobalCredito As Double
    Public Property GlobalCreditoTexto As String
    Public Property GlobalSaldoDoPeriodo As Double
    Public Property GlobalSaldoDoPeriodoTexto As String
    ''' <summary>
    ''' Holds the opening balance of the first movement inside the period, so it is the same on
    ''' every row of one list.
    ''' </summary>
    Public Property GlobalSaldoAnterior As Double
    Public Property GlobalSaldoAnteriorTexto As String
    Public Property GlobalCorSaldoDoPeriodo As String
    Public Property GlobalCorSaldoFinal As String
    Public Property GlobalSaldoFinal As Double
    Public Property GlobalSaldoFinalTexto As String

    ''' <summary>
    ''' Colour properties hold only the names "Black" or "Red", chosen from the sign of the matching
    ''' balance.
    ''' </summary>
    Public Property CorDoSaldoDoMovimento As String
    Public Property CorDoSaldoFinal As String

    Public Property CorDoSaldoInicial As String

    Public Property CabecalhoDoCliente As String

    ''' <summary>
    ''' Builds one row per fiscal movement of the customer, with formatted values, colours and
    ''' cumulative totals. Only movements registered between the start and end dates are listed. The connection is opened
    ''' here and closed after the last row.
    ''' </summary>
    Public Shared Function LISTAR(St50 As String, CodigoCliente50 As String, DataInicio50 As Date, DataFim50 As Date, Username50 As String, NomeDoUtilizador50 As String, CaminhoLogo50 As String, MundoColorido50 As Boolean) As List(Of ImprimirExtratoCLIENTE)

        Dim DR10 As OleDbDataReader = Nothing

        Dim Empresa As New EmpresaResumida(St50)

        Dim ResponsavelTexto = "NA"

        Dim GlobalDebito10 As Double = 0.0
        Dim GlobalCredito10 As Double = 0.0
        Dim GlobalSaldoDoPeriodo10 As Double = 0.0
        Dim GlobalSaldoAnterior10 As Double = 0.0
        Dim GlobalSaldoFinal10 As Double = 0.0

        Dim Cliente10 As New Torvalor.JalviZa.ClienteResumo
        ' The customer is fetched once, before the connection opens, and its code and name later
        ' replace the per-row values read from the table.
        Cliente10 = Torvalor.JalviZa.ClienteResumo.BUSCAR_UM_CLIENTE(St50, CodigoCliente50)

        Dim con10 As New System.Data.OleDb.OleDbConnection
        Dim cmd10 As New System.Data.OleDb.OleDbCommand

        con10.ConnectionString = St50

        ' Open runs outside the Try, so if it fails the exception propagates before any reader
        ' exists and the Finally block never runs.
        con10.Open()

        Dim sql10, SELECIONAR_COLUNAS, CONDICAO_WHERE, Sql_P10 As String

        SELECIONAR_COLUNAS = "CodigoMovimento, CodigoCliente, TipoEntidade, TipoMovimento,"
        Dim SELECIONAR_COLUNAS2 = "CodigoTipoDocumento, ValorMovimento, DataRegistoDiario, DataHoraRegisto,"
        Dim SELECIONAR_COLUNAS3 = "NomeDeUsuario, SaldoInicial, SaldoFinal, CodigoDoDocumento, "
        Dim SELECIONAR_COLUNAS4 = "ValorDebito, ValorCredito, SaldoDoMovimento"
        ' The chunks end in commas so the concatenation forms one column list. Reader indexes 0 to
        ' 14 follow this order: 6 is DataRegistoDiario and 12 to 14 are debit, credit and movement
        ' balance. Reordering columns shifts every DR10(n) below.
        Sql_P10 = SELECIONAR_COLUNAS + SELECIONAR_COLUNAS2 + SELECIONAR_COLUNAS3 + SELECIONAR_COLUNAS4

        ' The query selects rows by customer code and the fiscal flag; the period is applied in the
        ' loop by registration date. Rows come in the order the movements were posted (Numeracao,
        ' as SaldoCliente1 reads the last one), and the order numbers, the opening balance and
        ' the running totals all follow that order.
        CONDICAO_WHERE = " WHERE CodigoCliente = ? and EsteRegistoEhFiscal = True" + ""

        sql10 = "SELECT " + Sql_P10 + " FROM tb01MovimentosDoCliente" + CONDICAO_WHERE + " ORDER BY Numeracao"
        cmd10.CommandText = sql10
        cmd10.CommandType = CommandType.Text
        cmd10.Connection = con10
        ' OleDb binds parameters by position, so the "?" name has no effect. A Nothing customer
        ' code is sent as an empty string.
        cmd10.Parameters.AddWithValue("?", If(CodigoCliente50, ""))

        Try
        DR10 = cmd10.ExecuteReader
        Dim SOMAR_SALDO_DO_PERIODO_LOOP As Double = 0.0
        Dim Lista10 As New List(Of ImprimirExtratoCLIENTE)
        ' Counts only rows kept by the period filter, so numbering starts at 1 within the period
        ' and skipped movements leave no gaps.
        Dim NumeroOrdem = 0
        While DR10.Read()
            Dim DataDoMovimento As Date = CDate(DR10(6))
            ' Only the date parts are compared, so both ends are whole inclusive days. For 01-03
            ' to 31-03, a movement at 31-03 18:00 is kept and one at 01-04 00:00 is skipped.
            ' Skipped rows never touch the totals.
            If DataDoMovimento.Date < DataInicio50.Date OrElse DataDoMovimento.Date > DataFim50.Date Then Continue While
            NumeroOrdem = NumeroOrdem + 1

            Dim Extrato10 As New ImprimirExtratoCLIENTE

            ' The order number is passed to the converter with a length of 3.
            Extrato10.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NumeroOrdem, 3)


            Extrato10.CodigoMovimento = DR10(0)
            Extrato10.CodigoCliente = DR10(1)
            Dim TipoEntidade As String = DR10(2)
            Extrato10.DescricaoCompleta = DR10(3)
            Dim CodigoTipoDocumento As String = DR10(4)

            Extrato10.ValorDoMovimento = DR10(5)

            Dim DataRegistoTemp As String = DR10(6)

            Extrato10.DataRegisto = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(CDate(DataRegistoTemp))
            Extrato10.DataHoraRegisto = DR10(7)

            Extrato10.NomeDeUsuario = DR10(8)

            Extrato10.SaldoInicial = CDbl(DR10(9))
            Extrato10.SaldoFinal = CDbl(DR10(10))
            Extrato10.CodigoDocumento = CStr(DR10(11))

            Extrato10.ValorDoMovimentoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.ValorDoMovimento, False, "AOA", 4)

            ' Overwrites the code read from DR10(1) with the code of the customer loaded before
            ' the loop.
            Extrato10.CodigoCliente = Cliente10.Codigo_Cliente
            Extrato10.NomeCliente = Cliente10.Nome_Cliente

            Extrato10.ValorDebito = CDbl(DR10(12))
            Extrato10.ValorCredito = CDbl(DR10(13))
            Extrato10.SaldoDoMovimento = CDbl(DR10(14))

            Dim SinalTexto As String = ""

            ' Only strictly positive balances get a "+" prefix and Black. Zero and negative
            ' balances get no prefix and Red, so a balance of 0.0 is shown in Red without a sign.
            If Extrato10.SaldoDoMovimento > 0.0 Then
                SinalTexto = "+"
                Extrato10.CorDoSaldoDoMovimento = "Black"
            Else
                SinalTexto = ""
                Extrato10.CorDoSaldoDoMovimento = "Red"
            End If

            Dim SinalTexto2 As String = ""

            If Extrato10.SaldoFinal > 0.0 Then
                SinalTexto2 = "+"
                Extrato10.CorDoSaldoFinal = "Black"
            Else
                SinalTexto2 = ""
                Extrato10.CorDoSaldoFinal = "Red"
            End If

            Dim SinalTexto3 As String = ""

            If Extrato10.SaldoInicial > 0.0 Then
                SinalTexto3 = "+"
                Extrato10.CorDoSaldoInicial = "Black"
            Else
                SinalTexto3 = ""
                Extrato10.CorDoSaldoInicial = "Red"
            End If

            Extrato10.ValorDebitoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.ValorDebito, False, "AOA", 4)
            Extrato10.ValorCreditoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.ValorCredito, False, "AOA", 4)

            Extrato10.SaldoDoMovimentoTexto = SinalTexto + Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.SaldoDoMovimento, False, "AOA", 4)
            Extrato10.SaldoInicialTexto = SinalTexto3 + Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.SaldoInicial, False, "AOA", 4)
            Extrato10.SaldoFinalTexto = SinalTexto2 + Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.SaldoFinal, False, "AOA", 4)


            Extrato10.DescricaoContabil = Extrato10.DescricaoCompleta

            'Periodo

            Dim PeriodoDoTexto As String = "----"

            ' The full Date values are compared, including any time part. An equal start and end
            ' prints one date, and any other pair prints "start à end".
            If DataInicio50 = DataFim50 Then
                PeriodoDoTexto = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataInicio50)
            Else
                PeriodoDoTexto = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataInicio50) + " à " + Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataFim50)
            End If

            Extrato10.PeriodoDoExtrato = PeriodoDoTexto

            ' The first kept row fixes the opening balance; SaldoInicial of later rows never
            ' enters the totals.
            If NumeroOrdem = 1 Then
                GlobalSaldoAnterior10 = Extrato10.SaldoInicial
            End If

            GlobalDebito10 = GlobalDebito10 + Extrato10.ValorDebito
            GlobalCredito10 = GlobalCredito10 + Extrato10.ValorCredito
            ' The period balance is cumulative credit minus cumulative debit, and the final
            ' balance adds it to the opening balance. With an opening of 1000, a first row with
            ' debit 300 gives a period of -300 and a final of 700. A second row with credit 500
            ' then gives a period of 200 and a final of 1200.
            GlobalSaldoDoPeriodo10 = GlobalCredito10 - GlobalDebito10

            GlobalSaldoFinal10 = GlobalSaldoAnterior10 + GlobalSaldoDoPeriodo10

            Extrato10.GlobalDebito = GlobalDebito10
            Extrato10.GlobalCredito = GlobalCredito10
            Extrato10.GlobalSaldoDoPeriodo = GlobalSaldoDoPeriodo10

            Extrato10.GlobalSaldoFinal = GlobalSaldoFinal10
            Extrato10.GlobalSaldoAnterior = GlobalSaldoAnterior10

            ' The global texts pass True as the second formatting argument, while per-row amounts
            ' pass False.
            Extrato10.GlobalSaldoAnteriorTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.GlobalSaldoAnterior, True, "AOA", 4)
            Extrato10.GlobalDebitoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.GlobalDebito, True, "AOA", 4)
            Extrato10.GlobalCreditoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.GlobalCredito, True, "AOA", 4)
            Extrato10.GlobalSaldoDoPeriodoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.GlobalSaldoDoPeriodo, True, "AOA", 4)
            Extrato10.GlobalSaldoFinalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Extrato10.GlobalSaldoFinal, True, "AOA", 4)


            If Extrato10.GlobalSaldoDoPeriodo > 0.0 Then
                Extrato10.GlobalCorSaldoDoPeriodo = "Black"
            Else

                Extrato10.GlobalCorSaldoDoPeriodo = "Red"

            End If

            If Extrato10.GlobalSaldoFinal > 0.0 Then
                Extrato10.GlobalCorSaldoFinal = "Black"
            Else
                Extrato10.GlobalCorSaldoFinal = "Red"
            End If


            ' This runs after every colour decision, so turning colour off forces all five colours
            ' to Black. Moving it earlier would let the Red choices survive.
            If MundoColorido50 = False Then
                Extrato10.CorDoSaldoDoMovimento = "Black"
                Extrato10.CorDoSaldoInicial = "Black"
                Extrato10.CorDoSaldoFinal = "Black"

                Extrato10.GlobalCorSaldoDoPeriodo = "Black"
                Extrato10.GlobalCorSaldoFinal = "Black"

            End If
            '''''''''''''''''''Cabecalho'''''''''''''''

            Extrato10.CabecalhoDadoaGerais = "PERÍODO: " + Extrato10.PeriodoDoExtrato

            ' The header strings are rebuilt on every row from the same customer and company
            ' objects.
            Extrato10.CabecalhoDoCliente = ClasseAgora.CRIAR_CABECALHO_CLIENTE(Cliente10.Nome_Cliente, Cliente10.NIF, Cliente10.Endereco, Cliente10.Telefone1, Cliente10.Email, Cliente10.NomeProvincia, Cliente10.NomePais)

            Extrato10.RodapePublicidadeJALNEVAN = ClasseAgora.PublicidadeJALNEVAN()

            Extrato10.CabecalhoDoRelatorio = ClasseAgora.CRIAR_CABECALHO_EMPRESA(Empresa.Contribuinte, Empresa.Endereco, Empresa.Telefones, Empresa.Email)

            Dim TemporarioEsquerda = "Emissão de documento"

            Dim TemporarioDireita = ""

            Extrato10.DescricaoDaLinha = TemporarioEsquerda + TemporarioDireita
            ' Replaces the user name read from DR10(8) with the caller's user name.
            Extrato10.NomeDeUsuario = Username50
            Extrato10.NomeDoAtendente = NomeDoUtilizador50

            Extrato10.NomeEmpresa = UCase(Empresa.Designacao)
            Extrato10.TituloDoRelatorio = "EXTRATO DE CLIENTE"
            Dim Dia As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Dim Mes20 As String = Torvalor.JalviZa.Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)

            ' Uses the clock at the moment the row is built and produces "<PROVINCE>, AOS <dd> DE
            ' <month name> DE <year>", with the month name taken from the month number.
            Extrato10.DataAssinatura = UCase(Empresa.Provincia) + ", AOS " + Dia + " DE " + Mes20 + " DE " + CStr(Now.Year)
            Extrato10.NomeResponsavel = ResponsavelTexto
            Extrato10.Foto = CaminhoLogo50

            Lista10.Add(Extrato10)
        End While
        ' If no movement falls inside the period, the list comes back empty.
        Return Lista10
        Finally
            ' The reader is closed before its connection. DR10 stays Nothing when ExecuteReader
            ' throws, so only the connection is closed in that case.
            If DR10 IsNot Nothing Then DR10.Close()
            con10.Close()
        End Try
    End Function

End Class
