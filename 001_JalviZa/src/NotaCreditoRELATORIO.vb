' Builds flat records for printing a credit note: one NotaCreditoRELATORIO per line item, each
' carrying that item's prices as well as the note's header, client, company, currency and running
' totals. LISTAR_TODAS_CONTRA_VENDA loads the note header through
' ContraVendaParaRelatorio.BUSCAR_UMA_VENDA and reads the items from
' tb03DetalheContraVendaMercadorias. For each item it derives unit and line prices, adds them into
' running totals and turns every figure into text with COLOCAR_NO_FORMATO_CLIENTE. Totals build up
' row by row, so only the last record holds the figures for the whole note. A code of "0", empty
' or "VAZIO" goes to LISTAR_TODAS_CONTRA_VENDA_TESTE, which runs the same steps on one fixed
' sample item without reading the item table. Company details and display settings are read from
' shared Navegacao values.
Imports Torvalor.JalviZa
Imports Torvalor.JalviZa.Soldevan
Imports System.Data.OleDb
Imports Torvalor

''' <summary>
''' Each instance is both a record and a loader. The listing methods create a fresh instance per
''' item and fill its properties. Item-level values such as prices and quantity differ from row to
''' row. Document-level values such as client text, header and global totals are copied into every
''' row, and the totals grow as rows are read.
''' </summary>
Public Class NotaCreditoRELATORIO
    ''' <summary>
    ''' Holds the item's TaxaDoDesconto column passed through DEFINIR_PRECISAO_DECIMAL with 3. The
    ''' Texto companion is formatted with the document currency code.
    ''' </summary>
    Public Property DescontoComercialUnitarioPercentual As Double
    Public Property DescontoComercialUnitarioPercentualTexto As String
    Public Property MotivoIsencaoComposto As String
    ''' <summary>
    ''' The item's position in the note as text. It is produced from a counter that starts at 1 and
    ''' goes up by one per row read, converted with a length argument of 2.
    ''' </summary>
    Public Property NumeroOrdem As String
    Public Property AnoFiscal As Integer
    Public Property CodigoCliente As String
    Public Property CodigoMotivo As String
    Public Property NomeDoMotivodeIsencao As String
    Public Property NomeCliente As String
    Public Property IdContraVendaAGT As String
    Public Property IdContraVenda As String
    Public Property EstadoDoDocumento As String
    Public Property ObservacaoDoRegimeDoIva As String
    Public Property RodapeDespedida1 As String
    Public Property NarrativaDaNota As String
    ''' <summary>
    ''' When the item's exemption code is not "IVA", the code in brackets is appended to the name,
    ''' e.g. "Produto [M00]". The suffix stays even when the exemption fields are blanked later on.
    ''' </summary>
    Public Property NomeProduto As String
    Public Property OperacaodaEmissao As String
    Public Property TituloDaOperacao As String
    ''' <summary>
    ''' Numeric and Texto properties come in pairs. The Double holds the value that later sums use,
    ''' and the String holds the same value after COLOCAR_NO_FORMATO_CLIENTE, which is what gets
    ''' printed.
    ''' </summary>
    Public Property PercoUnitarioSemDesconto As Double
    Public Property PercoUnitarioSemDescontoTexto As String
    ''' <summary>
    ''' The discount amount per unit, read from the DescontoComercial column and subtracted from the
    ''' unit price. Its Texto companion is formatted from the discount rate column instead.
    ''' </summary>
    Public Property DescontoUnitario As Double
    Public Property DescontoUnitarioTexto As String
    Public Property PercoUnitarioComDescontoSemImposto As Double
    Public Property PercoUnitarioComDescontoSemImpostoTexto As String
    Public Property TaxaDoImposto As Double
    Public Property TaxaDoImpostoTexto As String
    Public Property ImpostoUnitario As Double
    ''' <summary>
    ''' The unit tax times quantity, e.g. 500 × 2 = 1000. Its value, passed through the precision
    ''' helper, feeds the running tax total.
    ''' </summary>
    Public Property ImpostoTotal As Double
    Public Property ImpostoUnitarioTexto As String
    Public Property PrecoUnitarioComImposto As Double
    Public Property PrecoUnitarioComImpostoTexto As String
    Public Property Quantidade As Double
    Public Property QuantidadeTexto As String
    Public Property DescontoTotal As Double
    Public Property DescontoTotalTexto As String
    ''' <summary>
    ''' The unit price with tax times quantity. It is the amount added into both the running gross
    ''' total and the per-page totals.
    ''' </summary>
    Public Property PrecoTotalComImposto As Double
    Public Property PrecoTotalSemDesconto As Double
    Public Property PrecoTotalComImpostoTexto As String
    Public Property PrecoTotalSemImposto As Double
    Public Property PrecoTotalSemImpostoTexto As String
    Public Property InfoAnulamento As String
    Public Property EstadoDeAnulado As String
    ''' <summary>
    ''' The note header's sale date, formatted day-month-year with a dash separator.
    ''' HoraEmissaDaNota builds the time from hour, minute and second, and DataHoraEmissaDaNota
    ''' joins date and time with a space.
    ''' </summary>
    Public Property DataEmissaDaNota As String
    Public Property HoraEmissaDaNota As String
    Public Property DataHoraEmissaDaNota As String
    Public Property DataDocOrigem As String
    Public Property TituloDoRelatorio As String
    ''' <summary>
    ''' Company NIF, address, email and phone on four lines, all upper-cased. The values are empty
    ''' when the usage mode is the training mode.
    ''' </summary>
    Public Property CabecalhoDoRelatorio As String
    Public Property NomeDaEmpresa As String
    Public Property DataAssinatura As String
    Public Property NomeCompletoDoUsuario As String
    Public Property NomeDoGerente As String
    Public Property NomeDeUsuario As String
    Public Property TextoModeloFactura As String
    Public Property InfBancariaDaEmpresa As String
    ''' <summary>
    ''' A multi-line client block made of a salutation, the client name in capitals, a NIF line, an
    ''' optional phone line and an optional address line. The rules for which lines appear are
    ''' applied just before it is set.
    ''' </summary>
    Public Property InfDoCliente As String
    Public Property FactPeqInfDoCliente As String
    Public Property InfSobreDivida As String
    ''' <summary>
    ''' One of four labels. The label is a second-copy text when the copy argument starts with "2"
    ''' and second-copy text is requested; otherwise it is "ORIGINAL" or "DUPLICADO". The copy
    ''' number picks between the two in each case.
    ''' </summary>
    Public Property InfDe2Via As String
    Public Property NifDaEmpresa As String
    Public Property EnderecoDaEmpresa As String
    Public Property DadoTelefonico As String
    Public Property EmailDaEmpresa As String
    Public Property LogoDaEmpresa As String
    Public Property FotoDoFundo As String
    Public Property ObservacaoDeImpostos01 As String
    Public Property RodapePublicidadeJALNEVAN As String
    Public Property AuxNomeProdutoDetalhadoFP As String
    Public Property AuxCorDoModeloDaFactura As String
    Public Property LegendaModoDeUso As String
    Public Property CodigoDaMoeda As String
    Public Property InfoCertificadoAGT As String
    Public Property CodigoVendaOrigemAGT As String
    Public Property TotalPorExtenso As String
    ''' <summary>
    ''' The running sum of line totals with tax up to and including this row, e.g. rows of 10500 and
    ''' 2100 give 10500 and then 12600. It does not subtract the financial discount or the advance;
    ''' GlobalValorLiquidoTexto does.
    ''' </summary>
    Public Property TotalFinalLiquido As Double
    Public Property TotalFinalLiquidoTexto As String
    ''' <summary>
    ''' Either the net total alone, or the net total and the foreign-currency value on two lines.
    ''' GlobalValorLiquidoDuploLegenda carries matching captions line for line.
    ''' </summary>
    Public Property GlobalValorLiquidoDuploTexto As String
    Public Property GlobalValorLiquidoDuploLegenda As String
    ''' <summary>
    ''' The net total divided by CambioDoDolar, passed through the precision helper with 2. Its text
    ''' is blanked when the caller asks not to show the dollar value.
    ''' </summary>
    Public Property GlobalTotalGeralEmDolar As Double
    Public Property GlobalTotalGeralEmDolarTexto As String
    Public Property GlobalTotalGeralEmDolarTextoLegenda As String
    ''' <summary>
    ''' These Global texts are the running document totals at the time the row was built. On the
    ''' last row they describe the whole note: gross without discount, after commercial discount,
    ''' with tax, net, tax, financial, commercial and all discounts.
    ''' </summary>
    Public Property GlobalTotalSemDescontoTexto As String
    Public Property GlobalTotalComDescontoSemIcTexto As String
    Public Property GlobalTotalComDescontoComIcTexto As String
    Public Property GlobalValorLiquidoTexto As String
    Public Property GlobalImpostoConsumoTexto As String
    Public Property GlobalDescontoFinanceiroTexto As String
    Public Property GlobalDescontoComercialTexto As String
    Public Property GlobalDescontoTodosTexto As String
    Public Property GlobalPorExtensoTextoAOA As String
    Public Property GlobalPorExtensoTextoUSD As String
    Public Property GlobalPorExtensoTextoPADRAO As String
    Public Property ApelidoDaMoedaPadrao As String
    ''' <summary>
    ''' Sum of line totals with tax for the items whose order number falls in the first page band.
    ''' The second and third properties cover the next two bands; items beyond the last band are
    ''' counted in none.
    ''' </summary>
    Public Property UniversalTotalDaPagina1 As Double
    Public Property UniversalTotalDaPagina2 As Double
    Public Property UniversalTotalDaPagina3 As Double
    ''' <summary>
    ''' Cumulative page totals: bands one and two together, and bands one to three together. Each is
    ''' passed through the precision helper with 2 after adding.
    ''' </summary>
    Public Property UniversalTotalDaPaginaAte2 As Double
    Public Property UniversalTotalDaPaginaAte3 As Double
    ''' <summary>
    ''' Holds the document's own exchange rate when the sale is in a foreign currency. Otherwise it
    ''' holds the rate that Moeda returns for "USD". CambioDoDolarTexto keeps the document's rate in
    ''' both cases.
    ''' </summary>
    Public Property CambioDoDolar As Double
    Public Property CambioDoDolarTexto As String
    ''' <summary>
    ''' "Moeda: AOA" for documents in the local currency. For foreign-currency documents it is the
    ''' currency code and the exchange rate on two lines.
    ''' </summary>
    Public Property InfoMoedaAndCambio As String
    Public Property UniversalTotalDaPagina1Texto As String
    Public Property UniversalTotalDaPagina2Texto As String
    Public Property UniversalTotalDaPagina3Texto As String
    Public Property UniversalTotalDaPaginaAte2Texto As String
    Public Property UniversalTotalDaPaginaAte3Texto As String
    Public Property MostrarValorEmDolar As Boolean
    ''' <summary>
    ''' Set by the constructor from its only argument.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' Takes a connection string and stores it. The listing methods create each row with
    ''' BUSCAR_STRING_DE_CONEXAO().
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Returns one record per item of the credit note identified by Codigo_da_Venda50, or sample
    ''' records when that code is a placeholder. Via50 and Motrar_Expressao_de_segunda_via50 select
    ''' the second-copy wording, and Numero_da_via50 selects original versus duplicate.
    ''' Modelo_da_factura50 is shown only in test mode. Mostrar_Valor_Em_Dolar50 False blanks the
    ''' dollar counter-value text. The caller must take totals from the last record.
    ''' </summary>
    Public Function LISTAR_TODAS_CONTRA_VENDA(Codigo_da_Venda50 As String, Via50 As Integer, Motrar_Expressao_de_segunda_via50 As Boolean, Modelo_da_factura50 As String, Numero_da_via50 As Integer, Mostrar_Valor_Em_Dolar50 As Boolean) As List(Of NotaCreditoRELATORIO)
        ' Codes "0", "" and any casing of "VAZIO" go to the sample path. In Visual Basic,
        ' comparing a Nothing string with "" yields equality, so a Nothing code also goes there.
        If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then
            Dim Infos_da_conta As New ContaBancariaINF(BUSCAR_STRING_DE_CONEXAO())
            Dim Cambio As New Moeda(BUSCAR_STRING_DE_CONEXAO())
            ' valores globais
            Dim Contra_Venda_AUX As New ContraVendaParaRelatorio
            ' Loads the note header once. Client, currency, exchange rate, discounts, advance,
            ' annulment and origin data all come from this one object and are copied into every
            ' row.
            Contra_Venda_AUX = ContraVendaParaRelatorio.BUSCAR_UMA_VENDA(Codigo_da_Venda50)
            'TEMPORARIO
            Dim Apelido_da_moeda As String = ApelidoDaMoeda
            '///////////////////////////////////////////////////////////////////////////////////////
            Dim conexao As New OleDbConnection
            Dim comando As New OleDbCommand
            conexao.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            conexao.Open()
            Dim Leitor As OleDbDataReader
            Dim Colunas As String
            Dim Colunas1 As String
            Dim Colunas2 As String
            Dim Colunas3 As String
            Dim Colunas4 As String
            ' The reader is accessed by ordinal, so the order of these column names fixes the
            ' meaning of Leitor(0) to Leitor(15). Inserting or moving a column shifts every index
            ' read below. The fragments are joined without spaces, which works because each one
            ' ends with a comma.
            Colunas1 = "CodigoContraVenda, CodigoProduto, PrecoUnitario,"
            Colunas2 = "Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto,"
            Colunas3 = "DescontoComercial, TempoDeGarantia, MotivoDaIsensao, CodigoMotivo, CodigoDoImposto, NomeDoImposto,"
            Colunas4 = "CodigoCategoriaImposto, CodigoVendaOrigem,TaxaDoDesconto"
            Dim Colunas5 As String = ""
            Colunas = Colunas1 & Colunas2 & Colunas3 & Colunas4 & Colunas5
            Dim Condicao As String
            ' OleDb binds "?" placeholders by position, not by name, so the single parameter added
            ' below fills this one marker.
            Condicao = " WHERE CodigoContraVenda = ?"
            Dim Sql As String = "SELECT " & Colunas & " FROM tb03DetalheContraVendaMercadorias" & Condicao & ""
            comando.CommandText = Sql
            comando.CommandType = CommandType.Text
            comando.Connection = conexao
            ' The name "@CodigoContraVenda" is ignored by OleDb; only the order in which
            ' parameters are added matters.
            comando.Parameters.AddWithValue("@CodigoContraVenda", Codigo_da_Venda50)
            Leitor = comando.ExecuteReader()
            '//////////////////////////////////////////////////////////////////////////////////////
            Dim Lista As New List(Of NotaCreditoRELATORIO)
            ' Running totals shared across iterations. Each row reads them after adding its own
            ' item, so row n shows sums over rows 1 to n.
            Dim NumeroOrdem As Integer = 0
            Dim TotalComImpostoGeral As Double = 0
            Dim TotalPrecoSemDescontoGeral As Double = 0
            Dim TotalPrecoSemImpostoGeral As Double = 0
            Dim TotalDescontosGeral As Double = 0
            ' The financial discount is a document-level amount taken once from the header. It is
            ' subtracted from every running total computed below, not spread over the items.
            Dim TotalDescontoFinanceiro As Double = Contra_Venda_AUX.Valor_Desconto_Financeiro
            Dim TotalTodosDescontos As Double = 0
            Dim TotalImpostoGeral As Double = 0
            Dim Total_Liquido_Geral As Double = 0
            Dim Total_Pagina_Pesquisada As Double = 0
            Dim Total_Pagina_1 As Double = 0
            Dim Total_Pagina_2 As Double = 0
            Dim Total_Pagina_3 As Double = 0
            ' No rows yields an empty list, and the connection is still closed.
            While (Leitor.Read())
                NumeroOrdem = NumeroOrdem + 1
                ' A new record per item, so document values are copied into each one rather than
                ' shared.
                Dim Nota_de_credito_relatorio As New NotaCreditoRELATORIO(BUSCAR_STRING_DE_CONEXAO())
                Nota_de_credito_relatorio.DataDocOrigem = ""
                '///////////////////////////////////////////////////////
                Nota_de_credito_relatorio.NumeroOrdem = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NumeroOrdem, 2)
                Nota_de_credito_relatorio.IdContraVenda = Codigo_da_Venda50
                Nota_de_credito_relatorio.IdContraVendaAGT = Contra_Venda_AUX.CodigoContraVendaAGT
                Nota_de_credito_relatorio.CodigoVendaOrigemAGT = Contra_Venda_AUX.CodigotraVendaOrigemAGT
                ' The reader values are assigned through implicit conversion. A NULL in any of
                ' these columns, other than the one kept as Object, makes the conversion throw and
                ' ends the whole listing.
                Dim IdContraVenda As String = Leitor(0)
                Dim Codigo_do_Produto As String = Leitor(1)
                Nota_de_credito_relatorio.PercoUnitarioSemDesconto = Leitor(2)
                Nota_de_credito_relatorio.Quantidade = Leitor(3)
                Nota_de_credito_relatorio.ImpostoUnitario = Leitor(4)
                Nota_de_credito_relatorio.TaxaDoImposto = Leitor(5)

                Nota_de_credito_relatorio.NomeProduto = Leitor(6)
                Nota_de_credito_relatorio.DescontoUnitario = Leitor(7)
                Dim TempoDeGarantia As Integer = Leitor(8)
                Nota_de_credito_relatorio.NomeDoMotivodeIsencao = Leitor(9)
                Nota_de_credito_relatorio.CodigoMotivo = Leitor(10)
                ' Kept as Object, so a NULL here does not fail the conversion.
                Dim CodigoDoImposto As Object = Leitor(11)
                Dim NomeDoImposto As String = Leitor(12)
                Dim CodigoCategoriaImposto As String = Leitor(13)
                Dim CodigoVendaOrigem As String = Leitor(14)
                Dim Taxa_do_Desconto As Double = Leitor(15)

                ' Tax for the whole line: unit tax 500 with quantity 3 gives 1500.
                Nota_de_credito_relatorio.ImpostoTotal = Nota_de_credito_relatorio.ImpostoUnitario * Nota_de_credito_relatorio.Quantidade
                ' Commercial discount for the line: unit discount 250 with quantity 2 gives 500.
                ' It feeds the running commercial discount total.
                Dim DescontoComercialTotal As Double = DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.DescontoUnitario * Nota_de_credito_relatorio.Quantidade, 4)
                Nota_de_credito_relatorio.DescontoComercialUnitarioPercentual = DEFINIR_PRECISAO_DECIMAL(Taxa_do_Desconto, 3)
                Dim TrecoPeloMotivoTraco As String = ""
                ' Case-insensitive, so "iva" also skips the suffix. Any other code, including an
                ' empty one, produces " [code]" on the product name and at the start of the
                ' composite reason.
                If UCase(Nota_de_credito_relatorio.CodigoMotivo) <> "IVA" Then
                    TrecoPeloMotivoTraco = " [" & Nota_de_credito_relatorio.CodigoMotivo & "]"
                    Nota_de_credito_relatorio.NomeProduto = Nota_de_credito_relatorio.NomeProduto + TrecoPeloMotivoTraco
                End If
                ' For code "M00" and reason "X" this gives " [M00]X". For "IVA" it is just the
                ' reason name. The tax check further down can clear it.
                Nota_de_credito_relatorio.MotivoIsencaoComposto = TrecoPeloMotivoTraco & Nota_de_credito_relatorio.NomeDoMotivodeIsencao
                ' The percentage is formatted with the document currency code, the same call used
                ' for amounts.
                Nota_de_credito_relatorio.DescontoComercialUnitarioPercentualTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.DescontoComercialUnitarioPercentual, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.CodigoDaMoeda = Contra_Venda_AUX.CodigoDaMoedaDoDocumento
                Nota_de_credito_relatorio.NomeCliente = Contra_Venda_AUX.Nome_Cliente
                'CABE DEFINIR AS VARIAVEIS DE CALCULO
                'Preco com desconto
                Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto = Nota_de_credito_relatorio.PercoUnitarioSemDesconto - Nota_de_credito_relatorio.DescontoUnitario
                Nota_de_credito_relatorio.PrecoUnitarioComImposto = Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto + Nota_de_credito_relatorio.ImpostoUnitario
                ' preco total
                Nota_de_credito_relatorio.PrecoTotalSemDesconto = Nota_de_credito_relatorio.PercoUnitarioSemDesconto * Nota_de_credito_relatorio.Quantidade
                Nota_de_credito_relatorio.PrecoTotalSemImposto = Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto * Nota_de_credito_relatorio.Quantidade
                Nota_de_credito_relatorio.PrecoTotalComImposto = Nota_de_credito_relatorio.PrecoUnitarioComImposto * Nota_de_credito_relatorio.Quantidade
                ''''''''''''''''''''''
                Nota_de_credito_relatorio.DataEmissaDaNota = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Contra_Venda_AUX.DataVenda)
                Dim Hora_Venda As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contra_Venda_AUX.Hora_Venda, 2)
                Dim Minuto_Venda As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contra_Venda_AUX.Minuto_Venda, 2)
                Dim Segundo_Venda As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contra_Venda_AUX.Segundo_Venda, 2)
                Nota_de_credito_relatorio.HoraEmissaDaNota = Hora_Venda & ":" & Minuto_Venda & ":" & Segundo_Venda
                Nota_de_credito_relatorio.DataHoraEmissaDaNota = Nota_de_credito_relatorio.DataEmissaDaNota & " " & Nota_de_credito_relatorio.HoraEmissaDaNota
                ' Aqui define a soma
                TotalComImpostoGeral = TotalComImpostoGeral + Nota_de_credito_relatorio.PrecoTotalComImposto
                Dim NumeroPorExtenso As New NumeroPorExtenso
                ' The row's TotalFinalLiquido and its written-out form describe rows 1 to n, so
                ' only the last row gives the note's full gross amount.
                Nota_de_credito_relatorio.TotalFinalLiquido = TotalComImpostoGeral
                'Aqui define as variaveis total por extenso
                Nota_de_credito_relatorio.TotalPorExtenso = NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA(TotalComImpostoGeral)
                Nota_de_credito_relatorio.TotalFinalLiquidoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.TotalFinalLiquido, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Total_Liquido_Geral = Nota_de_credito_relatorio.TotalFinalLiquido
                'FIM DAS DEFINICOES PORESTENSO            
                Nota_de_credito_relatorio.PercoUnitarioSemDescontoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PercoUnitarioSemDesconto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                ' Formats the discount rate column (Taxa_do_Desconto) rather than the
                ' DescontoUnitario amount.
                Nota_de_credito_relatorio.DescontoUnitarioTexto = COLOCAR_NO_FORMATO_CLIENTE(Taxa_do_Desconto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                ' An empty currency code is passed, so the rate is formatted without a currency
                ' code.
                Nota_de_credito_relatorio.TaxaDoImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.TaxaDoImposto, False, "", 4)
                Nota_de_credito_relatorio.ImpostoUnitarioTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.ImpostoUnitario, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.PrecoUnitarioComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PrecoUnitarioComImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                ' The quantity is formatted with the unit code "Un" and True as the second
                ' argument, unlike the amounts, which pass False.
                Dim Numero_de_Unidades As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.Quantidade, True, "Un", 4)
                Nota_de_credito_relatorio.QuantidadeTexto = Numero_de_Unidades

                Nota_de_credito_relatorio.PrecoTotalSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PrecoTotalSemImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.PrecoTotalComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PrecoTotalComImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)

                Nota_de_credito_relatorio.PrecoTotalSemImposto = Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto * Nota_de_credito_relatorio.Quantidade
                'Aqui define a soma
                TotalPrecoSemDescontoGeral = TotalPrecoSemDescontoGeral + DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.PrecoTotalSemDesconto, 2)
                TotalPrecoSemImpostoGeral = TotalPrecoSemImpostoGeral + DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.PrecoTotalSemImposto, 2)
                TotalDescontosGeral = TotalDescontosGeral + DEFINIR_PRECISAO_DECIMAL(DescontoComercialTotal, 2)
                TotalImpostoGeral = TotalImpostoGeral + DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.ImpostoTotal, 2)
                ' Commercial discounts so far plus the document's financial discount. The
                ' financial part is added in full from the first row on.
                TotalTodosDescontos = TotalDescontosGeral + TotalDescontoFinanceiro

                'fim dos descontos 
                Dim Total_Sem_descontos As Double = TotalPrecoSemImpostoGeral + TotalImpostoGeral
                Dim Total_pos_emissao As Double = DEFINIR_PRECISAO_DECIMAL(Total_Sem_descontos - TotalDescontoFinanceiro, 2)
                ' The net amount is gross with tax, minus the financial discount, minus the
                ' header's advance. With 10500, a financial discount of 500 and an advance of
                ' 2000, it is 10500 − 500 − 2000 = 8000.
                Total_Liquido_Geral = DEFINIR_PRECISAO_DECIMAL(Total_pos_emissao - Contra_Venda_AUX.Valor_Adiantado, 2)
                ' The document rate is taken first, and its text keeps that value. For
                ' local-currency sales the numeric rate is then replaced by the USD rate from
                ' Moeda, so the counter-value uses that rate.
                Nota_de_credito_relatorio.CambioDoDolar = Contra_Venda_AUX.TaxaDeCambio
                Nota_de_credito_relatorio.CambioDoDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Contra_Venda_AUX.TaxaDeCambio, False, "", 4)
                If Not Contra_Venda_AUX.VendaEmMoedaEstrangeira Then
                    Nota_de_credito_relatorio.CambioDoDolar = Cambio.BUSCAR_TAXA_POR_CODIGO("USD")
                End If
                ' Dividing Doubles by a zero rate gives infinity, or NaN when the total is also
                ' zero, rather than an exception. That value then goes to the formatter and to the
                ' written-out conversion.
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolar = DEFINIR_PRECISAO_DECIMAL(Total_Liquido_Geral / Nota_de_credito_relatorio.CambioDoDolar, 2)
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, False, Contra_Venda_AUX.CodigoDaMoedaEstrangeira, 4)

                ' All global texts use the document currency code, and all reflect the running
                ' totals at this row.
                Nota_de_credito_relatorio.GlobalTotalSemDescontoTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalPrecoSemDescontoGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalTotalComDescontoSemIcTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalPrecoSemImpostoGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalTotalComDescontoComIcTexto = COLOCAR_NO_FORMATO_CLIENTE(Total_Sem_descontos, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalValorLiquidoTexto = COLOCAR_NO_FORMATO_CLIENTE(Total_Liquido_Geral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalImpostoConsumoTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalImpostoGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalDescontoFinanceiroTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalDescontoFinanceiro, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalDescontoComercialTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalDescontosGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Nota_de_credito_relatorio.GlobalDescontoTodosTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalTodosDescontos, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
                Dim NumeroPorExtensoA As New NumeroPorExtenso
                ' The local-currency written form uses the net total. The USD form uses the dollar
                ' counter-value passed with the code "USD".
                Nota_de_credito_relatorio.GlobalPorExtensoTextoAOA = NumeroPorExtensoA.CONVERTER_PARA_EXTENSO_AOA(Total_Liquido_Geral)
                Nota_de_credito_relatorio.GlobalPorExtensoTextoUSD = NumeroPorExtensoA.CONVERTER_PARA_EXTENSO_AOA_USD_EUR(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, "USD")

                Nota_de_credito_relatorio.GlobalTotalGeralEmDolar = DEFINIR_PRECISAO_DECIMAL(Total_Liquido_Geral / Nota_de_credito_relatorio.CambioDoDolar, 2)
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, False, Contra_Venda_AUX.CodigoDaMoedaEstrangeira, 4)
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (" & Contra_Venda_AUX.CodigoDaMoedaEstrangeira & "):"
                Nota_de_credito_relatorio.ApelidoDaMoedaPadrao = Apelido_da_moeda
                ' The foreign-currency default: the written-out standard text is the USD form plus
                ' a full stop. The local-currency branch below replaces it with the local form.
                Nota_de_credito_relatorio.GlobalPorExtensoTextoPADRAO = Nota_de_credito_relatorio.GlobalPorExtensoTextoUSD & "."
                'aqui substitui o cambio
                If Not Contra_Venda_AUX.VendaEmMoedaEstrangeira Then
                    Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (USD):"
                    Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, False, "USD", 4)
                    Nota_de_credito_relatorio.GlobalPorExtensoTextoPADRAO = Nota_de_credito_relatorio.GlobalPorExtensoTextoAOA & "."
                    Dim Cambio_Do_dia_titulo_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, True, "AOA", 4)
                    Dim Cambio_Do_dia_valor_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, False, "", 4)
                    Dim Text_para_duas_moedas As String = "1,00 USD" & " = " & Cambio_Do_dia_titulo_GLOBAL
                    Nota_de_credito_relatorio.InfoMoedaAndCambio = "Moeda: " & "AOA"

                    Nota_de_credito_relatorio.GlobalValorLiquidoDuploTexto = Nota_de_credito_relatorio.GlobalValorLiquidoTexto
                    Nota_de_credito_relatorio.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & Nota_de_credito_relatorio.ApelidoDaMoedaPadrao & "):"
                Else
                    Dim Cambio_Do_dia_titulo_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, True, "AOA", 4)
                    Dim Cambio_Do_dia_valor_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, False, "", 4)
                    Dim Text_para_duas_moedas As String = "1,00 USD" & " = " & Cambio_Do_dia_titulo_GLOBAL
                    Nota_de_credito_relatorio.InfoMoedaAndCambio = "Moeda: " & Contra_Venda_AUX.CodigoDaMoedaEstrangeira & vbNewLine & "Câmbio: " & Cambio_Do_dia_valor_GLOBAL
                    Nota_de_credito_relatorio.GlobalValorLiquidoDuploTexto = Nota_de_credito_relatorio.GlobalValorLiquidoTexto & vbNewLine & Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto
                    Nota_de_credito_relatorio.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & Nota_de_credito_relatorio.ApelidoDaMoedaPadrao & "):" & vbNewLine & "Total à pagar (" & Contra_Venda_AUX.CodigoDaMoedaEstrangeira & "):"

                End If
                'termina aqui

                Nota_de_credito_relatorio.DataDocOrigem = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Contra_Venda_AUX.DataDocOrigem)
                '/////////Definir totais por via
                Dim Via_pesquisada_1 As Integer
                Dim Via_pesquisada_2 As Integer
                Dim Via_pesquisada_3 As Integer
                ' The first band ends at the configured products-per-page value, and the next two
                ' end at 10 and 20. With a setting of 6, items 1–6 go to page 1, 7–10 to page 2,
                ' 11–20 to page 3, and item 21 onward to none. With a setting of 10 or more, the
                ' second band is empty.
                Via_pesquisada_1 = Navegacao.Numero_de_Produtos_por_pagina_01_Geral
                Via_pesquisada_2 = 10
                Via_pesquisada_3 = 20
                ' Only the current item's total is added to one band, while all bands keep their
                ' running values, so the page figures on row n cover items 1 to n.
                If NumeroOrdem <= Via_pesquisada_1 Then
                    Total_Pagina_1 = Total_Pagina_1 + Nota_de_credito_relatorio.PrecoTotalComImposto
                ElseIf NumeroOrdem > Via_pesquisada_1 And NumeroOrdem <= Via_pesquisada_2 Then
                    Total_Pagina_2 = Total_Pagina_2 + Nota_de_credito_relatorio.PrecoTotalComImposto
                ElseIf NumeroOrdem > Via_pesquisada_2 And NumeroOrdem <= Via_pesquisada_3 Then
                    Total_Pagina_3 = Total_Pagina_3 + Nota_de_credito_relatorio.PrecoTotalComImposto
                Else

                End If
                ' Each band is passed through the precision helper with 2 separately, and the
                ' cumulative sums are built from these processed values.
                Nota_de_credito_relatorio.UniversalTotalDaPagina1 = DEFINIR_PRECISAO_DECIMAL(Total_Pagina_1, 2)
                Nota_de_credito_relatorio.UniversalTotalDaPagina2 = DEFINIR_PRECISAO_DECIMAL(Total_Pagina_2, 2)
                Nota_de_credito_relatorio.UniversalTotalDaPagina3 = DEFINIR_PRECISAO_DECIMAL(Total_Pagina_3, 2)
                ' Band sums of 300, 200 and 100 give 500 for up to page two and 600 for up to page
                ' three.
                Nota_de_credito_relatorio.UniversalTotalDaPaginaAte2 = DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.UniversalTotalDaPagina1 + Nota_de_credito_relatorio.UniversalTotalDaPagina2, 2)
                Nota_de_credito_relatorio.UniversalTotalDaPaginaAte3 = DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.UniversalTotalDaPagina1 + Nota_de_credito_relatorio.UniversalTotalDaPagina2 + Nota_de_credito_relatorio.UniversalTotalDaPagina3, 2)

                Nota_de_credito_relatorio.UniversalTotalDaPagina1Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPagina1, False, "", 4)
                Nota_de_credito_relatorio.UniversalTotalDaPagina2Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPagina2, False, "", 4)
                Nota_de_credito_relatorio.UniversalTotalDaPagina3Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPagina3, False, "", 4)
                Nota_de_credito_relatorio.UniversalTotalDaPaginaAte2Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPaginaAte2, False, "", 4)
                Nota_de_credito_relatorio.UniversalTotalDaPaginaAte3Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPaginaAte3, False, "", 4)

                ' A note defaults to an annulment. When the header's TipoDeNota is "PARCIAL" in
                ' any case, it becomes a rectification, which changes the verb used in the
                ' narrative and the operation label.
                Dim AcaoEfectuada As String = "anular"
                Nota_de_credito_relatorio.OperacaodaEmissao = "ANULAÇÃO"
                Nota_de_credito_relatorio.TituloDaOperacao = "Documento de origem:"
                If UCase(Contra_Venda_AUX.TipoDeNota) = "PARCIAL" Then
                    AcaoEfectuada = "rectificar"
                    Nota_de_credito_relatorio.OperacaodaEmissao = "RECTIFICAÇÃO"
                    Nota_de_credito_relatorio.TituloDaOperacao = "Documento de Origem:"
                End If

                ' Via50 is an Integer, so it is turned into text before Left takes its first
                ' character. Values such as 2 or 21 both start with "2".
                If Microsoft.VisualBasic.Left(Via50, 1) = "2" And Motrar_Expressao_de_segunda_via50 = True Then
                    If Numero_da_via50 = 1 Then
                        Nota_de_credito_relatorio.InfDe2Via = "2ª Via (Em conformidade com o original)"
                    Else
                        Nota_de_credito_relatorio.InfDe2Via = "2ª Via-Duplicado (Em conformidade com o Original)"
                    End If
                Else
                    If Numero_da_via50 = 1 Then
                        Nota_de_credito_relatorio.InfDe2Via = "ORIGINAL"
                    Else
                        Nota_de_credito_relatorio.InfDe2Via = "DUPLICADO"
                    End If
                End If
                Dim NumeroPorExtensoB As New NumeroPorExtenso
                ' Produces, for example, "Servimo-nos da presente nota de Crédito para anular o
                ' seguinte documento: <origin code>." followed by a line with the header's reason.
                Dim Narrativa_da_nota1 As String = "Servimo-nos da presente nota de Crédito para " & AcaoEfectuada & " o seguinte "
                Dim Narrativa_da_nota2 As String = "documento: " & Contra_Venda_AUX.CodigotraVendaOrigemAGT & "." & vbNewLine &
                    "MOTIVO: " & Contra_Venda_AUX.MotivoDaEmissao & "."
                Dim Narrativa_da_nota As String = Narrativa_da_nota1 & Narrativa_da_nota2
                Nota_de_credito_relatorio.NarrativaDaNota = Narrativa_da_nota

                'Infos da funtura factura
                Dim Nif_da_empresa As String = ""
                Dim Email_da_empresa As String = ""
                Dim EnderecoDaEmpresa As String = ""
                Dim logo_da_empresa As String = ""
                Dim Fundo_da_factura As String = ""
                Dim TelefonedaEmpresa As String = ""
                Dim NomeEmpresaFact As String = ""
                Dim InfBancariaDaEmpresa As String = ""
                Dim legenda_Modo_de_uso As String = ""
                '''''///////////////////////////////////////////////////////////////////////////////////////
                If UCase(Navegacao.ModoDeUsoDoJALNEVAN) = "FORMAÇÃO" Then
                Else
                    legenda_Modo_de_uso = ""
                    Nif_da_empresa = Navegacao.NifDaEmpresa
                    Email_da_empresa = Navegacao.EmailDaEmpresa
                    TelefonedaEmpresa = Navegacao.TelefonedaEmpresa
                    EnderecoDaEmpresa = Navegacao.EnderecodaSede
                    NomeEmpresaFact = UCase(Navegacao.NomeEmpresa)
                    logo_da_empresa = Navegacao.Pasta_de_Fotos_da_Empresa & "/Logo.png"
                    Fundo_da_factura = Navegacao.Pasta_de_Fotos_da_Empresa & "/Fundo.png"
                End If
                Nota_de_credito_relatorio.LegendaModoDeUso = legenda_Modo_de_uso
                Nota_de_credito_relatorio.NifDaEmpresa = Nif_da_empresa
                Nota_de_credito_relatorio.EmailDaEmpresa = Email_da_empresa
                Nota_de_credito_relatorio.DadoTelefonico = TelefonedaEmpresa
                Nota_de_credito_relatorio.EnderecoDaEmpresa = EnderecoDaEmpresa
                Nota_de_credito_relatorio.NomeDaEmpresa = NomeEmpresaFact
                Nota_de_credito_relatorio.LogoDaEmpresa = logo_da_empresa
                Nota_de_credito_relatorio.FotoDoFundo = Fundo_da_factura

                ' Built from the fields just set, so in training mode it shows the labels with
                ' empty values.
                Dim Cabecallho_do_Relatirio_Parte1 As String = "NIF: " & Nota_de_credito_relatorio.NifDaEmpresa & vbNewLine
                Dim Cabecallho_do_Relatirio_Parte2 As String = "ENDEREÇO: " & Nota_de_credito_relatorio.EnderecoDaEmpresa & vbNewLine
                Dim Cabecallho_do_Relatirio_Parte3 As String = "EMAIL: " & Nota_de_credito_relatorio.EmailDaEmpresa & vbNewLine
                Dim Cabecallho_do_Relatirio_Parte4 As String = "TELEFONE: " & Nota_de_credito_relatorio.DadoTelefonico
                Nota_de_credito_relatorio.CabecalhoDoRelatorio = UCase(Cabecallho_do_Relatirio_Parte1 & Cabecallho_do_Relatirio_Parte2 & Cabecallho_do_Relatirio_Parte3 & Cabecallho_do_Relatirio_Parte4)
                Nota_de_credito_relatorio.InfBancariaDaEmpresa = InfBancariaDaEmpresa
                Nota_de_credito_relatorio.EstadoDoDocumento = Contra_Venda_AUX.EstadoDoDocumento
                'Infos da Anulação
                Nota_de_credito_relatorio.InfoAnulamento = ""
                ' For an annulled document the block names the user of the last change, shown as
                ' "Administrador" when that user is "0". It also gives the last change date,
                ' converted from its full form to day-month-year, and the reason for the change.
                ' Otherwise InfoAnulamento stays empty and EstadoDeAnulado is left unset.
                If Contra_Venda_AUX.EstaAnulado Then
                    Nota_de_credito_relatorio.EstadoDeAnulado = "A"
                    Dim UtilizadorResponsavelPelaAnulacao As String = Contra_Venda_AUX.UsuarioUltimaModificacao
                    If Contra_Venda_AUX.UsuarioUltimaModificacao = "0" Then
                        UtilizadorResponsavelPelaAnulacao = "Administrador"
                    End If
                    Dim DataDaAnulacao As String = DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(Contra_Venda_AUX.DataUltimaModificacao)
                    Dim User As String = "DOCUMENTO ANULADO!" & vbNewLine & "Utilizador: " & UtilizadorResponsavelPelaAnulacao
                    Dim Mauda As String = vbNewLine & "Data: " & DataDaAnulacao & vbNewLine & "Motivo: " & Contra_Venda_AUX.MotivoUltimaModificacao
                    Nota_de_credito_relatorio.InfoAnulamento = User & Mauda
                End If
                'Informação do imposto
                If Nota_de_credito_relatorio.TaxaDoImposto > 0 Or UCase(Nota_de_credito_relatorio.CodigoMotivo) = "IVA" Or UCase(Nota_de_credito_relatorio.CodigoMotivo = "NENHUM") Then
                    Nota_de_credito_relatorio.CodigoMotivo = ""
                    Nota_de_credito_relatorio.MotivoIsencaoComposto = ""
                    Nota_de_credito_relatorio.MotivoIsencaoComposto = ""
                Else
                End If
                'Aqui define as informações do cliente
                Dim Info_do_cliente_par1 As String = "Exmo (s) Sr.(s) " & vbNewLine
                Dim Nome_do_cliente As String = "" & UCase(Contra_Venda_AUX.Nome_Cliente) & vbNewLine
                Dim Nif_do_cliente As String = "NIF: " & Contra_Venda_AUX.NifDoCliente
                Dim Contacto_do_Cliente As String = vbNewLine & "TEL: " & Contra_Venda_AUX.TelefoneDoCliente
                ' Phone numbers shorter than 8 characters drop the phone line entirely.
                If Contra_Venda_AUX.TelefoneDoCliente.Length < 8 Then
                    Contacto_do_Cliente = ""
                End If
                Dim NIF_generalizado As String = Navegacao.NIF_ConsumidorFinalFacturas
                Dim Mostrar_qui_Nif_geral As Boolean = Navegacao.NIF_ConsumidorFinalFacturas
                ' Any casing of "VAZIO", the literal "999999999" or a NIF shorter than 6
                ' characters replaces the client's NIF. Depending on the flag, the replacement is
                ' the configured general NIF or a bare "NIF:".
                If UCase(Contra_Venda_AUX.NifDoCliente) = "VAZIO" Or Contra_Venda_AUX.NifDoCliente = "999999999" Or Contra_Venda_AUX.NifDoCliente.Length < 6 Then
                    If Mostrar_qui_Nif_geral = True Then
                        Nif_do_cliente = "NIF: " & NIF_generalizado
                    Else
                        Nif_do_cliente = "NIF:"
                    End If
                End If
                Dim Endereco_do_Cliente As String = "xxxxxxxxxxxxxxxxxxxxxxx"
                Dim Var_NOXML As Object = Contra_Venda_AUX.MoradaDoCLiente
                ' The header's address value is handed to EnderecoAGT, which turns it into header
                ' text. It replaces the placeholder on the line above, preceded by a line break.
                Dim EnderecoCliente As Object = EnderecoAGT.CONVERTER_DE_XML_PARA_CABECALHO_DO_RELATORIO(Var_NOXML)
                Endereco_do_Cliente = vbNewLine & EnderecoCliente

                'O Codigo abaixo é para preparar um documento sem todas as informações exeptuando as principais
                If UCase(Contra_Venda_AUX.Nome_Cliente) = "CONSUMIDOR FINAL" Then
                    Nif_do_cliente = "NIF: " & "Consumidor Final"
                    Endereco_do_Cliente = ""
                End If

                'aqui Defini Finalmente as informações do cliente
                Nota_de_credito_relatorio.InfDoCliente = Info_do_cliente_par1 & Nome_do_cliente & Nif_do_cliente & Contacto_do_Cliente & Endereco_do_Cliente

                'Codigo do cliente
                Nota_de_credito_relatorio.FactPeqInfDoCliente = "Cliente: " & Contra_Venda_AUX.Nome_Cliente & vbNewLine & "NIF: " & Contra_Venda_AUX.NifDoCliente
                'fim informaçãod do cliente

                'Parte que define o valor da dolar
                Nota_de_credito_relatorio.MostrarValorEmDolar = False
                ' When the caller passes False, the dollar text and legend are blanked on every
                ' row. The numeric dollar total and the written-out USD text are left as computed.
                If Mostrar_Valor_Em_Dolar50 = False Then
                    Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = ""
                    Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTextoLegenda = ""
                    Nota_de_credito_relatorio.MostrarValorEmDolar = True
                End If
                'fim
                Dim Parte1_da_data As String
                Dim Parte2_da_data As String
                Parte1_da_data = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
                Parte2_da_data = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Month, 2)

                ' The day is converted with length argument 2, the month name comes from
                ' BUSCAR_NOME_APARTIR_DO_NUMERO, and the year is appended as a number. Because Now
                ' is used, the date is the moment of printing, not the sale date.
                Nota_de_credito_relatorio.DataAssinatura = "UÍGE, AOS " & Parte1_da_data & " DE " & BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month) & " DE " & Now.Year

                'Aqui defini o roda pe da nota de credito
                Nota_de_credito_relatorio.RodapeDespedida1 = "Obrigado pela vossa Prferência." & vbNewLine &
                    "Volte sempre"
                Dim Observacao_de_impostos_01 As String = ""
                Dim Observacao_de_impostos_02 As String = ""

                Nota_de_credito_relatorio.RodapePublicidadeJALNEVAN = Navegacao.SIGE_InfoRodapeSIGE
                ' The header's four hash characters, a dash, then the configured footer text. The
                ' same footer text also fills the publicity footer.
                Nota_de_credito_relatorio.InfoCertificadoAGT = Contra_Venda_AUX.QuatroDigitosDoHash & "-" & Navegacao.SIGE_InfoRodapeSIGE
                Nota_de_credito_relatorio.NomeDeUsuario = Contra_Venda_AUX.Username
                Nota_de_credito_relatorio.NomeCompletoDoUsuario = Contra_Venda_AUX.Nome_do_Atendente
                Nota_de_credito_relatorio.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA
                'Cor do modelo da factura
                Nota_de_credito_relatorio.AuxCorDoModeloDaFactura = "Red"
                ' The model text is shown only when EstamosEmTeste is set; otherwise it is empty.
                If EstamosEmTeste Then
                    Nota_de_credito_relatorio.TextoModeloFactura = Modelo_da_factura50
                Else
                    Nota_de_credito_relatorio.TextoModeloFactura = ""
                End If
                ' The record is complete here. The next row starts with a new instance but reuses
                ' the running totals above.
                Lista.Add(Nota_de_credito_relatorio)
            End While
            ' The reader is never closed on its own; closing the connection ends it.
            conexao.Close()
            Return Lista
        Else
            ' Placeholder codes are passed through unchanged, so the sample note uses them as its
            ' IdContraVenda.
            Dim lista1 As New List(Of NotaCreditoRELATORIO)
            lista1 = LISTAR_TODAS_CONTRA_VENDA_TESTE(Codigo_da_Venda50, Via50, Motrar_Expressao_de_segunda_via50, Modelo_da_factura50, Numero_da_via50, Mostrar_Valor_Em_Dolar50)
            Return lista1
        End If
    End Function
    ''' <summary>
    ''' Same record layout as the database path, built from
    ''' ContraVendaParaRelatorio.BUSCAR_UMA_VENDA_TESTE and hard-coded item values, without reading
    ''' the item table. It returns a one-element list. Company fields are filled regardless of usage
    ''' mode, and the client address is a fixed sample.
    ''' </summary>
    Private Function LISTAR_TODAS_CONTRA_VENDA_TESTE(IdContraVenda50 As String, Via50 As Integer, Motrar_Expressao_de_segunda_via50 As Boolean, Modelo_da_factura50 As String, Numero_da_via50 As Integer, Mostrar_Valor_Em_Dolar50 As Boolean) As List(Of NotaCreditoRELATORIO)
        Dim Infos_da_conta As New ContaBancariaINF(BUSCAR_STRING_DE_CONEXAO())
        Dim Cambio As New Moeda(BUSCAR_STRING_DE_CONEXAO())
        ' This setting replaces the "not IVA" test used on the database path to decide whether the
        ' code prefix is added.
        Dim ValorIVA As Boolean = Navegacao.MostrarCodigoMotivoIsencao
        ' valores globais
        Dim Contra_Venda_AUX As New ContraVendaParaRelatorio
        ' The sample header supplies currency, rate, client, dates and annulment data, so those
        ' parts of the record vary with its contents.
        Contra_Venda_AUX = ContraVendaParaRelatorio.BUSCAR_UMA_VENDA_TESTE()
        'TEMPORARIO
        Dim Apelido_da_moeda As String = ApelidoDaMoeda
        '///////////////////////////////////////////////////////////////////////////////////////
        Dim Lista As New List(Of NotaCreditoRELATORIO)
        Dim NumeroOrdem As Integer = 0
        Dim TotalComImpostoGeral As Double = 0
        Dim TotalPrecoSemDescontoGeral As Double = 0
        Dim TotalPrecoSemImpostoGeral As Double = 0
        Dim TotalDescontosGeral As Double = 0
        Dim TotalDescontoFinanceiro As Double = Contra_Venda_AUX.Valor_Desconto_Financeiro
        Dim TotalTodosDescontos As Double = 0
        Dim TotalImpostoGeral As Double = 0
        Dim Total_Liquido_Geral As Double = 0
        Dim Total_Pagina_Pesquisada As Double = 0
        Dim Total_Pagina_1 As Double = 0
        Dim Total_Pagina_2 As Double = 0
        Dim Total_Pagina_3 As Double = 0
        ' The counter starts at 0, so the body runs exactly once and produces order number 1.
        While (NumeroOrdem < 1)
            NumeroOrdem = NumeroOrdem + 1
            Dim Nota_de_credito_relatorio As New NotaCreditoRELATORIO(BUSCAR_STRING_DE_CONEXAO())
            Nota_de_credito_relatorio.DataDocOrigem = ""
            '///////////////////////////////////////////////////////
            Nota_de_credito_relatorio.NumeroOrdem = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NumeroOrdem, 2)
            Nota_de_credito_relatorio.IdContraVenda = IdContraVenda50
            Nota_de_credito_relatorio.IdContraVendaAGT = Contra_Venda_AUX.CodigoContraVendaAGT
            Nota_de_credito_relatorio.CodigoVendaOrigemAGT = Contra_Venda_AUX.CodigotraVendaOrigemAGT
            Dim Codigo_do_Cliente As String = "0"
            Dim Codigo_do_Produto As String = "0"
            ' Sample item: unit price 10000, quantity 1, unit tax 500, rate 5, no discount and
            ' exemption code "M00". The chain below gives 10000 before tax, 10500 with tax and
            ' line totals of 10000 and 10500.
            Nota_de_credito_relatorio.PercoUnitarioSemDesconto = 10000
            Nota_de_credito_relatorio.Quantidade = 1
            Nota_de_credito_relatorio.ImpostoUnitario = 500
            Nota_de_credito_relatorio.TaxaDoImposto = 5
            Nota_de_credito_relatorio.NomeProduto = "Motinor LCD 60PL"
            Nota_de_credito_relatorio.DescontoUnitario = 0
            Dim TempoDeGarantia As Integer = 7
            Nota_de_credito_relatorio.NomeDoMotivodeIsencao = "Nome do motivo de isenção"
            Nota_de_credito_relatorio.CodigoMotivo = "M00"
            Dim Codigo_do_imposto As String = "0"
            Dim NomeDoImposto As String = "IVA"
            Dim CodigoCategoriaImposto As String = "IVA"
            Dim CodigoVendaOrigem As String = "0"
            Dim Taxa_do_Desconto As Double = 0

            GlobalValorLiquidoTexto = "000"
            Nota_de_credito_relatorio.ImpostoTotal = Nota_de_credito_relatorio.ImpostoUnitario * Nota_de_credito_relatorio.Quantidade
            Dim DescontoComercialTotal As Double = DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.DescontoUnitario * Nota_de_credito_relatorio.Quantidade, 4)
            Nota_de_credito_relatorio.DescontoComercialUnitarioPercentual = DEFINIR_PRECISAO_DECIMAL(Taxa_do_Desconto, 3)
            Dim TrecoPeloMotivoTraco As String = ""

            ' When the setting is on, the prefix is "[M00]-" with no leading space, e.g.
            ' "[M00]-Nome do motivo de isenção". The product name is not changed on this path.
            If ValorIVA = True Then
                TrecoPeloMotivoTraco = "[" & Nota_de_credito_relatorio.CodigoMotivo & "]" & "-"
            End If
            Nota_de_credito_relatorio.MotivoIsencaoComposto = TrecoPeloMotivoTraco & Nota_de_credito_relatorio.NomeDoMotivodeIsencao
            Nota_de_credito_relatorio.DescontoComercialUnitarioPercentualTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.DescontoComercialUnitarioPercentual, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.CodigoDaMoeda = Contra_Venda_AUX.CodigoDaMoedaDoDocumento
            Nota_de_credito_relatorio.NomeCliente = Contra_Venda_AUX.Nome_Cliente
            'CABE DEFINIR AS VARIAVEIS DE CALCULO
            'Preco com desconto
            Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto = Nota_de_credito_relatorio.PercoUnitarioSemDesconto - Nota_de_credito_relatorio.DescontoUnitario
            ' For the sample: 10000 − 0 = 10000, plus 500 = 10500. With quantity 1 the line totals
            ' equal these unit values.
            Nota_de_credito_relatorio.PrecoUnitarioComImposto = Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto + Nota_de_credito_relatorio.ImpostoUnitario
            ' preco total
            Nota_de_credito_relatorio.PrecoTotalSemDesconto = Nota_de_credito_relatorio.PercoUnitarioSemDesconto * Nota_de_credito_relatorio.Quantidade
            Nota_de_credito_relatorio.PrecoTotalSemImposto = Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto * Nota_de_credito_relatorio.Quantidade
            Nota_de_credito_relatorio.PrecoTotalComImposto = Nota_de_credito_relatorio.PrecoUnitarioComImposto * Nota_de_credito_relatorio.Quantidade
            ''''''''''''''''''''''
            Nota_de_credito_relatorio.DataEmissaDaNota = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Contra_Venda_AUX.DataVenda)
            Dim Hora_Venda As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contra_Venda_AUX.Hora_Venda, 2)
            Dim Minuto_Venda As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contra_Venda_AUX.Minuto_Venda, 2)
            Dim Segundo_Venda As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contra_Venda_AUX.Segundo_Venda, 2)
            Nota_de_credito_relatorio.HoraEmissaDaNota = Hora_Venda & ":" & Minuto_Venda & ":" & Segundo_Venda
            Nota_de_credito_relatorio.DataHoraEmissaDaNota = Nota_de_credito_relatorio.DataEmissaDaNota & " " & Nota_de_credito_relatorio.HoraEmissaDaNota
            ' Aqui define a soma
            TotalComImpostoGeral = TotalComImpostoGeral + Nota_de_credito_relatorio.PrecoTotalComImposto
            Dim NumeroPorExtenso As New NumeroPorExtenso
            Nota_de_credito_relatorio.TotalFinalLiquido = TotalComImpostoGeral
            'Aqui define as variaveis total por extenso
            Nota_de_credito_relatorio.TotalPorExtenso = NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA(TotalComImpostoGeral)
            Nota_de_credito_relatorio.TotalFinalLiquidoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.TotalFinalLiquido, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Total_Liquido_Geral = Nota_de_credito_relatorio.TotalFinalLiquido
            'FIM DAS DEFINICOES PORESTENSO            
            Nota_de_credito_relatorio.PercoUnitarioSemDescontoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PercoUnitarioSemDesconto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.DescontoUnitarioTexto = COLOCAR_NO_FORMATO_CLIENTE(Taxa_do_Desconto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.TaxaDoImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.TaxaDoImposto, False, "", 4)
            Nota_de_credito_relatorio.ImpostoUnitarioTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.ImpostoUnitario, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.PrecoUnitarioComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PrecoUnitarioComImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Dim Numero_de_Unidades As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.Quantidade, True, "Un", 4)
            Nota_de_credito_relatorio.QuantidadeTexto = Numero_de_Unidades

            Nota_de_credito_relatorio.PrecoTotalSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PrecoTotalSemImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.PrecoTotalComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.PrecoTotalComImposto, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)


            Nota_de_credito_relatorio.PrecoTotalSemImposto = Nota_de_credito_relatorio.PercoUnitarioComDescontoSemImposto * Nota_de_credito_relatorio.Quantidade
            'Aqui define a soma
            TotalPrecoSemDescontoGeral = TotalPrecoSemDescontoGeral + DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.PrecoTotalSemDesconto, 2)
            TotalPrecoSemImpostoGeral = TotalPrecoSemImpostoGeral + DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.PrecoTotalSemImposto, 2)
            TotalDescontosGeral = TotalDescontosGeral + DEFINIR_PRECISAO_DECIMAL(DescontoComercialTotal, 2)
            TotalImpostoGeral = TotalImpostoGeral + DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.ImpostoTotal, 2)
            TotalTodosDescontos = TotalDescontosGeral + TotalDescontoFinanceiro

            'fim dos descontos 
            Dim Total_Sem_descontos As Double = TotalPrecoSemImpostoGeral + TotalImpostoGeral
            Dim Total_pos_emissao As Double = DEFINIR_PRECISAO_DECIMAL(Total_Sem_descontos - TotalDescontoFinanceiro, 2)
            ' With the sample values, before the helper, gross 10500 minus the header's financial
            ' discount and advance gives the net. If both are zero, the net is 10500.
            Total_Liquido_Geral = DEFINIR_PRECISAO_DECIMAL(Total_pos_emissao - Contra_Venda_AUX.Valor_Adiantado, 2)

            Nota_de_credito_relatorio.CambioDoDolar = Contra_Venda_AUX.TaxaDeCambio
            Nota_de_credito_relatorio.CambioDoDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Contra_Venda_AUX.TaxaDeCambio, False, "", 4)
            If Not Contra_Venda_AUX.VendaEmMoedaEstrangeira Then
                Nota_de_credito_relatorio.CambioDoDolar = Cambio.BUSCAR_TAXA_POR_CODIGO("USD")
            End If
            Nota_de_credito_relatorio.GlobalTotalGeralEmDolar = DEFINIR_PRECISAO_DECIMAL(Total_Liquido_Geral / Nota_de_credito_relatorio.CambioDoDolar, 2)
            Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, False, Contra_Venda_AUX.CodigoDaMoedaEstrangeira, 4)

            Nota_de_credito_relatorio.GlobalTotalSemDescontoTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalPrecoSemDescontoGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalTotalComDescontoSemIcTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalPrecoSemImpostoGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalTotalComDescontoComIcTexto = COLOCAR_NO_FORMATO_CLIENTE(Total_Sem_descontos, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalValorLiquidoTexto = COLOCAR_NO_FORMATO_CLIENTE(Total_Liquido_Geral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalImpostoConsumoTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalImpostoGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalDescontoFinanceiroTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalDescontoFinanceiro, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalDescontoComercialTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalDescontosGeral, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Nota_de_credito_relatorio.GlobalDescontoTodosTexto = COLOCAR_NO_FORMATO_CLIENTE(TotalTodosDescontos, False, Contra_Venda_AUX.CodigoDaMoedaDoDocumento, 4)
            Dim NumeroPorExtensoA As New NumeroPorExtenso
            Nota_de_credito_relatorio.GlobalPorExtensoTextoAOA = NumeroPorExtensoA.CONVERTER_PARA_EXTENSO_AOA(Total_Liquido_Geral)
            Nota_de_credito_relatorio.GlobalPorExtensoTextoUSD = NumeroPorExtensoA.CONVERTER_PARA_EXTENSO_AOA_USD_EUR(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, "USD")
            Nota_de_credito_relatorio.GlobalTotalGeralEmDolar = DEFINIR_PRECISAO_DECIMAL(Total_Liquido_Geral / Nota_de_credito_relatorio.CambioDoDolar, 2)
            Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, False, Contra_Venda_AUX.CodigoDaMoedaEstrangeira, 4)
            Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (" & Contra_Venda_AUX.CodigoDaMoedaEstrangeira & "):"
            Nota_de_credito_relatorio.ApelidoDaMoedaPadrao = Apelido_da_moeda
            Nota_de_credito_relatorio.GlobalPorExtensoTextoPADRAO = Nota_de_credito_relatorio.GlobalPorExtensoTextoUSD & "."
            'aqui define as alterações se a moeda estiver em AOA
            If Not Contra_Venda_AUX.VendaEmMoedaEstrangeira Then
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (USD):"
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.GlobalTotalGeralEmDolar, False, "USD", 4)
                Nota_de_credito_relatorio.GlobalPorExtensoTextoPADRAO = Nota_de_credito_relatorio.GlobalPorExtensoTextoAOA & "."
                Dim Cambio_Do_dia_titulo_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, True, "AOA", 4)
                Dim Cambio_Do_dia_valor_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, False, "", 4)
                Dim Text_para_duas_moedas As String = "1,00 USD" & " = " & Cambio_Do_dia_titulo_GLOBAL
                Nota_de_credito_relatorio.InfoMoedaAndCambio = "Moeda: " & "AOA"

                Nota_de_credito_relatorio.GlobalValorLiquidoDuploTexto = Nota_de_credito_relatorio.GlobalValorLiquidoTexto
                Nota_de_credito_relatorio.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & Nota_de_credito_relatorio.ApelidoDaMoedaPadrao & "):"
            Else
                Dim Cambio_Do_dia_titulo_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, True, "AOA", 4)
                Dim Cambio_Do_dia_valor_GLOBAL As String = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.CambioDoDolar, False, "", 4)
                Dim Text_para_duas_moedas As String = "1,00 USD" & " = " & Cambio_Do_dia_titulo_GLOBAL
                Nota_de_credito_relatorio.InfoMoedaAndCambio = "Moeda: " & Contra_Venda_AUX.CodigoDaMoedaEstrangeira & vbNewLine & "Câmbio: " & Cambio_Do_dia_valor_GLOBAL
                Nota_de_credito_relatorio.GlobalValorLiquidoDuploTexto = Nota_de_credito_relatorio.GlobalValorLiquidoTexto & vbNewLine & Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto
                Nota_de_credito_relatorio.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & Nota_de_credito_relatorio.ApelidoDaMoedaPadrao & "):" & vbNewLine & "Total à pagar (" & Contra_Venda_AUX.CodigoDaMoedaEstrangeira & "):"
            End If
            'termina aqui

            Nota_de_credito_relatorio.DataDocOrigem = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Contra_Venda_AUX.DataDocOrigem)
            '/////////Definir totais por via
            Dim Via_pesquisada_1 As Integer
            Dim Via_pesquisada_2 As Integer
            Dim Via_pesquisada_3 As Integer
            ' All three bands end at the same setting, so the single sample item lands in page 1
            ' whenever the setting is at least 1, and bands two and three stay 0.
            Via_pesquisada_1 = Navegacao.Numero_de_Produtos_por_pagina_01_Geral
            Via_pesquisada_2 = Navegacao.Numero_de_Produtos_por_pagina_01_Geral
            Via_pesquisada_3 = Navegacao.Numero_de_Produtos_por_pagina_01_Geral
            If NumeroOrdem <= Via_pesquisada_1 Then
                Total_Pagina_1 = Total_Pagina_1 + Nota_de_credito_relatorio.PrecoTotalComImposto
            ElseIf NumeroOrdem > Via_pesquisada_1 And NumeroOrdem <= Via_pesquisada_2 Then
                Total_Pagina_2 = Total_Pagina_2 + Nota_de_credito_relatorio.PrecoTotalComImposto
            ElseIf NumeroOrdem > Via_pesquisada_2 And NumeroOrdem <= Via_pesquisada_3 Then
                Total_Pagina_3 = Total_Pagina_3 + Nota_de_credito_relatorio.PrecoTotalComImposto
            Else

            End If
            Nota_de_credito_relatorio.UniversalTotalDaPagina1 = DEFINIR_PRECISAO_DECIMAL(Total_Pagina_1, 2)
            Nota_de_credito_relatorio.UniversalTotalDaPagina2 = DEFINIR_PRECISAO_DECIMAL(Total_Pagina_2, 2)
            Nota_de_credito_relatorio.UniversalTotalDaPagina3 = DEFINIR_PRECISAO_DECIMAL(Total_Pagina_3, 2)
            Nota_de_credito_relatorio.UniversalTotalDaPaginaAte2 = DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.UniversalTotalDaPagina1 + Nota_de_credito_relatorio.UniversalTotalDaPagina2, 2)
            Nota_de_credito_relatorio.UniversalTotalDaPaginaAte3 = DEFINIR_PRECISAO_DECIMAL(Nota_de_credito_relatorio.UniversalTotalDaPagina1 + Nota_de_credito_relatorio.UniversalTotalDaPagina2 + Nota_de_credito_relatorio.UniversalTotalDaPagina3, 2)

            Nota_de_credito_relatorio.UniversalTotalDaPagina1Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPagina1, False, "", 4)
            Nota_de_credito_relatorio.UniversalTotalDaPagina2Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPagina2, False, "", 4)
            Nota_de_credito_relatorio.UniversalTotalDaPagina3Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPagina3, False, "", 4)
            Nota_de_credito_relatorio.UniversalTotalDaPaginaAte2Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPaginaAte2, False, "", 4)
            Nota_de_credito_relatorio.UniversalTotalDaPaginaAte3Texto = COLOCAR_NO_FORMATO_CLIENTE(Nota_de_credito_relatorio.UniversalTotalDaPaginaAte3, False, "", 4)


            Dim AcaoEfectuada As String = "anular"
            Nota_de_credito_relatorio.OperacaodaEmissao = "ANULAÇÃO"
            Nota_de_credito_relatorio.TituloDaOperacao = "Documento de origem:"
            If UCase(Contra_Venda_AUX.TipoDeNota) = "PARCIAL" Then
                AcaoEfectuada = "rectificar"
                Nota_de_credito_relatorio.OperacaodaEmissao = "RECTIFICAÇÃO"
                Nota_de_credito_relatorio.TituloDaOperacao = "Documento de Origem:"
            End If
            If Microsoft.VisualBasic.Left(Via50, 1) = "2" And Motrar_Expressao_de_segunda_via50 = True Then
                If Numero_da_via50 = 1 Then
                    Nota_de_credito_relatorio.InfDe2Via = "2ª Via (Em conformidade com o original)"
                Else
                    Nota_de_credito_relatorio.InfDe2Via = "2ª Via-Duplicado (Em conformidade com o Original)"
                End If
            Else
                If Numero_da_via50 = 1 Then
                    Nota_de_credito_relatorio.InfDe2Via = "ORIGINAL"
                Else
                    Nota_de_credito_relatorio.InfDe2Via = "DUPLICADO"
                End If
            End If
            Dim NumeroPorExtensoB As New NumeroPorExtenso
            Dim Narrativa_da_nota1 As String = "Servimo-nos da presente nota de Crédito para " & AcaoEfectuada & " o seguinte "
            Dim Narrativa_da_nota2 As String = "documento: " & Contra_Venda_AUX.CodigotraVendaOrigemAGT & "." & vbNewLine &
                "MOTIVO: " & Contra_Venda_AUX.MotivoDaEmissao & "."
            Dim Narrativa_da_nota As String = Narrativa_da_nota1 & Narrativa_da_nota2
            Nota_de_credito_relatorio.NarrativaDaNota = Narrativa_da_nota

            'Infos da futura factura
            Dim Nif_da_empresa As String = ""
            Dim Email_da_empresa As String = ""
            Dim EnderecoDaEmpresa As String = ""
            Dim logo_da_empresa As String = ""
            Dim Fundo_da_factura As String = ""
            Dim TelefonedaEmpresa As String = ""
            Dim NomeEmpresaFact As String = ""
            Dim InfBancariaDaEmpresa As String = ""
            Dim legenda_Modo_de_uso As String = ""
            '///////////////////////////////////////////////////////////////////////////////////////
            legenda_Modo_de_uso = ""
            Nif_da_empresa = Navegacao.NifDaEmpresa
            Email_da_empresa = Navegacao.EmailDaEmpresa
            TelefonedaEmpresa = Navegacao.TelefonedaEmpresa
            EnderecoDaEmpresa = Navegacao.EnderecodaSede
            NomeEmpresaFact = UCase(Navegacao.NomeEmpresa)
            logo_da_empresa = Navegacao.Pasta_de_Fotos_da_Empresa & "/Logo.png"
            Fundo_da_factura = Navegacao.Pasta_de_Fotos_da_Empresa & "/Fundo.png"
            Nota_de_credito_relatorio.LegendaModoDeUso = legenda_Modo_de_uso
            Nota_de_credito_relatorio.NifDaEmpresa = Nif_da_empresa
            Nota_de_credito_relatorio.EmailDaEmpresa = Email_da_empresa
            Nota_de_credito_relatorio.DadoTelefonico = TelefonedaEmpresa
            Nota_de_credito_relatorio.EnderecoDaEmpresa = EnderecoDaEmpresa
            Nota_de_credito_relatorio.NomeDaEmpresa = NomeEmpresaFact
            Nota_de_credito_relatorio.LogoDaEmpresa = logo_da_empresa
            Nota_de_credito_relatorio.FotoDoFundo = Fundo_da_factura

            Dim Cabecallho_do_Relatirio_Parte1 As String = "NIF: " & Nota_de_credito_relatorio.NifDaEmpresa & vbNewLine
            Dim Cabecallho_do_Relatirio_Parte2 As String = "ENDEREÇO: " & Nota_de_credito_relatorio.EnderecoDaEmpresa & vbNewLine
            Dim Cabecallho_do_Relatirio_Parte3 As String = "EMAIL: " & Nota_de_credito_relatorio.EmailDaEmpresa & vbNewLine
            Dim Cabecallho_do_Relatirio_Parte4 As String = "TELEFONE: " & Nota_de_credito_relatorio.DadoTelefonico
            Nota_de_credito_relatorio.CabecalhoDoRelatorio = UCase(Cabecallho_do_Relatirio_Parte1 & Cabecallho_do_Relatirio_Parte2 & Cabecallho_do_Relatirio_Parte3 & Cabecallho_do_Relatirio_Parte4)
            Nota_de_credito_relatorio.InfBancariaDaEmpresa = InfBancariaDaEmpresa
            Nota_de_credito_relatorio.EstadoDoDocumento = Contra_Venda_AUX.EstadoDoDocumento
            'Infos da Anulação
            Nota_de_credito_relatorio.InfoAnulamento = ""
            If Contra_Venda_AUX.EstaAnulado Then
                Nota_de_credito_relatorio.EstadoDeAnulado = "A"
                Dim UtilizadorResponsavelPelaAnulacao As String = Contra_Venda_AUX.UsuarioUltimaModificacao
                If Contra_Venda_AUX.UsuarioUltimaModificacao = "0" Then
                    UtilizadorResponsavelPelaAnulacao = "Administrador"
                End If
                Dim DataDaAnulacao As String = DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(Contra_Venda_AUX.DataUltimaModificacao)
                Dim User As String = "DOCUMENTO ANULADO!" & vbNewLine & "Utilizador: " & UtilizadorResponsavelPelaAnulacao
                Dim Mauda As String = vbNewLine & "Data: " & DataDaAnulacao & vbNewLine & "Motivo: " & Contra_Venda_AUX.MotivoUltimaModificacao
                Nota_de_credito_relatorio.InfoAnulamento = User & Mauda
            End If
            'Informação do imposto
            If Nota_de_credito_relatorio.TaxaDoImposto > 0 Or UCase(Nota_de_credito_relatorio.CodigoMotivo) = "IVA" Or UCase(Nota_de_credito_relatorio.CodigoMotivo = "NENHUM") Then
                Nota_de_credito_relatorio.CodigoMotivo = ""
                Nota_de_credito_relatorio.MotivoIsencaoComposto = ""
                Nota_de_credito_relatorio.MotivoIsencaoComposto = ""
            Else
            End If
            'Aqui define as informações do cliente
            Dim Info_do_cliente_par1 As String = "Exmo (s) Sr.(s) " & vbNewLine
            Dim Nome_do_cliente As String = "" & UCase(Contra_Venda_AUX.Nome_Cliente) & vbNewLine
            Dim Nif_do_cliente As String = "NIF: " & Contra_Venda_AUX.NifDoCliente
            Dim Contacto_do_Cliente As String = vbNewLine & "TEL: " & Contra_Venda_AUX.TelefoneDoCliente
            If Contra_Venda_AUX.TelefoneDoCliente.Length < 8 Then
                Contacto_do_Cliente = ""
            End If
            Dim NIF_generalizado As String = Navegacao.NIF_ConsumidorFinalFacturas
            ' Fixed to True, so a missing or short sample NIF always shows the configured general
            ' NIF.
            Dim Mostrar_qui_Nif_geral As Boolean = True
            If UCase(Contra_Venda_AUX.NifDoCliente) = "VAZIO" Or Contra_Venda_AUX.NifDoCliente = "999999999" Or Contra_Venda_AUX.NifDoCliente.Length < 6 Then
                If Mostrar_qui_Nif_geral = True Then
                    Nif_do_cliente = "NIF: " & NIF_generalizado
                Else
                    Nif_do_cliente = "NIF:"
                End If
            End If

            ' A fixed sample address replaces the XML conversion used on the database path. It is
            ' still removed for a "CONSUMIDOR FINAL" client.
            Dim Endereco_do_Cliente As String = "Cidade Exemplo, Rua Exemplo, 100"
            Dim EnderecoCliente As String = "Cidade Exemplo, Rua Exemplo, 100"
            Endereco_do_Cliente = vbNewLine & EnderecoCliente

            'O Codigo abaixo é para preparar um documento sem todas as informações exeptuando as principais
            If UCase(Contra_Venda_AUX.Nome_Cliente) = "CONSUMIDOR FINAL" Then
                Nif_do_cliente = "NIF: " & "Consumidor Final"
                Endereco_do_Cliente = ""
            End If

            'aqui Defini Finalmente as informações do cliente
            Nota_de_credito_relatorio.InfDoCliente = Info_do_cliente_par1 & Nome_do_cliente & Nif_do_cliente & Contacto_do_Cliente & Endereco_do_Cliente

            'Codigo do cliente
            Nota_de_credito_relatorio.FactPeqInfDoCliente = "Cliente: " & Contra_Venda_AUX.Nome_Cliente & vbNewLine & "NIF: " & Contra_Venda_AUX.NifDoCliente
            'fim informaçãod do cliente

            'Parte que define o valor da dolar
            Nota_de_credito_relatorio.MostrarValorEmDolar = False
            If Mostrar_Valor_Em_Dolar50 = False Then
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTexto = ""
                Nota_de_credito_relatorio.GlobalTotalGeralEmDolarTextoLegenda = ""
                Nota_de_credito_relatorio.MostrarValorEmDolar = True
            End If
            'fim
            Dim Parte1_da_data As String
            Dim Parte2_da_data As String
            Parte1_da_data = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Parte2_da_data = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Month, 2)

            Nota_de_credito_relatorio.DataAssinatura = "UÍGE, AOS " & Parte1_da_data & " DE " & BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month) & " DE " & Now.Year

            'Aqui defini o roda pe da nota de credito
            Nota_de_credito_relatorio.RodapeDespedida1 = "Obrigado pela vossa Prferência." & vbNewLine &
                "Volte sempre"
            Dim Observacao_de_impostos_01 As String = ""
            Dim Observacao_de_impostos_02 As String = ""

            Nota_de_credito_relatorio.RodapePublicidadeJALNEVAN = Navegacao.SIGE_InfoRodapeSIGE
            Nota_de_credito_relatorio.InfoCertificadoAGT = Contra_Venda_AUX.QuatroDigitosDoHash & "-" & Navegacao.SIGE_InfoRodapeSIGE
            ' The full name comes from NomeFuncionarioLogado rather than the header, and
            ' NomeDeUsuario is not set on this path.
            Nota_de_credito_relatorio.NomeCompletoDoUsuario = NomeFuncionarioLogado
            Nota_de_credito_relatorio.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA
            'Cor do modelo da factura
            Nota_de_credito_relatorio.AuxCorDoModeloDaFactura = "Red"
            If EstamosEmTeste Then
                Nota_de_credito_relatorio.TextoModeloFactura = Modelo_da_factura50
            Else
                Nota_de_credito_relatorio.TextoModeloFactura = ""
            End If
            ' The single sample record is added, and the loop condition ends after this first
            ' pass.
            Lista.Add(Nota_de_credito_relatorio)
        End While
        Return Lista
    End Function
End Class
