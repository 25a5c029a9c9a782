' Loads one sale by its code through an OleDb join of the sale header, product and line-detail
' tables, and builds a per-line item object for each returned row. While reading, it accumulates
' cost, gross, discount, taxable, non-taxable and tax totals. After the reader and connection are
' closed, it chains those sums into the final amounts and converts the amount due by an exchange
' rate when the currency code is not AOA. Both constructors run the same query and arithmetic. The
' second one also filters the lines by their MarcadoParaNc flag and receives the rate as a String.
Imports System.Data.OleDb
''' <summary>
''' Ao Criar um objeto desta Classe ele Consulta os dados da Factura a partir da sua Chave Primaria neste caso a coluna CodigoVenda da tb03VendasMercadoria
''' </summary>
''' <remarks>
''' A partir dela daria para aceder a todas as linhas da tabela tb03DetalheVendaMercadorias atravez do objecto Lista_de_Itens
''' Ou com um registo de tb03VendasMercadoria ter em atributos o maximo de informacao de todas as linhas da tabela tb03DetalheVendaMercadorias.
''' </remarks>
Public Class VendaDetalheResumoGeral2
    ''' <summary>
    ''' Sum of the D.CMV column over all lines, each row's value added as read and not multiplied by
    ''' the quantity.
    ''' </summary>
    Public Property TotalCurstoDasExistencias As Double
    ''' <summary>
    ''' Sum of unit price times quantity before any discount, for example 100 × 3 = 300 for a single
    ''' line.
    ''' </summary>
    Public Property TotalSemDescontos As Double
    ''' <summary>
    ''' Filled with the same value as TotalComDescontoComercialSemIva.
    ''' </summary>
    Public Property ValorDebitoOuCredito As Double
    ''' <summary>
    ''' Sum of discounted line totals without tax, only for lines whose TaxaDoImpostoDeConsumo is
    ''' greater than zero; the other lines go to TotalNaoTributavel.
    ''' </summary>
    Public Property TotalTributavel As Double
    Public Property TotalNaoTributavel As Double
    ''' <summary>
    ''' Sum of Imposto_Unitario × Qtd across the lines.
    ''' </summary>
    Public Property TotalDoIva As Double
    Public Property TotalComDescontoComercialSemIva As Double
    Public Property TotalDescontoComercial As Double
    Public Property TotalComDescontoComercialComIva As Double
    ''' <summary>
    ''' Taken from the sale header column V.DescontoFinanceiro, not summed, since every joined row
    ''' carries the same header value.
    ''' </summary>
    Public Property TotalDescontoFinanceiro As Double
    ''' <summary>
    ''' Header date of the last row read; stays at today's date when the sale returns no rows.
    ''' </summary>
    Public Property DataRegisto As Date
    Public Property TotalComDescontoFinanceiro As Double
    ''' <summary>
    ''' Header advance from V.ValorAdiantado, subtracted last when computing the amount due.
    ''' </summary>
    Public Property ValorAdiantado As Double
    'AOA
    Public Property TotalFinalaPagarAOA As Double
    'USD USD
    Public Property TotalFinalaPagarUSD As Double
    ''' <summary>
    ''' One entry per joined detail row, in ORDER BY D.DesignacaoDoProduto order; empty when the
    ''' sale code matches nothing.
    ''' </summary>
    Public Property Lista_de_Itens As List(Of VendaDetalheResumo00)
    ''' <summary>
    ''' Declared without a type, so it holds whatever the reader returns for V.AcordosXML, or ""
    ''' when no rows were read.
    ''' </summary>
    Public Property AcordosXML
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' Runs the query immediately, so building the object needs an open-able connection string; the
    ''' exchange rate is used only when CodigoDaMoeda50 is not AOA.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String, Codigo_da_Venda50 As String, CodigoDaMoeda50 As String, CambioDaMoeda50 As Double)
        String_de_conexao_local80 = String_de_conexao_local50
        ' Left empty here, so this overload reads every detail line of the sale regardless of its
        ' MarcadoParaNc flag.
        Dim CLAUSULA_VENDA = ""
        Dim Conecta80 As New OleDbConnection
        Dim Comando9 As New OleDbCommand
        Conecta80.ConnectionString = String_de_conexao_local80
        ' The connection is opened before the Try block, so a failure to open propagates without
        ' reaching the Finally.
        Conecta80.Open()
        Dim Reader0 As OleDbDataReader
        ' Column order matters: the loop reads by ordinal, 0 to 12, so any change to this list
        ' must be mirrored in the Reader0(n) indexes below.
        Dim CLAUSULA_1 = "V.DataRegistoDiario, V.DescontoFinanceiro, V.ValorAdiantado, V.AcordosXML, P.Designacao, D.CodigoItemVenda, D.CodigoProduto, D.PrecoUnitario, D.Quantidade,"
        Dim CLAUSULA_2 = "D.CMV, D.ImpostoDeConsumo, D.TaxaDoImpostoDeConsumo, D.DescontoComercial"
        Dim CLAUSULA_F1 = (CLAUSULA_1 & CLAUSULA_2)
        ' Implicit join of the three tables through the WHERE clause; a detail line whose product
        ' has no matching row in tb03Produtos is dropped from the result.
        Dim CLAUSULA_F2 = (" WHERE V.CodigoVenda = D.CodigoVenda and D.CodigoProduto = P.CodigoProduto")
        ' The ? is an OleDb positional placeholder bound to the single parameter added below; the
        ' parameter name itself plays no part in the binding.
        Dim CLAUSULA_F3 = (" AND V.CodigoVenda = ?" & CLAUSULA_VENDA & "")
        Dim CLAUSULA_F4 = (CLAUSULA_F2 & CLAUSULA_F3)
        Dim CLAUSULA_F5 = (" ORDER BY D.DesignacaoDoProduto")
        Dim CLAUSULA_F6 = ("tb03VendasMercadoria as V, tb03Produtos as P, tb03DetalheVendaMercadorias as D")
        Dim CLAUSULA_F7 = ("SELECT " & CLAUSULA_F1 & " FROM " & CLAUSULA_F6 & CLAUSULA_F4 & CLAUSULA_F5 & "")
        Comando9.CommandText = CLAUSULA_F7
        Comando9.CommandType = CommandType.Text
        Comando9.Connection = Conecta80
        ' A Nothing sale code is sent as "", which matches no sale unless one has an empty code,
        ' leaving every total at zero.
        Comando9.Parameters.AddWithValue("@CodigoVenda", If(Codigo_da_Venda50, ""))
        Dim qtd_de_registos = 0
        Dim ListaDeItens As New List(Of VendaDetalheResumo00)
        Dim TotalCurstoDasExistencias0 As Double = 0
        Dim TOTAL_SEM_DESCONTOS50 As Double = 0
        Dim TOTAL_DESCONTOS50 As Double = 0
        Dim TOTAL_DESCONTOS_TRIBUTAVEL50 As Double = 0
        Dim TOTAL_DESCONTOS_NAO_TRIBUTAVEL50 As Double = 0
        Dim TOTAL_DE_IMPOSTOS_50 As Double = 0
        Dim DESCONTO_FINANCEIRO50 As Double = 0
        Dim ValorAdiantado50 As Double = 0
        Dim DataRegisto50 As Date = Now.Date
        ' Defaults used when no rows come back: today's date and "" for the agreements value.
        Dim AcordosXML50 As Object = ""
        Try
        ' Everything from here to the end of the loop is inside Try, so the reader and connection
        ' are closed even if a row conversion throws.
        Reader0 = Comando9.ExecuteReader()
        While Reader0.Read()
            'A DECLARACAO DE VARIAVEL TEM DE SER DENTRO DO CICLO PARA 
            'A LIMPAR EM CADA ITERACAO
            Dim X_As_Lines = New VendaDetalheResumo00
            qtd_de_registos += 1
            ' The header columns 0 to 3 repeat on every joined row, so these assignments overwrite
            ' the running header values and the last row's values remain.
            X_As_Lines.DataRegisto = Reader0(0)
            DataRegisto50 = X_As_Lines.DataRegisto
            X_As_Lines.Desconto_Financeiro = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(1), 4)
            X_As_Lines.ValorAdiantado = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(2), 4)
            AcordosXML50 = Reader0(3)
            X_As_Lines.Nome_Prod = Reader0(4)


            X_As_Lines.Codigo_Item = Reader0(5)
            X_As_Lines.CodigoProduto = Reader0(6)
            X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(7), 4)
            ' GetInt32 is strongly typed, unlike the late-bound Reader0(n) reads, so this column
            ' must come back as a 32-bit integer or the read fails.
            X_As_Lines.Qtd = Reader0.GetInt32(8)
            Dim CMV0 As Double = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(9), 4)
            X_As_Lines.Imposto_Unitario = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(10), 4)
            ' The rate is used only to choose the taxable or non-taxable bucket below; the tax
            ' amount itself comes from ImpostoDeConsumo per unit.
            Dim TaxaDoImpostoDeConsumo0 As Double = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(11), 4)
            X_As_Lines.Desconto_comercial = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(12), 4)

            ' Worked line: price 100, discount 10, qty 3, unit tax 12.6 gives tax total 37.8,
            ' discounted unit 90, gross 300, discounted total 270, unit with tax 102.6 and total
            ' with tax 307.8.
            X_As_Lines.Imposto_total = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Imposto_Unitario * X_As_Lines.Qtd, 4)
            ' The commercial discount is a per-unit amount subtracted from the unit price, not a
            ' percentage.
            X_As_Lines.Preco_Unitario_descontado_sem_IVA = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA - X_As_Lines.Desconto_comercial, 4)

            X_As_Lines.Total_nao_descontado_sem_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA * X_As_Lines.Qtd, 4)
            X_As_Lines.Total_descontado_sem_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_descontado_sem_IVA * X_As_Lines.Qtd, 4)

            X_As_Lines.Preco_Unitario_Com_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_descontado_sem_IVA + X_As_Lines.Imposto_Unitario, 4)
            X_As_Lines.Total_com_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_Com_imposto * X_As_Lines.Qtd, 4)

            ' Each intermediate value passes through DEFINIR_PRECISAO_DECIMAL with 4 both per line
            ' and again on the totals, so the final figures are built from these per-line results
            ' rather than from raw products.
            TotalCurstoDasExistencias0 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(CMV0, 4)
            TOTAL_SEM_DESCONTOS50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA * X_As_Lines.Qtd, 4)
            TOTAL_DESCONTOS50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Desconto_comercial * X_As_Lines.Qtd, 4)
            ' A rate of exactly zero, as well as a negative one, counts as non-taxable.
            If TaxaDoImpostoDeConsumo0 > 0 Then
                TOTAL_DESCONTOS_TRIBUTAVEL50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Total_descontado_sem_imposto, 4)
            Else
                TOTAL_DESCONTOS_NAO_TRIBUTAVEL50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Total_descontado_sem_imposto, 4)
            End If
            TOTAL_DE_IMPOSTOS_50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Imposto_total, 4)
            ' Assigned, not accumulated, because the financial discount and the advance are per
            ' sale, not per line.
            DESCONTO_FINANCEIRO50 = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Desconto_Financeiro, 4)
            ValorAdiantado50 = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.ValorAdiantado, 4)

            ListaDeItens.Add(X_As_Lines)
        End While
        Finally
            ' Reader0 is Nothing here when ExecuteReader itself threw.
            If Reader0 IsNot Nothing Then Reader0.Close()
            Conecta80.Close()
        End Try
        ' The totals are assigned to the properties in this order because the derived amounts
        ' below read these properties, not the local sums.
        Me.TotalSemDescontos = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_SEM_DESCONTOS50, 4)
        Me.TotalDescontoComercial = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DESCONTOS50, 4)
        Me.TotalDescontoFinanceiro = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(DESCONTO_FINANCEIRO50, 4)
        Me.ValorAdiantado = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(ValorAdiantado50, 4)
        Me.AcordosXML = AcordosXML50
        Me.TotalTributavel = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DESCONTOS_TRIBUTAVEL50, 4)
        Me.TotalNaoTributavel = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DESCONTOS_NAO_TRIBUTAVEL50, 4)
        Me.TotalDoIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DE_IMPOSTOS_50, 4)
        Me.TotalCurstoDasExistencias = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalCurstoDasExistencias0, 4)
        Me.DataRegisto = DataRegisto50
        ' Continuing the example: 300 − 30 = 270 without tax, plus 37.8 tax = 307.8; a financial
        ' discount of 7.8 gives 300, and an advance of 100 leaves 200.
        TotalComDescontoComercialSemIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalSemDescontos - TotalDescontoComercial, 4)
        ValorDebitoOuCredito = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalComDescontoComercialSemIva, 4)
        TotalComDescontoComercialComIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalComDescontoComercialSemIva + TotalDoIva, 4)
        ' These two steps skip DEFINIR_PRECISAO_DECIMAL, so they keep plain Double subtraction.
        TotalComDescontoFinanceiro = (TotalComDescontoComercialComIva - TotalDescontoFinanceiro)
        TotalFinalaPagarAOA = TotalComDescontoFinanceiro - ValorAdiantado
        ' UCase makes the check case-insensitive, so "aoa" also counts as the local currency and
        ' the amount is copied unchanged.
        If UCase(CodigoDaMoeda50) = "AOA" Then
            TotalFinalaPagarUSD = TotalFinalaPagarAOA
        Else
            ' With 200 due and a rate of 400, this yields 0.5; a zero rate produces Double
            ' infinity or NaN rather than an exception.
            TotalFinalaPagarUSD = TotalFinalaPagarAOA / CambioDaMoeda50
        End If
        Me.Lista_de_Itens = ListaDeItens
    End Sub
    ''' <summary>
    ''' Same calculation as the first constructor, restricted to lines whose MarcadoParaNc flag
    ''' equals Estado_do_exportacao_para_nota50.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String, Codigo_da_Venda50 As String, Estado_do_exportacao_para_nota50 As Boolean, CodigoDaMoeda50 As String, CambioDaMoeda50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
        ' Concatenating a Boolean with & inserts its text form, True or False, straight into the
        ' SQL rather than as a bound parameter.
        Dim CLAUSULA_VENDA = (" AND D.MarcadoParaNc = " & Estado_do_exportacao_para_nota50 & "")
        Dim Conecta80 As New OleDbConnection
        Dim Comando9 As New OleDbCommand
        Conecta80.ConnectionString = String_de_conexao_local80
        Conecta80.Open()
        Dim Reader0 As OleDbDataReader
        Dim CLAUSULA_1 = "V.DataRegistoDiario, V.DescontoFinanceiro, V.ValorAdiantado, V.AcordosXML, P.Designacao, D.CodigoItemVenda, D.CodigoProduto, D.PrecoUnitario, D.Quantidade,"
        Dim CLAUSULA_2 = "D.CMV, D.ImpostoDeConsumo, D.TaxaDoImpostoDeConsumo, D.DescontoComercial"
        Dim CLAUSULA_F1 = (CLAUSULA_1 & CLAUSULA_2)
        Dim CLAUSULA_F2 = (" WHERE V.CodigoVenda = D.CodigoVenda and D.CodigoProduto = P.CodigoProduto")
        ' Only the sale code stays a positional parameter; the flag condition is already part of
        ' the text appended after it.
        Dim CLAUSULA_F3 = (" AND V.CodigoVenda = ?" & CLAUSULA_VENDA & "")
        Dim CLAUSULA_F4 = (CLAUSULA_F2 & CLAUSULA_F3)
        Dim CLAUSULA_F5 = (" ORDER BY D.DesignacaoDoProduto")
        Dim CLAUSULA_F6 = ("tb03VendasMercadoria as V, tb03Produtos as P, tb03DetalheVendaMercadorias as D")
        Dim CLAUSULA_F7 = ("SELECT " & CLAUSULA_F1 & " FROM " & CLAUSULA_F6 & CLAUSULA_F4 & CLAUSULA_F5 & "")
        Comando9.CommandText = CLAUSULA_F7
        Comando9.CommandType = CommandType.Text
        Comando9.Connection = Conecta80
        Comando9.Parameters.AddWithValue("@CodigoVenda", If(Codigo_da_Venda50, ""))
        Dim qtd_de_registos = 0
        Dim ListaDeItens As New List(Of VendaDetalheResumo00)
        Dim TotalCurstoDasExistencias0 As Double = 0
        Dim TOTAL_SEM_DESCONTOS50 As Double = 0
        Dim TOTAL_DESCONTOS50 As Double = 0
        Dim TOTAL_DESCONTOS_TRIBUTAVEL50 As Double = 0
        Dim TOTAL_DESCONTOS_NAO_TRIBUTAVEL50 As Double = 0
        Dim TOTAL_DE_IMPOSTOS_50 As Double = 0
        Dim DESCONTO_FINANCEIRO50 As Double = 0
        Dim ValorAdiantado50 As Double = 0
        Dim DataRegisto50 As Date = Now.Date
        Dim AcordosXML50 As Object = ""
        Try
        ' As in the first constructor, the Try begins at ExecuteReader, so the connection opened
        ' above is closed in the Finally on any later failure.
        Reader0 = Comando9.ExecuteReader()
        While Reader0.Read()
            'A DECLARACAO DE VARIAVEL TEM DE SER DENTRO DO CICLO PARA 
            'A LIMPAR EM CADA ITERACAO
            Dim X_As_Lines = New VendaDetalheResumo00
            qtd_de_registos += 1
            ' With the flag filter applied, the header values come only from rows that passed it;
            ' when no line matches, the header fields keep their defaults even though the sale
            ' exists.
            X_As_Lines.DataRegisto = Reader0(0)
            DataRegisto50 = X_As_Lines.DataRegisto
            X_As_Lines.Desconto_Financeiro = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(1), 4)
            X_As_Lines.ValorAdiantado = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(2), 4)
            AcordosXML50 = Reader0(3)
            X_As_Lines.Nome_Prod = Reader0(4)


            X_As_Lines.Codigo_Item = Reader0(5)
            X_As_Lines.CodigoProduto = Reader0(6)
            X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(7), 4)
            ' Quantity is read as Int32 here as well, so fractional quantities would fail this
            ' read.
            X_As_Lines.Qtd = Reader0.GetInt32(8)
            Dim CMV0 As Double = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(9), 4)
            X_As_Lines.Imposto_Unitario = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(10), 4)
            Dim TaxaDoImpostoDeConsumo0 As Double = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(11), 4)
            X_As_Lines.Desconto_comercial = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Reader0(12), 4)


            X_As_Lines.Imposto_total = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Imposto_Unitario * X_As_Lines.Qtd, 4)
            X_As_Lines.Preco_Unitario_descontado_sem_IVA = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA - X_As_Lines.Desconto_comercial, 4)

            X_As_Lines.Total_nao_descontado_sem_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA * X_As_Lines.Qtd, 4)
            X_As_Lines.Total_descontado_sem_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_descontado_sem_IVA * X_As_Lines.Qtd, 4)

            X_As_Lines.Preco_Unitario_Com_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_descontado_sem_IVA + X_As_Lines.Imposto_Unitario, 4)
            X_As_Lines.Total_com_imposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_Com_imposto * X_As_Lines.Qtd, 4)


            ' Cost of goods is summed only over the lines that passed the flag filter, so
            ' TotalCurstoDasExistencias covers just that subset.
            TotalCurstoDasExistencias0 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(CMV0, 4)
            TOTAL_SEM_DESCONTOS50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Preco_Unitario_nao_descontado_sem_IVA * X_As_Lines.Qtd, 4)
            TOTAL_DESCONTOS50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Desconto_comercial * X_As_Lines.Qtd, 4)
            ' Same bucket rule as the first constructor: a positive rate sends the discounted
            ' total to TotalTributavel, anything else to TotalNaoTributavel.
            If TaxaDoImpostoDeConsumo0 > 0 Then
                TOTAL_DESCONTOS_TRIBUTAVEL50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Total_descontado_sem_imposto, 4)
            Else
                TOTAL_DESCONTOS_NAO_TRIBUTAVEL50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Total_descontado_sem_imposto, 4)
            End If
            TOTAL_DE_IMPOSTOS_50 += Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Imposto_total, 4)
            ' The header discount and advance are not prorated to the filtered lines; they are
            ' applied in full against the subset's totals below.
            DESCONTO_FINANCEIRO50 = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.Desconto_Financeiro, 4)
            ValorAdiantado50 = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(X_As_Lines.ValorAdiantado, 4)

            ListaDeItens.Add(X_As_Lines)
        End While
        Finally
            ' Closes the reader before the connection, in the same order as the first constructor.
            If Reader0 IsNot Nothing Then Reader0.Close()
            Conecta80.Close()
        End Try
        Me.TotalSemDescontos = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_SEM_DESCONTOS50, 4)
        Me.TotalDescontoComercial = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DESCONTOS50, 4)
        Me.TotalDescontoFinanceiro = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(DESCONTO_FINANCEIRO50, 4)
        Me.ValorAdiantado = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(ValorAdiantado50, 4)
        Me.AcordosXML = AcordosXML50
        Me.TotalTributavel = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DESCONTOS_TRIBUTAVEL50, 4)
        Me.TotalNaoTributavel = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DESCONTOS_NAO_TRIBUTAVEL50, 4)
        Me.TotalDoIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TOTAL_DE_IMPOSTOS_50, 4)
        Me.TotalCurstoDasExistencias = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalCurstoDasExistencias0, 4)
        Me.DataRegisto = DataRegisto50
        ' Derived amounts are chained in the same order as the first constructor and read the
        ' properties set just above.
        TotalComDescontoComercialSemIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalSemDescontos - TotalDescontoComercial, 4)
        ValorDebitoOuCredito = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalComDescontoComercialSemIva, 4)
        TotalComDescontoComercialComIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(TotalComDescontoComercialSemIva + TotalDoIva, 4)
        TotalComDescontoFinanceiro = (TotalComDescontoComercialComIva - TotalDescontoFinanceiro)
        TotalFinalaPagarAOA = TotalComDescontoFinanceiro - ValorAdiantado
        ' Same currency rule as the first constructor: the AOA code in any letter case skips the
        ' conversion.
        If UCase(CodigoDaMoeda50) = "AOA" Then
            TotalFinalaPagarUSD = TotalFinalaPagarAOA
        Else
            ' CambioDaMoeda50 is a String here; Visual Basic converts it to a number during the
            ' division, so text that cannot be read as a number throws at this point.
            TotalFinalaPagarUSD = TotalFinalaPagarAOA / CambioDaMoeda50
        End If
        ' Assigned last, after all totals, so the list holds exactly the item objects summed
        ' above.
        Me.Lista_de_Itens = ListaDeItens
    End Sub
End Class
