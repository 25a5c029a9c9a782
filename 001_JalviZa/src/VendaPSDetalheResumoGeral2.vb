' Loads every detail line of one service sale from an OleDb database and builds the sale's summary
' from them. Each constructor runs one joined SELECT, turns each row into a VendaPSDetalheResumo00
' with its per-line prices and taxes, and adds up the header totals as it goes. After the loop it
' works out the discounted, taxed, prepaid and currency-converted amounts. The two overloads
' differ only in the key column they filter on, an extra MarcadoParaNc filter, and whether the
' exchange rate arrives as a Double or as a String.
Imports Torvalor

Public Class VendaPSDetalheResumoGeral2
    ''' <summary>
    ''' Sum of the D.CMV column as read from each row. It is not multiplied by the row's quantity.
    ''' </summary>
    Public Property TotalCurstoDasExistencias As Double
    Public Property TotalSemDescontos As Double
    ''' <summary>
    ''' Set to the same value as TotalComDescontoComercialSemIva.
    ''' </summary>
    Public Property ValorDebitoOuCredito As Double
    Public Property TotalTributavel As Double
    Public Property TotalNaoTributavel As Double
    Public Property TotalDoIva As Double
    Public Property TotalComDescontoComercialSemIva As Double
    Public Property TotalDescontoComercial As Double
    Public Property TotalComDescontoComercialComIva As Double
    Public Property TotalDescontoFinanceiro As Double
    Public Property DataRegisto As Date
    Public Property TotalComDescontoFinanceiro As Double
    Public Property ValorAdiantado As Double
    Public Property TotalFinalaPagarAOA As Double
    ''' <summary>
    ''' Equals TotalFinalaPagarAOA when the currency code is AOA. Otherwise it is that amount
    ''' divided by the exchange rate passed in.
    ''' </summary>
    Public Property TotalFinalaPagarUSD As Double
    ''' <summary>
    ''' One entry per returned row, in the order the reader returns them. The list is empty when the
    ''' sale has no matching rows.
    ''' </summary>
    Public Property Lista_de_Itens As List(Of VendaPSDetalheResumo00)
    ''' <summary>
    ''' Holds V.AcordosXML from the last row read. It is "" when there are no rows, and DBNull.Value
    ''' when the column is null.
    ''' </summary>
    Public Property AcordosXML
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' Summarises the sale whose V.CodigoVenda equals Codigo_da_Venda50, with every detail row
    ''' included. The exchange rate is used only when CodigoDaMoeda50 is not AOA.
    ''' </summary>
    Public Sub New(
                    ByVal String_de_conexao_local50 As String,
                    ByVal Codigo_da_Venda50 As String,
                    ByVal CodigoDaMoeda50 As String,
                    ByVal CambioDaMoeda50 As Double
                    )

        String_de_conexao_local80 = String_de_conexao_local50

        ' Stays empty in this overload, so Filtro_3 adds only the sale-code condition.
        Dim Filtro_o As String = ""

        Dim ConLocal_01 As New OleDb.OleDbConnection
        Dim Command_01 As New OleDb.OleDbCommand

        ConLocal_01.ConnectionString = String_de_conexao_local80
        Try
        ConLocal_01.Open()


        Dim DataLeitor_01 As OleDb.OleDbDataReader


        ' The reader indexes 0 to 12 used in the loop depend on this exact column order. Coluna_1
        ' and Coluna_2 end with a comma, so joining the three pieces with no separator still gives
        ' a valid column list.
        Dim Coluna_1 As String = "V.DataRegistoDiario, " &
                                    "V.DescontoFinanceiro, " &
                                    "V.ValorAdiantado, " &
                                    "V.AcordosXML,"
        Dim Coluna_2 As String = "P.Designacao, " &
                                "D.CodigoItemVenda, " &
                                "D.CodigoServico, " &
                                "D.PrecoUnitario, " &
                                "D.Quantidade,"
        Dim Coluna_3 As String = "D.CMV, " &
                                "D.ImpostoDeConsumo, " &
                                "D.TaxaDoImpostoDeConsumo, " &
                                "D.DescontoComercial"

        Dim Coluna_Total As String = Coluna_1 & Coluna_2 & Coluna_3

        ' Implicit join: a row is returned only when a detail line matches both its sale header
        ' and its service record.
        Dim Filtro_2 As String = " WHERE V.CodigoVendaServico = D.CodigoVendaServico and D.CodigoServico = P.CodigoServico"
        Dim Filtro_3 As String = " AND V.CodigoVenda = ?" & Filtro_o & ""
        Dim Filtro_Total As String = Filtro_2 & Filtro_3

        Dim Tabelas_Tota As String = "tb011VendasServicos as V, tb011Servicos as P, tb011DetalheServicosRealizados as D"

        Dim TodasTabelas_e_Colunas_e_Filtros As String = "SELECT " & Coluna_Total & " FROM " & Tabelas_Tota & Filtro_Total & ""


        Command_01.CommandText = TodasTabelas_e_Colunas_e_Filtros
        Command_01.CommandType = CommandType.Text
        Command_01.Connection = ConLocal_01
        ' OleDb placeholders are positional, so this value binds to the single "?" by order, not
        ' by name.
        Command_01.Parameters.AddWithValue("?", Codigo_da_Venda50)

        DataLeitor_01 = Command_01.ExecuteReader



        Dim Quantidade_do_registo As Integer = 0

        Dim Lista_de_Itens As New List(Of VendaPSDetalheResumo00)

        Dim TotalCurstoDaMercadoria As Double = 0
        Dim TotalSemDescontos As Double = 0
        Dim TotalComTributavel As Double = 0
        Dim TotalComNaoTributavel As Double = 0
        Dim TotalDoIva As Double = 0
        Dim TotalDescontoComercial As Double = 0
        Dim TotalDescontoFinanceiro As Double = 0
        Dim ValorAdiantado As Double = 0
        ' These defaults survive when the reader returns no rows, so an empty sale reports today's
        ' date, "" for AcordosXML and zero for every total.
        Dim DataRegisto As Date = Now.Date
        Dim AcordosXML As Object = ""
        While DataLeitor_01.Read
            Dim ItemFaturacao00 As New VendaPSDetalheResumo00


            Quantidade_do_registo += 1
            ItemFaturacao00.DataRegisto = DataLeitor_01(0)
            DataRegisto = ItemFaturacao00.DataRegisto
            ' Header columns repeat on every joined row, so each item carries its own copy of the
            ' financial discount and the prepaid amount.
            ItemFaturacao00.Desconto_Financeiro = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(1), 4)
            ItemFaturacao00.ValorAdiantado = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(2), 4)
            AcordosXML = DataLeitor_01(3)

            ItemFaturacao00.Nome_Prod = DataLeitor_01(4)
            ItemFaturacao00.Codigo_Item = DataLeitor_01(5)
            ItemFaturacao00.CodigoProduto = DataLeitor_01(6)


            ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(7), 4)

            ' GetInt32 does no conversion, so the Quantidade column must come back as a 32-bit
            ' integer or the call throws.
            ItemFaturacao00.Qtd = DataLeitor_01.GetInt32(8)


            Dim CurstoDaMercadoria As Double = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(9), 4)

            ItemFaturacao00.Imposto_Unitario = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(10), 4)
            ' The value comes from the TaxaDoImpostoDeConsumo column. It is used only to choose
            ' between the taxable and non-taxable totals below.
            Dim Taxa_de_desconto As Double = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(11), 4)
            ItemFaturacao00.Desconto_comercial = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(12), 4)

            ' Worked example: unit price 100, commercial discount 10, quantity 3, unit tax 14.
            ' That gives total tax 42, discounted unit price 90, undiscounted total 300,
            ' discounted total 270, unit price with tax 104 and total with tax 312.
            ItemFaturacao00.Imposto_total = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Imposto_Unitario * ItemFaturacao00.Qtd, 4)


            ItemFaturacao00.Preco_Unitario_descontado_sem_IVA = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA - ItemFaturacao00.Desconto_comercial, 4)
            ItemFaturacao00.Total_nao_descontado_sem_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA * ItemFaturacao00.Qtd, 4)

            ItemFaturacao00.Total_descontado_sem_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_descontado_sem_IVA * ItemFaturacao00.Qtd, 4)

            ItemFaturacao00.Preco_Unitario_Com_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_descontado_sem_IVA + ItemFaturacao00.Imposto_Unitario, 4)

            ItemFaturacao00.Total_com_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_Com_imposto * ItemFaturacao00.Qtd, 4)


            TotalCurstoDaMercadoria += Converter.DEFINIR_PRECISAO_DECIMAL(CurstoDaMercadoria, 4)
            TotalSemDescontos += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA * ItemFaturacao00.Qtd, 4)
            ' The commercial discount is stored per unit, so it is multiplied by the quantity. The
            ' example row adds 30.
            TotalDescontoComercial += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Desconto_comercial * ItemFaturacao00.Qtd, 4)

            ' Only the rate's sign matters here. A rate above zero puts the discounted line total
            ' into the taxable sum, and zero or less puts it into the non-taxable sum.
            If Taxa_de_desconto > 0 Then
                TotalComTributavel += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Total_descontado_sem_imposto, 4)
            Else
                TotalComNaoTributavel += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Total_descontado_sem_imposto, 4)
            End If

            TotalDoIva += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Imposto_total, 4)

            ' Plain assignment, not accumulation. The last row's header value wins, so the
            ' financial discount and the prepaid amount are counted once per sale.
            TotalDescontoFinanceiro = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Desconto_Financeiro, 4)
            ValorAdiantado = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.ValorAdiantado, 4)

            Lista_de_Itens.Add(ItemFaturacao00)
        End While
        ' Closes the connection as soon as the rows are read. The Finally block calls Close again,
        ' which does nothing on a connection that is already closed.
        ConLocal_01.Close()


        Me.TotalSemDescontos = Converter.DEFINIR_PRECISAO_DECIMAL(TotalSemDescontos, 4)

        Me.TotalDescontoComercial = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDescontoComercial, 4)
        Me.TotalDescontoFinanceiro = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDescontoFinanceiro, 4)
        Me.ValorAdiantado = Converter.DEFINIR_PRECISAO_DECIMAL(ValorAdiantado, 4)
        Me.AcordosXML = AcordosXML

        Me.TotalTributavel = Converter.DEFINIR_PRECISAO_DECIMAL(TotalComTributavel, 4)
        Me.TotalNaoTributavel = Converter.DEFINIR_PRECISAO_DECIMAL(TotalComNaoTributavel, 4)
        Me.TotalDoIva = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDoIva, 4)

        Me.TotalCurstoDasExistencias = Converter.DEFINIR_PRECISAO_DECIMAL(TotalCurstoDaMercadoria, 4)
        Me.DataRegisto = DataRegisto

        ' Continuing the example with a financial discount of 12 and a prepaid amount of 50: 300
        ' minus 30 gives 270, adding tax 42 gives 312, minus 12 gives 300, and minus 50 gives
        ' TotalFinalaPagarAOA of 250.
        Me.TotalComDescontoComercialSemIva = Converter.DEFINIR_PRECISAO_DECIMAL(Me.TotalSemDescontos - Me.TotalDescontoComercial, 4)
        Me.ValorDebitoOuCredito = Converter.DEFINIR_PRECISAO_DECIMAL(Me.TotalComDescontoComercialSemIva, 4)

        Me.TotalComDescontoComercialComIva = Converter.DEFINIR_PRECISAO_DECIMAL(Me.TotalComDescontoComercialSemIva + Me.TotalDoIva, 4)
        ' These two subtractions are not passed through Converter.DEFINIR_PRECISAO_DECIMAL, unlike
        ' the totals above them.
        Me.TotalComDescontoFinanceiro = Me.TotalComDescontoComercialComIva - Me.TotalDescontoFinanceiro
        Me.TotalFinalaPagarAOA = Me.TotalComDescontoFinanceiro - Me.ValorAdiantado

        ' UCase makes the match case-insensitive, so "aoa" also skips conversion. With rate 500
        ' the example's 250 becomes 0.5. A rate of zero makes the Double division give infinity,
        ' or NaN when the amount is also zero.
        If UCase(CodigoDaMoeda50) = "AOA" Then
            Me.TotalFinalaPagarUSD = Me.TotalFinalaPagarAOA
        Else
            Me.TotalFinalaPagarUSD = Me.TotalFinalaPagarAOA / CambioDaMoeda50
        End If

        Me.Lista_de_Itens = Lista_de_Itens
        Finally
            ConLocal_01.Close()
            Command_01.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Summarises the sale whose V.CodigoVendaServico equals Codigo_da_Venda50. It keeps only
    ''' detail rows whose MarcadoParaNc equals Estado_do_exportacao_para_nota50.
    ''' </summary>
    Public Sub New(
                    ByVal String_de_conexao_local50 As String,
                    ByVal Codigo_da_Venda50 As String,
                                    ByVal Estado_do_exportacao_para_nota50 As Boolean,
                                    ByVal CodigoDaMoeda50 As String,
                    ByVal CambioDaMoeda50 As String
                    )

        String_de_conexao_local80 = String_de_conexao_local50

        ' The Boolean is turned into the text True or False inside the SQL string, so the single
        ' "?" placeholder is still the sale key.
        Dim Filtro_o As String = " AND D.MarcadoParaNc = " & Estado_do_exportacao_para_nota50 & ""

        Dim ConLocal_01 As New OleDb.OleDbConnection
        Dim Command_01 As New OleDb.OleDbCommand

        ConLocal_01.ConnectionString = String_de_conexao_local80
        Try
        ConLocal_01.Open()


        Dim DataLeitor_01 As OleDb.OleDbDataReader


        Dim Coluna_1 As String = "V.DataRegistoDiario, " &
                                    "V.DescontoFinanceiro, " &
                                    "V.ValorAdiantado, " &
                                    "V.AcordosXML,"
        Dim Coluna_2 As String = "P.Designacao, " &
                                "D.CodigoItemVenda, " &
                                "D.CodigoServico, " &
                                "D.PrecoUnitario, " &
                                "D.Quantidade,"
        Dim Coluna_3 As String = "D.CMV, " &
                                "D.ImpostoDeConsumo, " &
                                "D.TaxaDoImpostoDeConsumo, " &
                                "D.DescontoComercial"

        Dim Coluna_Total As String = Coluna_1 & Coluna_2 & Coluna_3

        Dim Filtro_2 As String = " WHERE V.CodigoVendaServico = D.CodigoVendaServico and D.CodigoServico = P.CodigoServico"
        ' Filters on V.CodigoVendaServico, where the first overload filters on V.CodigoVenda. The
        ' same key can therefore select different rows in the two overloads.
        Dim Filtro_3 As String = " AND V.CodigoVendaServico = ?" & Filtro_o & ""
        Dim Filtro_Total As String = Filtro_2 & Filtro_3

        Dim Tabelas_Tota As String = "tb011VendasServicos as V, tb011Servicos as P, tb011DetalheServicosRealizados as D"

        Dim TodasTabelas_e_Colunas_e_Filtros As String = "SELECT " & Coluna_Total & " FROM " & Tabelas_Tota & Filtro_Total & ""


        Command_01.CommandText = TodasTabelas_e_Colunas_e_Filtros
        Command_01.CommandType = CommandType.Text
        Command_01.Connection = ConLocal_01
        Command_01.Parameters.AddWithValue("?", Codigo_da_Venda50)

        DataLeitor_01 = Command_01.ExecuteReader



        Dim Quantidade_do_registo As Integer = 0

        Dim Lista_de_Itens As New List(Of VendaPSDetalheResumo00)

        Dim TotalCurstoDaMercadoria As Double = 0
        Dim TotalSemDescontos As Double = 0
        Dim TotalComTributavel As Double = 0
        Dim TotalComNaoTributavel As Double = 0
        Dim TotalDoIva As Double = 0
        Dim TotalDescontoComercial As Double = 0
        Dim TotalDescontoFinanceiro As Double = 0
        Dim ValorAdiantado As Double = 0
        Dim DataRegisto As Date = Now.Date
        Dim AcordosXML As Object = ""
        ' Row mapping and per-line arithmetic match the first overload exactly. The Filtro_o
        ' condition only narrows which detail rows reach this loop.
        While DataLeitor_01.Read
            Dim ItemFaturacao00 As New VendaPSDetalheResumo00


            Quantidade_do_registo += 1
            ItemFaturacao00.DataRegisto = DataLeitor_01(0)
            DataRegisto = ItemFaturacao00.DataRegisto
            ItemFaturacao00.Desconto_Financeiro = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(1), 4)
            ItemFaturacao00.ValorAdiantado = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(2), 4)
            AcordosXML = DataLeitor_01(3)

            ItemFaturacao00.Nome_Prod = DataLeitor_01(4)
            ItemFaturacao00.Codigo_Item = DataLeitor_01(5)
            ItemFaturacao00.CodigoProduto = DataLeitor_01(6)


            ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(7), 4)

            ItemFaturacao00.Qtd = DataLeitor_01.GetInt32(8)


            Dim CurstoDaMercadoria As Double = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(9), 4)

            ItemFaturacao00.Imposto_Unitario = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(10), 4)
            Dim Taxa_de_desconto As Double = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(11), 4)
            ItemFaturacao00.Desconto_comercial = Converter.DEFINIR_PRECISAO_DECIMAL(DataLeitor_01(12), 4)

            ItemFaturacao00.Imposto_total = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Imposto_Unitario * ItemFaturacao00.Qtd, 4)


            ItemFaturacao00.Preco_Unitario_descontado_sem_IVA = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA - ItemFaturacao00.Desconto_comercial, 4)
            ItemFaturacao00.Total_nao_descontado_sem_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA * ItemFaturacao00.Qtd, 4)

            ItemFaturacao00.Total_descontado_sem_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_descontado_sem_IVA * ItemFaturacao00.Qtd, 4)

            ItemFaturacao00.Preco_Unitario_Com_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_descontado_sem_IVA + ItemFaturacao00.Imposto_Unitario, 4)

            ItemFaturacao00.Total_com_imposto = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_Com_imposto * ItemFaturacao00.Qtd, 4)


            TotalCurstoDaMercadoria += Converter.DEFINIR_PRECISAO_DECIMAL(CurstoDaMercadoria, 4)
            TotalSemDescontos += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Preco_Unitario_nao_descontado_sem_IVA * ItemFaturacao00.Qtd, 4)
            TotalDescontoComercial += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Desconto_comercial * ItemFaturacao00.Qtd, 4)

            If Taxa_de_desconto > 0 Then
                TotalComTributavel += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Total_descontado_sem_imposto, 4)
            Else
                TotalComNaoTributavel += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Total_descontado_sem_imposto, 4)
            End If

            TotalDoIva += Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Imposto_total, 4)

            ' As in the first overload, the last row supplies the sale-level financial discount
            ' and prepaid amount. A filter that drops every row leaves both at zero.
            TotalDescontoFinanceiro = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.Desconto_Financeiro, 4)
            ValorAdiantado = Converter.DEFINIR_PRECISAO_DECIMAL(ItemFaturacao00.ValorAdiantado, 4)

            Lista_de_Itens.Add(ItemFaturacao00)
        End While
        ConLocal_01.Close()


        Me.TotalSemDescontos = Converter.DEFINIR_PRECISAO_DECIMAL(TotalSemDescontos, 4)

        Me.TotalDescontoComercial = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDescontoComercial, 4)
        Me.TotalDescontoFinanceiro = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDescontoFinanceiro, 4)
        Me.ValorAdiantado = Converter.DEFINIR_PRECISAO_DECIMAL(ValorAdiantado, 4)
        Me.AcordosXML = AcordosXML

        Me.TotalTributavel = Converter.DEFINIR_PRECISAO_DECIMAL(TotalComTributavel, 4)
        Me.TotalNaoTributavel = Converter.DEFINIR_PRECISAO_DECIMAL(TotalComNaoTributavel, 4)
        Me.TotalDoIva = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDoIva, 4)

        Me.TotalCurstoDasExistencias = Converter.DEFINIR_PRECISAO_DECIMAL(TotalCurstoDaMercadoria, 4)
        Me.DataRegisto = DataRegisto

        Me.TotalComDescontoComercialSemIva = Converter.DEFINIR_PRECISAO_DECIMAL(Me.TotalSemDescontos - Me.TotalDescontoComercial, 4)
        Me.ValorDebitoOuCredito = Converter.DEFINIR_PRECISAO_DECIMAL(Me.TotalComDescontoComercialSemIva, 4)

        Me.TotalComDescontoComercialComIva = Converter.DEFINIR_PRECISAO_DECIMAL(Me.TotalComDescontoComercialSemIva + Me.TotalDoIva, 4)
        Me.TotalComDescontoFinanceiro = Me.TotalComDescontoComercialComIva - Me.TotalDescontoFinanceiro
        Me.TotalFinalaPagarAOA = Me.TotalComDescontoFinanceiro - Me.ValorAdiantado

        If UCase(CodigoDaMoeda50) = "AOA" Then
            Me.TotalFinalaPagarUSD = Me.TotalFinalaPagarAOA
        Else
            ' CDbl parses the string with the current culture, so the decimal separator must match
            ' it. A non-numeric string throws InvalidCastException, and "0" gives infinity or NaN
            ' just as in the other overload.
            Me.TotalFinalaPagarUSD = Me.TotalFinalaPagarAOA / CDbl(CambioDaMoeda50)
        End If

        ' Assigned last, so the item list is published only after all the totals have been
        ' computed.
        Me.Lista_de_Itens = Lista_de_Itens
        Finally
            ConLocal_01.Close()
            Command_01.Dispose()
        End Try

    End Sub


End Class
