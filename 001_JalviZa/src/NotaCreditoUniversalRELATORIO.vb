Imports Torvalor.JalviZa
Imports Torvalor.JalviZa.Soldevan
Imports Torvalor

''' <summary>
''' One instance per item line of a credit note. Besides the item's own prices, each instance
''' carries the running totals of the note up to and including that item. Only the last instance in
''' a list therefore holds the totals of the whole note.
''' </summary>
Public Class NotaCreditoUniversalRELATORIO


    ''' <summary>
    ''' Set on each line from the TaxaDoDesconto column, passed through DEFINIR_PRECISAO_DECIMAL
    ''' with 3, then formatted into its Texto twin with the document's currency code. It is only
    ''' displayed. The price arithmetic subtracts the amount in DescontoUnitario, never this
    ''' percentage, so the two have to agree in the stored data.
    ''' </summary>
    Public Property DescontoComercialUnitarioPercentual As Double
    Public Property DescontoComercialUnitarioPercentualTexto As String
    ''' <summary>
    ''' Holds the exemption code prefix joined to the reason name. It ends empty on any line whose
    ''' rate is above 0 or whose code is "IVA" or "NENHUM", matched in any case. Only an untaxed
    ''' item with another code keeps it.
    ''' </summary>
    Public Property MotivoIsencaoComposto As String
    ''' <summary>
    ''' The line's position in the note. It comes from a counter that starts at 1 and is passed to
    ''' Converter_Numero_inteiro_em_String_e_definir_o_Comprimento with a length of 2. The sample
    ''' line is always built from 1.
    ''' </summary>
    Public Property NumeroOrdem As String
    Public Property AnoFiscal As Integer
    Public Property CodigoCliente As String
    Public Property CodigoMotivo As String
    Public Property NomeDoMotivodeIsencao As String
    Public Property NomeCliente As String
    ''' <summary>
    ''' IdContraVenda is the id the caller passed, or "00" on the sample line. IdContraVendaAGT and
    ''' CodigoVendaOrigemAGT are copied from the sale header, so every line of one note carries the
    ''' same three values.
    ''' </summary>
    Public Property IdContraVendaAGT As String
    Public Property IdContraVenda As String
    Public Property EstadoDoDocumento As String
    Public Property ObservacaoDoRegimeDoIva As String
    Public Property RodapeDespedida1 As String
    Public Property NarrativaDaNota As String
    Public Property NomeProduto As String
    Public Property OperacaodaEmissao As String
    Public Property TituloDaOperacao As String
    ''' <summary>
    ''' Each numeric item figure has a Texto twin, built by Converter.COLOCAR_NO_FORMATO_CLIENTE
    ''' with a last argument of 4. Changing a number after its twin is built does not update the
    ''' text, so any new adjustment has to happen before the formatting step in the row.
    ''' </summary>
    Public Property PercoUnitarioSemDesconto As Double
    Public Property PercoUnitarioSemDescontoTexto As String
    Public Property DescontoUnitario As Double
    Public Property DescontoUnitarioTexto As String
    Public Property PercoUnitarioComDescontoSemImposto As Double
    Public Property PercoUnitarioComDescontoSemImpostoTexto As String
    ''' <summary>
    ''' Read from column TaxaDoImpostoDeConsumo. It is displayed, and a value above 0 clears the
    ''' exemption details, but no tax is computed from it. ImpostoUnitario is read as a stored
    ''' amount, so rate and amount have to agree in the data.
    ''' </summary>
    Public Property TaxaDoImposto As Double
    Public Property TaxaDoImpostoTexto As String
    Public Property ImpostoUnitario As Double
    ''' <summary>
    ''' ImpostoUnitario times Quantidade, kept unrounded on the line. The note's tax total adds it
    ''' only after DEFINIR_PRECISAO_DECIMAL with 2.
    ''' </summary>
    Public Property ImpostoTotal As Double
    Public Property ImpostoUnitarioTexto As String
    Public Property PrecoUnitarioComImposto As Double
    Public Property PrecoUnitarioComImpostoTexto As String
    Public Property Quantidade As Double
    Public Property QuantidadeTexto As String
    Public Property DescontoTotal As Double
    Public Property DescontoTotalTexto As String
    Public Property PrecoTotalComImposto As Double
    ''' <summary>
    ''' Unit price before discount times quantity. Example: a price of 10000 at quantity 3 gives
    ''' 30000 here, even when a unit discount of 1000 brings PrecoTotalSemImposto down to 27000.
    ''' </summary>
    Public Property PrecoTotalSemDesconto As Double
    Public Property PrecoTotalComImpostoTexto As String
    Public Property PrecoTotalSemImposto As Double
    Public Property PrecoTotalSemImpostoTexto As String
    ''' <summary>
    ''' Empty on every line unless the sale header is marked annulled. In that case it holds the
    ''' annulled banner with the user, then the date, then the reason, separated by vbCrLf.
    ''' EstadoDeAnulado becomes "A" in the same case and is assigned nowhere else, so on other lines
    ''' it keeps its default of Nothing.
    ''' </summary>
    Public Property InfoAnulamento As String
    Public Property EstadoDeAnulado As String
    ''' <summary>
    ''' The date and the hour, minute and second all come from the sale header, so every line of a
    ''' note shares them. DataHoraEmissaDaNota joins date and time with one space.
    ''' </summary>
    Public Property DataEmissaDaNota As String
    Public Property HoraEmissaDaNota As String
    Public Property DataHoraEmissaDaNota As String
    ''' <summary>
    ''' Formatted from the header's DataDocOrigem by FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO near
    ''' the end of each row, so it is identical on every line of a note.
    ''' </summary>
    Public Property DataDocOrigem As String
    Public Property TituloDoRelatorio As String
    Public Property CabecalhoDoRelatorio As String
    Public Property NomeDaEmpresa As String
    Public Property DataAssinatura As String
    Public Property NomeCompletoDoUsuario As String
    Public Property NomeDoGerente As String
    Public Property NomeDeUsuario As String
    Public Property TextoModeloFactura As String
    Public Property InfBancariaDaEmpresa As String
    Public Property InfDoCliente As String
    ''' <summary>
    ''' Two lines, name then NIF, for a compact client block. InfDoCliente is the full block with
    ''' greeting, phone and address.
    ''' </summary>
    Public Property FactPeqInfDoCliente As String
    Public Property InfSobreDivida As String
    ''' <summary>
    ''' Takes one of four texts. When the via's first digit is 2 and the second-via flag is on, it
    ''' gets one of the two "2ª Via" wordings; otherwise it gets "ORIGINAL" or "DUPLICADO". In each
    ''' pair, Numero_da_via50 = 1 picks the first text.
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
    ''' <summary>
    ''' Built from QuatroDigitosDoHash on the sale header, a dash, then
    ''' Navegacao.SIGE_InfoRodapeSIGE. That same footer text also fills RodapePublicidadeJALNEVAN on
    ''' its own.
    ''' </summary>
    Public Property InfoCertificadoAGT As String
    Public Property CodigoVendaOrigemAGT As String
    ''' <summary>
    ''' TotalFinalLiquido is the unrounded running sum of PrecoTotalComImposto, and TotalPorExtenso
    ''' is that sum in words through CONVERTER_PARA_EXTENSO_AOA. Example: items of 21000 and 10500
    ''' give 21000 on the first line and 31500 on the second. Neither subtracts the financial
    ''' discount or the advance, unlike GlobalValorLiquidoTexto.
    ''' </summary>
    Public Property TotalPorExtenso As String
    Public Property TotalFinalLiquido As Double
    Public Property TotalFinalLiquidoTexto As String
    ''' <summary>
    ''' Both are filled inside the currency branch of each row. The text comes from the net payable
    ''' text and, for a foreign sale, the counter-value text as it stood before any blanking for
    ''' Mostrar_Valor_Em_Dolar50.
    ''' </summary>
    Public Property GlobalValorLiquidoDuploTexto As String
    Public Property GlobalValorLiquidoDuploLegenda As String
    ''' <summary>
    ''' The net payable divided by CambioDoDolar, via DEFINIR_PRECISAO_DECIMAL with 2. For a foreign
    ''' sale the divisor is the sale's own rate and the text is labelled with
    ''' CodigoDaMoedaEstrangeira. For a local sale the divisor is the stored USD rate and the label
    ''' is USD.
    ''' </summary>
    Public Property GlobalTotalGeralEmDolar As Double
    Public Property GlobalTotalGeralEmDolarTexto As String
    Public Property GlobalTotalGeralEmDolarTextoLegenda As String
    Public Property GlobalTotalSemDescontoTexto As String
    Public Property GlobalTotalComDescontoSemIcTexto As String
    Public Property GlobalTotalComDescontoComIcTexto As String
    ''' <summary>
    ''' Formatted from the running net after the financial discount and the advance. Only on the
    ''' last line of a note does it give the amount due for the whole note.
    ''' </summary>
    Public Property GlobalValorLiquidoTexto As String
    Public Property GlobalImpostoConsumoTexto As String
    Public Property GlobalDescontoFinanceiroTexto As String
    Public Property GlobalDescontoComercialTexto As String
    Public Property GlobalDescontoTodosTexto As String
    Public Property GlobalPorExtensoTextoAOA As String
    Public Property GlobalPorExtensoTextoUSD As String
    ''' <summary>
    ''' The amount in words, ending with a full stop. A local sale gets the AOA wording of the net;
    ''' a foreign sale gets the CONVERTER_PARA_EXTENSO_AOA_USD_EUR wording of the counter-value.
    ''' GlobalPorExtensoTextoAOA and GlobalPorExtensoTextoUSD keep both versions without the stop.
    ''' </summary>
    Public Property GlobalPorExtensoTextoPADRAO As String
    Public Property ApelidoDaMoedaPadrao As String
    ''' <summary>
    ''' Running sums of PrecoTotalComImposto per page bucket, rounded when stored. They leave out
    ''' the financial discount and the advance. Example: with a gross of 21000, a discount of 500
    ''' and an advance of 5000, page 1 shows 21000 while the net shows 15500. They round the sum
    ''' rather than each item, so they can differ in the last decimal from totals built from rounded
    ''' items.
    ''' </summary>
    Public Property UniversalTotalDaPagina1 As Double
    Public Property UniversalTotalDaPagina2 As Double
    Public Property UniversalTotalDaPagina3 As Double
    Public Property UniversalTotalDaPaginaAte2 As Double
    Public Property UniversalTotalDaPaginaAte3 As Double
    Public Property CambioDoDolar As Double
    Public Property CambioDoDolarTexto As String
    ''' <summary>
    ''' "Moeda: AOA" for a local sale. A foreign sale gets two lines: "Moeda: " with
    ''' CodigoDaMoedaEstrangeira, then "Câmbio: " with the rate formatted with False and no currency
    ''' code.
    ''' </summary>
    Public Property InfoMoedaAndCambio As String
    Public Property UniversalTotalDaPagina1Texto As String
    Public Property UniversalTotalDaPagina2Texto As String
    Public Property UniversalTotalDaPagina3Texto As String
    Public Property UniversalTotalDaPaginaAte2Texto As String
    Public Property UniversalTotalDaPaginaAte3Texto As String
    Public Property MostrarValorEmDolar As Boolean

    ''' <summary>
    ''' Receives the connection string given to the constructor. The listing methods open their own
    ''' connection from Navegacao.BUSCAR_STRING_DE_CONEXAO and pass that same string to each line
    ''' they create.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' These start with fixed text, and neither listing method assigns them. Every returned line,
    ''' live or sample, therefore carries exactly these initial values.
    ''' </summary>
    Public Property TotasReferencias As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosNomes As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodasQuantidades As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosPrecosUnitarios As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosPrecosTotais As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosDescontos As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosTaxasIva As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosTotaisFactura As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosTotaisFinais As String = "50.0000.000" 'Totais finais são os totais da coluna total, sem impostos e com impostos, que se encontram na parte infeiror da factura
    Public Property TodosTotaisLegendas As String = "Total final"
    Public Property CoodigoProdutoManual As String = "Total final"
    Public Property TodosCoodigosProdutoManual As String = "Total final"

    ''' <summary>
    ''' Only stores the connection string. Every other property keeps its default until a listing
    ''' method fills it.
    ''' </summary>
    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Returns one line per item row of the credit note, in reader order. An id of "0", "" or
    ''' "VAZIO" (any case) returns the single sample line instead. Nothing compares equal to "" in
    ''' Visual Basic, so it also takes the sample branch. A note with no item rows yields an empty
    ''' list.
    ''' </summary>
    Function LISTAR_TODAS_CONTRA_VENDA(IdContraVenda50 As String, Via50 As Integer, Motrar_Expressao_de_segunda_via50 As Boolean, Modelo_da_factura50 As String, Numero_da_via50 As Integer, Monoregisto50 As String, Mostrar_Valor_Em_Dolar50 As Boolean) As List(Of NotaCreditoUniversalRELATORIO)

        ' Only the "VAZIO" test ignores case; "0" has to match exactly, so "00" or " 0" go to the
        ' database branch. Example: "12" reads item rows, while "vazio" or "0" returns the sample
        ' line.
        If IdContraVenda50 <> "0" And IdContraVenda50 <> "" And UCase(IdContraVenda50) <> "VAZIO" Then


            Dim objInfContaBancaria As New ContaBancariaINF(Navegacao.BUSCAR_STRING_DE_CONEXAO)
            ' The Moeda object is consulted only for the stored USD rate of a local-currency sale,
            ' once per row.
            Dim objMoeda As New Moeda(Navegacao.BUSCAR_STRING_DE_CONEXAO)

            Dim objVenda As New ContraVendaParaRelatorio
            ' The header is read once, before any row. Every line of the note copies client,
            ' currency, dates, discount, advance, exchange rate and annulment data from it.
            objVenda = ContraVendaParaRelatorio.BUSCAR_UMA_VENDA(IdContraVenda50)

            ' The local currency code is fixed as "AOA". It names the first total legend whatever
            ' CodigoDaMoedaDoDocumento holds.
            Dim Cod_da_Moesa_Padrao As String = "AOA"

            ' The connection is opened before the Try, so a failure to open goes straight to the
            ' caller. Once it is open, the Finally closes it both on return and on any exception
            ' inside the loop.
            Dim SqlConexao As New OleDb.OleDbConnection
            Dim objCmd As New OleDb.OleDbCommand
            SqlConexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
            SqlConexao.Open()

            Dim objReader As OleDb.OleDbDataReader
            Try

            ' The GetValue indexes below follow this column order exactly. Inserting, removing or
            ' reordering a column here shifts every index after it.
            Dim s As String = "CodigoContraVenda, CodigoProduto, PrecoUnitario,"
            Dim s2 As String = "Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto,"
            Dim s3 As String = "DescontoComercial, TempoDeGarantia, MotivoDaIsensao, CodigoMotivo, CodigoDoImposto, NomeDoImposto,"
            ' In this order, column 13 is CodigoCategoriaImposto, 14 is CodigoVendaOrigem and 15
            ' is TaxaDoDesconto, the last index read.
            Dim s4 As String = "CodigoCategoriaImposto, CodigoVendaOrigem,TaxaDoDesconto"

            ' Appended after s4, so a column added here takes index 16 and shifts nothing already
            ' read. s4 ends without a comma, so such a column needs a leading comma.
            Dim s5 As String = ""

            Dim s_end As String
            Dim s_select As String = s + s2 + s3 + s4 + s5

            'Objectivo: procurar todos items de Mercaodoras da venda
            s_end = " WHERE CodigoContraVenda = ?"

            ' The finished text selects the sixteen columns from
            ' tb03DetalheContraVendaMercadorias, filtered on CodigoContraVenda. The id travels as
            ' a parameter and is not pasted into the SQL.
            objCmd.CommandText = "SELECT " & s_select & " FROM tb03DetalheContraVendaMercadorias" & s_end & ""

            objCmd.CommandType = CommandType.Text
            objCmd.Connection = SqlConexao
            ' OleDb binds parameters by position to the "?" markers, not by name, so the
            ' "@CodigoContraVenda" name has no effect. The order of the AddWithValue calls is what
            ' must match the markers.
            objCmd.Parameters.AddWithValue("@CodigoContraVenda", IdContraVenda50)
            objReader = objCmd.ExecuteReader
            ' Lines are added in read order, and each holds the note totals up to and including
            ' itself.
            Dim ListaDeVendasMercadorias As New List(Of NotaCreditoUniversalRELATORIO)
            Dim ContadorDeVendas As Integer = 0
            ' These accumulators live outside the loop, so they carry over from row to row. Each
            ' line copies their state after its own row has been added.
            Dim Totalgeral As Double = 0
            Dim ContadorDeVendasPagina As Integer = 0
            Dim TotalGeralSemDesconto As Double = 0
            Dim TotalGeralDaPaginasemImposto As Double = 0
            Dim GlobalDescontoDoItemAntesDoFinanceiro As Double = 0
            ' The financial discount is a single value for the whole note, not per item. Each row
            ' subtracts it once from the running totals, which are rebuilt from scratch on each
            ' row.
            Dim GlobalDescontoFinanceiro As Double = objVenda.Valor_Desconto_Financeiro
            Dim GlobalDescontoTodos As Double = 0
            Dim TotalGeralDaPaginaImposttoConsumo As Double = 0
            Dim GlobalTotalGeralAntesValorPago As Double = 0
            Dim Global_valor_Antes_Adiantamento As Double = 0
            Dim Global_valor_liquido As Double = 0
            Dim Total_da_Pagina_01 As Double = 0
            Dim Total_da_Pagina_02 As Double = 0
            Dim Total_da_Pagina_03 As Double = 0
            ' One pass per item row. With no rows nothing is added, and the empty list is
            ' returned.
            While objReader.Read
                ' Counts item rows from 1. It numbers the lines and chooses which page total an
                ' item joins.
                ContadorDeVendas += 1
                ' A fresh instance per row. Nothing carries over between lines except through the
                ' local accumulators and the shared header.
                Dim ObjetoPadraoVendaNormalRELATORIO As New NotaCreditoUniversalRELATORIO(Navegacao.BUSCAR_STRING_DE_CONEXAO)
                ObjetoPadraoVendaNormalRELATORIO.DataDocOrigem = ""

                'Numero da nota de credito
                ObjetoPadraoVendaNormalRELATORIO.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(ContadorDeVendas, 2)
                ObjetoPadraoVendaNormalRELATORIO.IdContraVenda = IdContraVenda50
                ObjetoPadraoVendaNormalRELATORIO.IdContraVendaAGT = objVenda.CodigoContraVendaAGT
                ObjetoPadraoVendaNormalRELATORIO.CodigoVendaOrigemAGT = objVenda.CodigotraVendaOrigemAGT

                ' GetValue returns DBNull for a NULL column, and the implicit conversion of DBNull
                ' to String, Double or Integer throws. Every column read in this block must
                ' therefore be non-null for the note to print.
                Dim Codigo As String = objReader.GetValue(0)

                Dim ProdutoCodigo As String = objReader.GetValue(1)


                ' Columns 2 to 7 give the unit price, quantity, unit tax amount, tax rate, product
                ' name and unit discount amount. The numeric ones go straight into Double
                ' properties.
                ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto = objReader.GetValue(2)
                ObjetoPadraoVendaNormalRELATORIO.Quantidade = objReader.GetValue(3)
                ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario = objReader.GetValue(4)
                ObjetoPadraoVendaNormalRELATORIO.TaxaDoImposto = objReader.GetValue(5)
                ObjetoPadraoVendaNormalRELATORIO.NomeProduto = objReader.GetValue(6)
                ObjetoPadraoVendaNormalRELATORIO.DescontoUnitario = objReader.GetValue(7)

                Dim Tempo_de_garantia As Integer = objReader.GetValue(8)
                ObjetoPadraoVendaNormalRELATORIO.NomeDoMotivodeIsencao = objReader.GetValue(9)
                ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo = objReader.GetValue(10)
                ' Kept as Object, so a NULL in this column arrives as DBNull without a conversion
                ' error. The other columns read here do not have this protection.
                Dim CodigoDoImposto As Object = objReader.GetValue(11)
                Dim NomeDoImposto As String = objReader.GetValue(12)
                Dim CodigoDaCategoriaDoImposto As String = objReader.GetValue(13)
                Dim CodigoVendaOrigem As String = objReader.GetValue(14)
                Dim PercentagemDeDesconto As Double = objReader.GetValue(15)

                ' Example: unit tax 500 at quantity 2 gives an item tax of 1000.
                ObjetoPadraoVendaNormalRELATORIO.ImpostoTotal = ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario * ObjetoPadraoVendaNormalRELATORIO.Quantidade
                ' Rounded to 4 places here, and rounded again to 2 places when added to the note's
                ' commercial discount at 288.
                Dim DescontoTotal As Double = Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.DescontoUnitario * ObjetoPadraoVendaNormalRELATORIO.Quantidade, 4)
                ObjetoPadraoVendaNormalRELATORIO.DescontoComercialUnitarioPercentual = Converter.DEFINIR_PRECISAO_DECIMAL(PercentagemDeDesconto, 3)

                Dim Codigo_Motivo_Composto_S_ID As String = ""
                ' Any code other than "IVA" (any case), including "NENHUM", appends " [code]" to
                ' the product name. The check at 476 may later clear CodigoMotivo and
                ' MotivoIsencaoComposto, but it leaves this suffix in NomeProduto.
                If UCase(ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo) <> "IVA" Then
                    Codigo_Motivo_Composto_S_ID = " [" + ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo + "]"

                    ObjetoPadraoVendaNormalRELATORIO.NomeProduto = ObjetoPadraoVendaNormalRELATORIO.NomeProduto + Codigo_Motivo_Composto_S_ID


                End If
                ' Example: code "M00" with reason name "X" gives " [M00]X". For code "IVA" only
                ' the reason name remains.
                ObjetoPadraoVendaNormalRELATORIO.MotivoIsencaoComposto = Codigo_Motivo_Composto_S_ID + ObjetoPadraoVendaNormalRELATORIO.NomeDoMotivodeIsencao


                ObjetoPadraoVendaNormalRELATORIO.DescontoComercialUnitarioPercentualTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.DescontoComercialUnitarioPercentual, False, objVenda.CodigoDaMoedaDoDocumento, 4)


                ObjetoPadraoVendaNormalRELATORIO.CodigoDaMoeda = objVenda.CodigoDaMoedaDoDocumento

                ObjetoPadraoVendaNormalRELATORIO.NomeCliente = objVenda.Nome_Cliente

                ' Example: price 10000, unit discount 0, unit tax 500, quantity 2 give 10000
                ' discounted, 10500 per unit with tax, 20000 total without tax and 21000 total
                ' with tax.
                ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto - ObjetoPadraoVendaNormalRELATORIO.DescontoUnitario
                ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto + ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario
                ' Example with a discount: price 10000, unit discount 1000 and quantity 3 give
                ' 30000 without discount and 27000 without tax, and the row's discount amount is
                ' 3000.
                ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemDesconto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto * ObjetoPadraoVendaNormalRELATORIO.Quantidade

                ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto * ObjetoPadraoVendaNormalRELATORIO.Quantidade
                ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto = ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImposto * ObjetoPadraoVendaNormalRELATORIO.Quantidade


                ObjetoPadraoVendaNormalRELATORIO.DataEmissaDaNota = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(objVenda.DataVenda)
                ' The time comes from the sale record's hour, minute and second fields, each
                ' passed through the same length helper and joined with ":".
                Dim HoraVenda_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(objVenda.Hora_Venda, 2)
                Dim MinutoVenda_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(objVenda.Minuto_Venda, 2)
                Dim SegundoVenda_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(objVenda.Segundo_Venda, 2)
                ObjetoPadraoVendaNormalRELATORIO.HoraEmissaDaNota = HoraVenda_Str + ":" + MinutoVenda_Str + ":" + SegundoVenda_Str
                ObjetoPadraoVendaNormalRELATORIO.DataHoraEmissaDaNota = ObjetoPadraoVendaNormalRELATORIO.DataEmissaDaNota + " " + ObjetoPadraoVendaNormalRELATORIO.HoraEmissaDaNota

                ' Totalgeral is the gross total with tax, before the financial discount and the
                ' advance. TotalFinalLiquido and TotalPorExtenso use it, while the Global net
                ' figures further down subtract both.
                Totalgeral += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto

                ' A new converter for each row. TotalPorExtenso follows the running gross, so only
                ' the last line's words cover the whole note.
                Dim NumeroPorExtenso As New NumeroPorExtenso
                ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquido = Totalgeral
                ObjetoPadraoVendaNormalRELATORIO.TotalPorExtenso = NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA(Totalgeral)

                ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquidoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquido, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                Global_valor_liquido = ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquido

                ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.DescontoUnitarioTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(PercentagemDeDesconto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.TaxaDoImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.TaxaDoImposto, False, "", 4)
                ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitarioTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)

                ' The quantity is formatted with True and the unit text "Un". Money values are
                ' formatted with False and a currency code.
                Dim a0 As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.Quantidade, True, "Un", 4)
                ObjetoPadraoVendaNormalRELATORIO.QuantidadeTexto = a0 + ""
                ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)

                ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto * ObjetoPadraoVendaNormalRELATORIO.Quantidade
                ' Each item total is rounded to 2 places before it is added, so the note totals
                ' are sums of rounded item values. Example: three items of 0.333 add to 0.99, not
                ' 1.00.
                TotalGeralSemDesconto += Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemDesconto, 2)
                ' Example: rows of 27000 and 10000 without tax, with taxes of 1350 and 500, leave
                ' 37000 and 1850 in these sums after the second row.
                TotalGeralDaPaginasemImposto += Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto, 2)
                GlobalDescontoDoItemAntesDoFinanceiro += Converter.DEFINIR_PRECISAO_DECIMAL(DescontoTotal, 2)
                TotalGeralDaPaginaImposttoConsumo += Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.ImpostoTotal, 2)


                ' These totals are recomputed on every row, so after the last row they cover the
                ' whole note. Steps: total without tax plus tax gives the total before payment;
                ' minus the financial discount gives the value before the advance; minus
                ' Valor_Adiantado gives the net. Example: 20000 + 1000 = 21000; a financial
                ' discount of 500 leaves 20500; an advance of 5000 leaves 15500.
                GlobalDescontoTodos = GlobalDescontoDoItemAntesDoFinanceiro + GlobalDescontoFinanceiro
                GlobalTotalGeralAntesValorPago = TotalGeralDaPaginasemImposto + TotalGeralDaPaginaImposttoConsumo
                Global_valor_Antes_Adiantamento = Converter.DEFINIR_PRECISAO_DECIMAL(GlobalTotalGeralAntesValorPago - GlobalDescontoFinanceiro, 2)

                Global_valor_liquido = Converter.DEFINIR_PRECISAO_DECIMAL(Global_valor_Antes_Adiantamento - objVenda.Valor_Adiantado, 2)


                ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar = objVenda.TaxaDeCambio
                ObjetoPadraoVendaNormalRELATORIO.CambioDoDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(objVenda.TaxaDeCambio, False, "", 4)
                ' CambioDoDolarTexto above keeps the sale's own rate. For a local-currency sale
                ' only the numeric CambioDoDolar is replaced by the stored USD rate, and the
                ' dollar figures below use the replaced value.
                If objVenda.VendaEmMoedaEstrangeira = False Then
                    ' Looked up once per row, through the Moeda object created before the query.
                    ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar = objMoeda.BUSCAR_TAXA_POR_CODIGO("USD")
                End If

                ' The counter-value is the net divided by the rate, in Double. Example: net 15500
                ' at rate 500 gives 31.00. A rate of 0 raises no error in Double division; the
                ' result is Infinity, or NaN when the net is also 0.
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar = Converter.DEFINIR_PRECISAO_DECIMAL(Global_valor_liquido / ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, 2)
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, False, objVenda.CodigoDaMoedaEstrangeira, 4)

                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalSemDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalGeralSemDesconto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalComDescontoSemIcTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalGeralDaPaginasemImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalComDescontoComIcTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalGeralAntesValorPago, False, objVenda.CodigoDaMoedaDoDocumento, 4)

                ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Global_valor_liquido, False, objVenda.CodigoDaMoedaDoDocumento, 4)

                ObjetoPadraoVendaNormalRELATORIO.GlobalImpostoConsumoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalGeralDaPaginaImposttoConsumo, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.GlobalDescontoFinanceiroTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalDescontoFinanceiro, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.GlobalDescontoComercialTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalDescontoDoItemAntesDoFinanceiro, False, objVenda.CodigoDaMoedaDoDocumento, 4)
                ObjetoPadraoVendaNormalRELATORIO.GlobalDescontoTodosTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalDescontoTodos, False, objVenda.CodigoDaMoedaDoDocumento, 4)

                Dim NumeroPorExtenso2 As New NumeroPorExtenso
                ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoAOA = NumeroPorExtenso2.CONVERTER_PARA_EXTENSO_AOA(Global_valor_liquido)

                ' The words for the counter-value are built here, before the legend and the
                ' local-sale relabelling below, and are given the document's currency code.
                ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoUSD = NumeroPorExtenso2.CONVERTER_PARA_EXTENSO_AOA_USD_EUR(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, objVenda.CodigoDaMoedaDoDocumento)

                ' The inputs are unchanged, so this gives the same value and text as before. The
                ' legend then gets the foreign currency code.
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar = Converter.DEFINIR_PRECISAO_DECIMAL(Global_valor_liquido / ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, 2)
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, False, objVenda.CodigoDaMoedaEstrangeira, 4)
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (" & objVenda.CodigoDaMoedaEstrangeira & "):"
                ObjetoPadraoVendaNormalRELATORIO.ApelidoDaMoedaPadrao = Cod_da_Moesa_Padrao

                ' Defaults to the foreign-currency wording. A local-currency sale replaces it with
                ' the AOA wording at 335.
                ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoPADRAO = ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoUSD + "."
                ' A local sale gets one total line and legend, in AOA. A foreign sale gets a Duplo
                ' text and legend of two lines each, joined by vbCrLf, with AOA first and then the
                ' foreign code. The lines of text and legend must stay in step.
                If objVenda.VendaEmMoedaEstrangeira = False Then

                    ' A local sale relabels the counter-value as USD, which matches the stored USD
                    ' rate used as the divisor.
                    ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (USD):"
                    ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, False, "USD", 4)

                    ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoPADRAO = ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoAOA + "."
                    Dim TaxaaFormatada As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, True, "AOA", 4)
                    Dim TaxaaFormatada2 As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, False, "", 4)
                    Dim s20 As String = "1,00 USD" + " = " + TaxaaFormatada
                    ObjetoPadraoVendaNormalRELATORIO.InfoMoedaAndCambio = "Moeda: " + "AOA"

                    ' One line each: the net text and its AOA legend. The counter-value stays in
                    ' its own fields.
                    ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploTexto = ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoTexto + ""
                    ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & ObjetoPadraoVendaNormalRELATORIO.ApelidoDaMoedaPadrao & "):"

                Else

                    Dim TaxaaFormatada As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, True, "AOA", 4)
                    Dim TaxaaFormatada2 As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, False, "", 4)
                    Dim s20 As String = "1,00 USD" + " = " + TaxaaFormatada
                    ObjetoPadraoVendaNormalRELATORIO.InfoMoedaAndCambio = "Moeda: " & objVenda.CodigoDaMoedaEstrangeira + vbCrLf + "Câmbio: " + TaxaaFormatada2

                    ' At this point GlobalTotalGeralEmDolarTexto still carries the foreign-code
                    ' label, since this branch does not relabel it.
                    ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploTexto = ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoTexto + vbCrLf + ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto
                    ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & ObjetoPadraoVendaNormalRELATORIO.ApelidoDaMoedaPadrao & "):" + vbCrLf + "Total à pagar (" & objVenda.CodigoDaMoedaEstrangeira & "):"
                End If


                ObjetoPadraoVendaNormalRELATORIO.DataDocOrigem = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(objVenda.DataDocOrigem)


                ' All three limits are 1111, so items 1 to 1111 add into page 1 and pages 2 and 3
                ' stay zero. An item numbered above 1111 fails every branch and is added to no
                ' page total.
                Dim Total_de_paginas_com_2_vias As Integer
                Dim Total_de_paginas_Com_3_Vias As Integer
                Dim Total_de_paginas_Sem_2_Vias_3 As Integer
                Total_de_paginas_com_2_vias = 1111
                Total_de_paginas_Com_3_Vias = 1111
                Total_de_paginas_Sem_2_Vias_3 = 1111


                If ContadorDeVendas <= Total_de_paginas_com_2_vias Then

                    Total_da_Pagina_01 += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto
                ElseIf ContadorDeVendas > Total_de_paginas_com_2_vias And ContadorDeVendas <= Total_de_paginas_Com_3_Vias Then
                    Total_da_Pagina_02 += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto

                ElseIf ContadorDeVendas > Total_de_paginas_Com_3_Vias And ContadorDeVendas <= Total_de_paginas_Sem_2_Vias_3 Then
                    Total_da_Pagina_03 += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto

                Else
                End If

                ' Each line stores the page sums as they stand after its own row.
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1 = Converter.DEFINIR_PRECISAO_DECIMAL(Total_da_Pagina_01, 2)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2 = Converter.DEFINIR_PRECISAO_DECIMAL(Total_da_Pagina_02, 2)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3 = Converter.DEFINIR_PRECISAO_DECIMAL(Total_da_Pagina_03, 2)
                ' The "Ate" totals are cumulative: page 1 plus page 2, then pages 1 to 3. Each is
                ' rounded to 2 places, and the page totals it adds were already rounded.
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte2 = Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1 + ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2, 2)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte3 = Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1 + ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2 + ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3, 2)

                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1, False, "", 4)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2, False, "", 4)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3, False, "", 4)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte2Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte2, False, "", 4)
                ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte3Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte3, False, "", 4)

                ' Annulment is the default for every line. Rectification only replaces these three
                ' values.
                Dim What_is_to_do As String = "anular"
                ObjetoPadraoVendaNormalRELATORIO.OperacaodaEmissao = "ANULAÇÃO"
                ObjetoPadraoVendaNormalRELATORIO.TituloDaOperacao = "Documento de origem:"

                ' A TipoDeNota of "PARCIAL" (any case) rectifies. Any other value, including an
                ' empty one, annuls. The chosen verb goes into the narrative at 423.
                If UCase(objVenda.TipoDeNota) = "PARCIAL" Then


                    What_is_to_do = "rectificar"
                    ObjetoPadraoVendaNormalRELATORIO.OperacaodaEmissao = "RECTIFICAÇÃO"
                    ObjetoPadraoVendaNormalRELATORIO.TituloDaOperacao = "Documento de Origem:"
                End If


                ' Via50 is an Integer, and Left works on its decimal text, so any via whose first
                ' digit is 2 (2, 20, 25) counts as a second via. A Numero_da_via50 of 1 gives the
                ' original wording; any other value gives the duplicate wording.
                If Left(Via50, 1) = "2" And Motrar_Expressao_de_segunda_via50 = True Then

                    ' Example: Via50 of 2 with the flag on and Numero_da_via50 of 1 gives "2ª Via
                    ' (Em conformidade com o original)". A Numero_da_via50 of 2 gives the
                    ' Duplicado wording.
                    If Numero_da_via50 = 1 Then
                        ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "2ª Via (Em conformidade com o original)"
                    Else
                        ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "2ª Via-Duplicado (Em conformidade com o Original)"
                    End If

                Else
                    ' Example: Via50 of 1, or any via with the flag off, gives "ORIGINAL" when
                    ' Numero_da_via50 is 1 and "DUPLICADO" otherwise.
                    If Numero_da_via50 = 1 Then
                        ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "ORIGINAL"
                    Else
                        ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "DUPLICADO"
                    End If

                End If

                Dim NumeroPorExtenso3 As New NumeroPorExtenso
                Dim s9 As String
                ' Example: a partial note for origin code X with reason Y reads "...para
                ' rectificar o seguinte documento: X." followed by "MOTIVO: Y." on a second line.
                Dim s10 As String = "Servimo-nos da presente nota de Crédito para " + What_is_to_do + " o seguinte "
                Dim s11 As String = "documento: " + objVenda.CodigotraVendaOrigemAGT + "." + vbCrLf + "MOTIVO: " + objVenda.MotivoDaEmissao + "."

                s9 = s10 + s11
                ObjetoPadraoVendaNormalRELATORIO.NarrativaDaNota = s9

                ' The company details are empty strings here, so the header built at 452 shows
                ' only the labels.
                Dim Nif_Da_Empresa = ""
                Dim EnderecoDaEmpresa = ""
                Dim NomeDaEmpresa = ""
                Dim LogoDaEmpresa = ""
                Dim FotoDoFundo = ""
                Dim DadoTelefonico = ""
                Dim EmailDaEmpresa = ""
                Dim LegendaModoDeUso = ""
                Dim InfBancariaDaEmpresa = ""

                ObjetoPadraoVendaNormalRELATORIO.LegendaModoDeUso = LegendaModoDeUso
                ObjetoPadraoVendaNormalRELATORIO.NifDaEmpresa = Nif_Da_Empresa
                ObjetoPadraoVendaNormalRELATORIO.EmailDaEmpresa = EmailDaEmpresa
                ObjetoPadraoVendaNormalRELATORIO.DadoTelefonico = DadoTelefonico
                ObjetoPadraoVendaNormalRELATORIO.EnderecoDaEmpresa = EnderecoDaEmpresa
                ObjetoPadraoVendaNormalRELATORIO.NomeDaEmpresa = NomeDaEmpresa
                ObjetoPadraoVendaNormalRELATORIO.LogoDaEmpresa = LogoDaEmpresa
                ObjetoPadraoVendaNormalRELATORIO.FotoDoFundo = FotoDoFundo
                ' The first three header lines end in vbCrLf and the phone line does not, so the
                ' header has four lines and no trailing break.
                Dim LinhaNif As String = "NIF: " + ObjetoPadraoVendaNormalRELATORIO.NifDaEmpresa + vbCrLf
                Dim LinhaEnd As String = "ENDEREÇO: " + ObjetoPadraoVendaNormalRELATORIO.EnderecoDaEmpresa + vbCrLf
                Dim LinhaEmail As String = "EMAIL: " + ObjetoPadraoVendaNormalRELATORIO.EmailDaEmpresa + vbCrLf
                Dim LinhaTel As String = "TELEFONE: " + ObjetoPadraoVendaNormalRELATORIO.DadoTelefonico

                ' UCase applies to the labels and the values alike, so company data prints in
                ' capitals.
                ObjetoPadraoVendaNormalRELATORIO.CabecalhoDoRelatorio = UCase(LinhaNif + LinhaEnd + LinhaEmail + LinhaTel)

                ObjetoPadraoVendaNormalRELATORIO.InfBancariaDaEmpresa = InfBancariaDaEmpresa
                ObjetoPadraoVendaNormalRELATORIO.EstadoDoDocumento = objVenda.EstadoDoDocumento
                ObjetoPadraoVendaNormalRELATORIO.InfoAnulamento = ""
                ' Filled only when the document is marked annulled. A UsuarioUltimaModificacao of
                ' "0" prints as "Administrador"; any other value prints as it stands.
                If objVenda.EstaAnulado = True Then

                    ' EstaAnulado alone decides this. EstadoDoDocumento, copied above, is not
                    ' tested.
                    ObjetoPadraoVendaNormalRELATORIO.EstadoDeAnulado = "A"

                    Dim CodigoUsuarioQueAnulou As String = objVenda.UsuarioUltimaModificacao
                    If objVenda.UsuarioUltimaModificacao = "0" Then
                        CodigoUsuarioQueAnulou = "Administrador"

                    End If
                    ' DataUltimaModificacao is converted by
                    ' DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA before printing.
                    Dim DataQueAnulou As String = Converter.DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(objVenda.DataUltimaModificacao)

                    Dim TextDeAnulado As String = "DOCUMENTO ANULADO!" + vbCrLf + "Utilizador: " + CodigoUsuarioQueAnulou


                    Dim TextoMotivoDaAnulacao As String = vbCrLf + "Data: " + DataQueAnulou + vbCrLf + "Motivo: " + objVenda.MotivoUltimaModificacao

                    ' Example: with a user code of "0" the result has four lines: "DOCUMENTO
                    ' ANULADO!", "Utilizador: Administrador", the "Data: " line and the "Motivo: "
                    ' line.
                    ObjetoPadraoVendaNormalRELATORIO.InfoAnulamento = TextDeAnulado + TextoMotivoDaAnulacao
                End If

                ' An item that is taxed (rate above 0), or has code "IVA" or "NENHUM", shows no
                ' exemption code or reason. An untaxed item with another code keeps both.
                If ObjetoPadraoVendaNormalRELATORIO.TaxaDoImposto > 0 Or UCase(ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo) = "IVA" Or UCase(ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo) = "NENHUM" Then

                    ' Example: rate 14 with code "M04" clears both. Rate 0 with "M04" keeps the
                    ' code and the composed " [M04]" reason. Rate 0 with "nenhum" clears both,
                    ' since the match ignores case.
                    ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo = ""
                    ObjetoPadraoVendaNormalRELATORIO.MotivoIsencaoComposto = ""
                    ObjetoPadraoVendaNormalRELATORIO.MotivoIsencaoComposto = ""

                Else

                End If

                ' The client block joins a greeting line, the name in capitals, the NIF line, an
                ' optional phone line and the address. The Length checks below read
                ' TelefoneDoCliente and NifDoCliente, so neither may be Nothing.
                Dim InfCliente1 As String = "Exmo (s) Sr.(s) " + vbCrLf
                Dim InfCliente2 As String = "" + UCase(objVenda.Nome_Cliente) + vbCrLf
                Dim InfCliente3 As String = "NIF: " + objVenda.NifDoCliente
                Dim InfCliente5 As String = vbCrLf + "TEL: " + objVenda.TelefoneDoCliente
                ' A phone number shorter than 8 characters is left out of the client block.
                If objVenda.TelefoneDoCliente.Length < 8 Then
                    InfCliente5 = ""
                End If

                Dim NIF_CONSUMIDOR_FINAL As String
                NIF_CONSUMIDOR_FINAL = Navegacao.NIF_ConsumidorFinalFacturas

                Dim InformarConsumiddorFinal As Boolean
                InformarConsumiddorFinal = Navegacao.NIF_ConsumidorFinalFacturas
                ' A NIF of "VAZIO", "999999999", or fewer than 6 characters is treated as absent.
                ' Navegacao.NIF_ConsumidorFinalFacturas is read both as the text to print and as
                ' the switch deciding whether to print it.
                If UCase(objVenda.NifDoCliente) = "VAZIO" Or objVenda.NifDoCliente = "999999999" Or objVenda.NifDoCliente.Length < 6 Then

                    If InformarConsumiddorFinal = True Then
                        ' Example: a NIF of "999999999" prints "NIF: " plus the configured
                        ' final-consumer text when the switch is on, and a bare "NIF:" when it is
                        ' off.
                        InfCliente3 = "NIF: " + NIF_CONSUMIDOR_FINAL
                    Else
                        InfCliente3 = "NIF:"
                    End If
                End If

                Dim InfCliente4 As String = "xxxxxxxxxxxxxxxxxxxxxxx"
                ' The client's stored address goes through
                ' EnderecoAGT.CONVERTER_DE_XML_PARA_CABECALHO_DO_RELATORIO and sits on its own
                ' line after the NIF or phone line.
                Dim InfCliente5_end As String = vbCrLf & EnderecoAGT.CONVERTER_DE_XML_PARA_CABECALHO_DO_RELATORIO(objVenda.MoradaDoCLiente)
                ' A client named "CONSUMIDOR FINAL" (any case) replaces the NIF line chosen above
                ' and drops the address, whatever the NIF check decided.
                If UCase(objVenda.Nome_Cliente) = "CONSUMIDOR FINAL" Then
                    InfCliente3 = "NIF: Consumidor Final"
                    InfCliente5_end = ""
                End If

                ' Example: a client with a nine-digit phone and a valid NIF gets five lines:
                ' greeting, name, "NIF: ...", "TEL: ..." and the address.
                ObjetoPadraoVendaNormalRELATORIO.InfDoCliente = InfCliente1 + InfCliente2 + InfCliente3 + InfCliente5 + InfCliente5_end

                ' This short client block prints NifDoCliente as stored, without the substitutions
                ' made above.
                ObjetoPadraoVendaNormalRELATORIO.FactPeqInfDoCliente = "Cliente: " + objVenda.Nome_Cliente + vbCrLf + "NIF: " + objVenda.NifDoCliente


                ' When Mostrar_Valor_Em_Dolar50 is False, the dollar text and legend are blanked
                ' and MostrarValorEmDolar ends True. When it is True, both texts stay and
                ' MostrarValorEmDolar stays False.
                ObjetoPadraoVendaNormalRELATORIO.MostrarValorEmDolar = False
                If Mostrar_Valor_Em_Dolar50 = False Then
                    ' For a foreign-currency sale, GlobalValorLiquidoDuploTexto was already built
                    ' at 351 from the dollar text. It keeps the foreign total even after this
                    ' blanking.
                    ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = ""
                    ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTextoLegenda = ""

                    ObjetoPadraoVendaNormalRELATORIO.MostrarValorEmDolar = True
                End If

                ' Every part of the signature date comes from Now: the day is passed with length
                ' 2, the month name comes from Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO, and the
                ' year is added. Reprinting the same note on another day changes this line.
                Dim MesActual_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
                Dim DiaActual_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Month, 2)


                ' The signature date comes from Now, the moment of printing, not from the sale
                ' date.
                ObjetoPadraoVendaNormalRELATORIO.DataAssinatura = "UÍGE, AOS " & MesActual_Str & " DE " & Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month) & " DE " & Now.Year
                ObjetoPadraoVendaNormalRELATORIO.RodapeDespedida1 = "Obrigado pela vossa Prferência." + vbCrLf + "Volte sempre"


                Dim Mensagem_de_Rodape_Principal As String = ""
                Dim RodapiInf As String = ""

                ObjetoPadraoVendaNormalRELATORIO.RodapePublicidadeJALNEVAN = Navegacao.SIGE_InfoRodapeSIGE
                ' Joins QuatroDigitosDoHash and the SIGE footer text with a dash.
                ObjetoPadraoVendaNormalRELATORIO.InfoCertificadoAGT = objVenda.QuatroDigitosDoHash + "-" + Navegacao.SIGE_InfoRodapeSIGE
                ' Both names come from the sale header, so they stay the same whoever prints the
                ' note.
                ObjetoPadraoVendaNormalRELATORIO.NomeDeUsuario = objVenda.Username
                ObjetoPadraoVendaNormalRELATORIO.NomeCompletoDoUsuario = objVenda.Nome_do_Atendente
                ObjetoPadraoVendaNormalRELATORIO.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA
                ' Every line gets the fixed colour value "Red".
                ObjetoPadraoVendaNormalRELATORIO.AuxCorDoModeloDaFactura = "Red"

                ' The template name prints only while Navegacao.EstamosEmTeste is True; otherwise
                ' it is blank.
                If Navegacao.EstamosEmTeste = True Then

                    ObjetoPadraoVendaNormalRELATORIO.TextoModeloFactura = Modelo_da_factura50

                Else
                    ObjetoPadraoVendaNormalRELATORIO.TextoModeloFactura = ""
                End If
                ' With Monoregisto50 set, the list is emptied before each add, so only the last
                ' item remains. That last item is the one whose running totals cover the whole
                ' note.
                If Monoregisto50 Then
                    ' Monoregisto50 is a String, so the If converts it to Boolean. "True" or
                    ' "False" in any case and numeric text (nonzero is True) are accepted. Any
                    ' other text, including "", throws InvalidCastException.
                    ListaDeVendasMercadorias.Clear()
                End If

                ' Without Monoregisto50 the list grows by one line per row. With it, the list
                ' never holds more than one line.
                ListaDeVendasMercadorias.Add(ObjetoPadraoVendaNormalRELATORIO)


            End While

            ' Returning from inside the Try still runs the Finally, so the connection is closed
            ' before the caller receives the list.
            Return ListaDeVendasMercadorias
            Finally
                SqlConexao.Close()
            End Try


        Else

            Dim ListaDeVendasMercadorias As New List(Of NotaCreditoUniversalRELATORIO)

            ' The sample branch ignores the id and Monoregisto50, and passes the remaining
            ' arguments through unchanged.
            ListaDeVendasMercadorias = LISTAR_TODAS_CONTRA_VENDA_TESTE(Via50, Motrar_Expressao_de_segunda_via50, Modelo_da_factura50, Numero_da_via50, Mostrar_Valor_Em_Dolar50)

            Return ListaDeVendasMercadorias

        End If

    End Function

    ''' <summary>
    ''' Builds exactly one sample line from ContraVendaParaRelatorio.BUSCAR_UMA_VENDA_TESTE and
    ''' fixed item values, without reading item rows, so a layout can be previewed. It repeats the
    ''' live calculations step for step, so a change in one method has to be mirrored in the other.
    ''' </summary>
    Function LISTAR_TODAS_CONTRA_VENDA_TESTE(Via50 As Integer, Motrar_Expressao_de_segunda_via50 As Boolean, Modelo_da_factura50 As String, Numero_da_via50 As Integer, Mostrar_Valor_Em_Dolar50 As Boolean) As List(Of NotaCreditoUniversalRELATORIO)


        Dim objInfContaBancaria As New ContaBancariaINF(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim objMoeda As New Moeda(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        ' Read once. It decides whether the sample's composed reason gets the "[code]-" prefix.
        Dim MostrarIDEntreOMotivoIsencao As Boolean = Navegacao.MostrarCodigoMotivoIsencao

        Dim objVenda As New ContraVendaParaRelatorio
        ' Every header-driven field below comes from this sample header. Its values decide which
        ' currency, note-type and annulment branches the preview shows.
        objVenda = ContraVendaParaRelatorio.BUSCAR_UMA_VENDA_TESTE
        Dim Cod_da_Moesa_Padrao As String = "AOA"


        Dim ListaDeVendasMercadorias As New List(Of NotaCreditoUniversalRELATORIO)
        ' The same accumulators as the live method, used for one item only. Each therefore ends
        ' equal to that item's own figures.
        Dim ContadorDeVendas As Integer = 0
        Dim Totalgeral As Double = 0
        Dim ContadorDeVendasPagina As Integer = 0
        Dim TotalGeralSemDesconto As Double = 0
        Dim TotalGeralDaPaginasemImposto As Double = 0
        Dim GlobalDescontoDoItemAntesDoFinanceiro As Double = 0
        Dim GlobalDescontoFinanceiro As Double = objVenda.Valor_Desconto_Financeiro
        Dim GlobalDescontoTodos As Double = 0
        Dim TotalGeralDaPaginaImposttoConsumo As Double = 0
        Dim GlobalTotalGeralAntesValorPago As Double = 0
        Dim Global_valor_Antes_Adiantamento As Double = 0
        Dim Global_valor_liquido As Double = 0
        Dim Total_da_Pagina_01 As Double = 0
        Dim Total_da_Pagina_02 As Double = 0
        Dim Total_da_Pagina_03 As Double = 0

        ' The counter starts at 0, so this loop runs exactly once.
        While ContadorDeVendas < 1
            ContadorDeVendas += 1
            Dim ObjetoPadraoVendaNormalRELATORIO As New NotaCreditoUniversalRELATORIO(Navegacao.BUSCAR_STRING_DE_CONEXAO)
            ObjetoPadraoVendaNormalRELATORIO.DataDocOrigem = ""
            'Numero da nota de credito
            ObjetoPadraoVendaNormalRELATORIO.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(ContadorDeVendas, 2)
            ' The sample id is "00", which differs from the "0" that selects this method.
            ObjetoPadraoVendaNormalRELATORIO.IdContraVenda = "00"
            ObjetoPadraoVendaNormalRELATORIO.IdContraVendaAGT = objVenda.CodigoContraVendaAGT
            ObjetoPadraoVendaNormalRELATORIO.CodigoVendaOrigemAGT = objVenda.CodigotraVendaOrigemAGT

            Dim Codigo As String = "0"
            Dim CodOrig As String = "0"


            ' Sample figures: price 10000, tax 500 at rate 5, quantity 1 and no discount. They
            ' give 10500 per unit and in total with tax, and 10000 without tax.
            ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto = 10000
            ObjetoPadraoVendaNormalRELATORIO.Quantidade = 1
            ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario = 500
            ObjetoPadraoVendaNormalRELATORIO.TaxaDoImposto = 5
            ObjetoPadraoVendaNormalRELATORIO.NomeProduto = "Motinor LCD 60PL"
            ObjetoPadraoVendaNormalRELATORIO.DescontoUnitario = 0

            Dim Tempo_de_garantia As Integer = 7
            ObjetoPadraoVendaNormalRELATORIO.NomeDoMotivodeIsencao = "Nome do motivo de isenção"
            ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo = "M00"
            Dim CodigoDoImposto As String = "0"
            Dim NomeDoImposto As String = "IVA"
            Dim CodigoDaCategoriaDoImposto As String = "IVA"
            Dim CodigoVendaOrigem As String = "0"
            Dim PercentagemDeDesconto As Double = 0.0
            ' This assigns GlobalValorLiquidoTexto on the instance the method is called on, not on
            ' the sample line. The sample line's own value is set further down.
            GlobalValorLiquidoTexto = "000"


            ' With the sample figures, the item tax is 500, the discount amount is 0 and the
            ' percentage is 0.
            ObjetoPadraoVendaNormalRELATORIO.ImpostoTotal = ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario * ObjetoPadraoVendaNormalRELATORIO.Quantidade
            Dim DescontoTotal As Double = Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.DescontoUnitario * ObjetoPadraoVendaNormalRELATORIO.Quantidade, 4)
            ObjetoPadraoVendaNormalRELATORIO.DescontoComercialUnitarioPercentual = Converter.DEFINIR_PRECISAO_DECIMAL(PercentagemDeDesconto, 3)

            Dim Codigo_Motivo_Composto_S_ID As String = ""
            ' Unlike the live method, the prefix here is "[code]-", depends on
            ' Navegacao.MostrarCodigoMotivoIsencao, and leaves the product name unchanged.
            ' Example: "[M00]-Nome do motivo de isenção".
            If MostrarIDEntreOMotivoIsencao Then

                Codigo_Motivo_Composto_S_ID = "[" + ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo + "]" + "-"
            End If
            ObjetoPadraoVendaNormalRELATORIO.MotivoIsencaoComposto = Codigo_Motivo_Composto_S_ID + ObjetoPadraoVendaNormalRELATORIO.NomeDoMotivodeIsencao

            ObjetoPadraoVendaNormalRELATORIO.DescontoComercialUnitarioPercentualTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.DescontoComercialUnitarioPercentual, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.CodigoDaMoeda = objVenda.CodigoDaMoedaDoDocumento

            ObjetoPadraoVendaNormalRELATORIO.NomeCliente = objVenda.Nome_Cliente
            ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto - ObjetoPadraoVendaNormalRELATORIO.DescontoUnitario
            ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto + ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario

            ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemDesconto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto * ObjetoPadraoVendaNormalRELATORIO.Quantidade

            ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto * ObjetoPadraoVendaNormalRELATORIO.Quantidade
            ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto = ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImposto * ObjetoPadraoVendaNormalRELATORIO.Quantidade


            ObjetoPadraoVendaNormalRELATORIO.DataEmissaDaNota = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(objVenda.DataVenda)
            Dim HoraVenda_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(objVenda.Hora_Venda, 2)
            Dim MinutoVenda_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(objVenda.Minuto_Venda, 2)
            Dim SegundoVenda_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(objVenda.Segundo_Venda, 2)

            ObjetoPadraoVendaNormalRELATORIO.HoraEmissaDaNota = HoraVenda_Str + ":" + MinutoVenda_Str + ":" + SegundoVenda_Str
            ObjetoPadraoVendaNormalRELATORIO.DataHoraEmissaDaNota = ObjetoPadraoVendaNormalRELATORIO.DataEmissaDaNota + " " + ObjetoPadraoVendaNormalRELATORIO.HoraEmissaDaNota
            ' Totalgeral becomes 10500, so TotalFinalLiquido and TotalPorExtenso both show 10500.
            Totalgeral += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto

            Dim NumeroPorExtenso As New NumeroPorExtenso
            ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquido = Totalgeral
            ObjetoPadraoVendaNormalRELATORIO.TotalPorExtenso = NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA(Totalgeral)

            ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquidoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquido, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            Global_valor_liquido = ObjetoPadraoVendaNormalRELATORIO.TotalFinalLiquido

            ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioSemDesconto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.DescontoUnitarioTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(PercentagemDeDesconto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.TaxaDoImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.TaxaDoImposto, False, "", 4)
            ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitarioTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.ImpostoUnitario, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PrecoUnitarioComImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)

            Dim a0 As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.Quantidade, True, "Un", 4)
            ObjetoPadraoVendaNormalRELATORIO.QuantidadeTexto = a0 + ""
            ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)

            ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto = ObjetoPadraoVendaNormalRELATORIO.PercoUnitarioComDescontoSemImposto * ObjetoPadraoVendaNormalRELATORIO.Quantidade
            ' Sample sums: 10000 without discount, 10000 without tax, 0 commercial discount and
            ' 500 tax.
            TotalGeralSemDesconto += Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemDesconto, 2)
            TotalGeralDaPaginasemImposto += Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.PrecoTotalSemImposto, 2)
            GlobalDescontoDoItemAntesDoFinanceiro += Converter.DEFINIR_PRECISAO_DECIMAL(DescontoTotal, 2)
            TotalGeralDaPaginaImposttoConsumo += Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.ImpostoTotal, 2)


            GlobalDescontoTodos = GlobalDescontoDoItemAntesDoFinanceiro + GlobalDescontoFinanceiro
            ' Sample: 10000 + 500 gives 10500 before payment. The header's financial discount and
            ' advance then bring it down to the net.
            GlobalTotalGeralAntesValorPago = TotalGeralDaPaginasemImposto + TotalGeralDaPaginaImposttoConsumo
            Global_valor_Antes_Adiantamento = Converter.DEFINIR_PRECISAO_DECIMAL(GlobalTotalGeralAntesValorPago - GlobalDescontoFinanceiro, 2)

            Global_valor_liquido = Converter.DEFINIR_PRECISAO_DECIMAL(Global_valor_Antes_Adiantamento - objVenda.Valor_Adiantado, 2)

            ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar = objVenda.TaxaDeCambio
            ObjetoPadraoVendaNormalRELATORIO.CambioDoDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(objVenda.TaxaDeCambio, False, "", 4)
            If objVenda.VendaEmMoedaEstrangeira = False Then
                ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar = objMoeda.BUSCAR_TAXA_POR_CODIGO("USD")
            End If


            ' Example: a sample net of 10500 at a rate of 500 gives 21.00. The rate comes from the
            ' sample header or, for a local sale, from the stored USD rate.
            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar = Converter.DEFINIR_PRECISAO_DECIMAL(Global_valor_liquido / ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, 2)
            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, False, objVenda.CodigoDaMoedaEstrangeira, 4)

            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalSemDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalGeralSemDesconto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalComDescontoSemIcTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalGeralDaPaginasemImposto, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalComDescontoComIcTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalGeralAntesValorPago, False, objVenda.CodigoDaMoedaDoDocumento, 4)

            ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Global_valor_liquido, False, objVenda.CodigoDaMoedaDoDocumento, 4)

            ObjetoPadraoVendaNormalRELATORIO.GlobalImpostoConsumoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalGeralDaPaginaImposttoConsumo, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.GlobalDescontoFinanceiroTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalDescontoFinanceiro, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.GlobalDescontoComercialTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalDescontoDoItemAntesDoFinanceiro, False, objVenda.CodigoDaMoedaDoDocumento, 4)
            ObjetoPadraoVendaNormalRELATORIO.GlobalDescontoTodosTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalDescontoTodos, False, objVenda.CodigoDaMoedaDoDocumento, 4)

            Dim NumeroPorExtenso2 As New NumeroPorExtenso
            ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoAOA = NumeroPorExtenso2.CONVERTER_PARA_EXTENSO_AOA(Global_valor_liquido)

            ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoUSD = NumeroPorExtenso2.CONVERTER_PARA_EXTENSO_AOA_USD_EUR(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, objVenda.CodigoDaMoedaDoDocumento)

            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar = Converter.DEFINIR_PRECISAO_DECIMAL(Global_valor_liquido / ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, 2)
            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, False, objVenda.CodigoDaMoedaEstrangeira, 4)
            ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (" & objVenda.CodigoDaMoedaEstrangeira & "):"
            ObjetoPadraoVendaNormalRELATORIO.ApelidoDaMoedaPadrao = Cod_da_Moesa_Padrao

            ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoPADRAO = ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoUSD + "."
            If objVenda.VendaEmMoedaEstrangeira = False Then

                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTextoLegenda = "Contra valor (USD):"
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolar, False, "USD", 4)

                ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoPADRAO = ObjetoPadraoVendaNormalRELATORIO.GlobalPorExtensoTextoAOA + "."
                Dim TaxaaFormatada As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, True, "AOA", 4)
                Dim TaxaaFormatada2 As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, False, "", 4)
                Dim s20 As String = "1,00 USD" + " = " + TaxaaFormatada
                ObjetoPadraoVendaNormalRELATORIO.InfoMoedaAndCambio = "Moeda: " + "AOA"

                ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploTexto = ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoTexto + ""
                ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & ObjetoPadraoVendaNormalRELATORIO.ApelidoDaMoedaPadrao & "):"

            Else

                Dim TaxaaFormatada As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, True, "AOA", 4)
                Dim TaxaaFormatada2 As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.CambioDoDolar, False, "", 4)
                Dim s20 As String = "1,00 USD" + " = " + TaxaaFormatada
                ObjetoPadraoVendaNormalRELATORIO.InfoMoedaAndCambio = "Moeda: " & objVenda.CodigoDaMoedaEstrangeira + vbCrLf + "Câmbio: " + TaxaaFormatada2

                ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploTexto = ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoTexto + vbCrLf + ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto
                ObjetoPadraoVendaNormalRELATORIO.GlobalValorLiquidoDuploLegenda = "Total à pagar (" & ObjetoPadraoVendaNormalRELATORIO.ApelidoDaMoedaPadrao & "):" + vbCrLf + "Total à pagar (" & objVenda.CodigoDaMoedaEstrangeira & "):"
            End If


            ObjetoPadraoVendaNormalRELATORIO.DataDocOrigem = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(objVenda.DataDocOrigem)

            Dim Total_de_paginas_com_2_vias As Integer
            Dim Total_de_paginas_Com_3_Vias As Integer
            Dim Total_de_paginas_Sem_2_Vias_3 As Integer
            ' The limits here are 1000. With a single sample item, only page 1 gets a value.
            Total_de_paginas_com_2_vias = 1000
            Total_de_paginas_Com_3_Vias = 1000
            Total_de_paginas_Sem_2_Vias_3 = 1000


            If ContadorDeVendas <= Total_de_paginas_com_2_vias Then

                Total_da_Pagina_01 += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto
            ElseIf ContadorDeVendas > Total_de_paginas_com_2_vias And ContadorDeVendas <= Total_de_paginas_Com_3_Vias Then
                Total_da_Pagina_02 += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto

            ElseIf ContadorDeVendas > Total_de_paginas_Com_3_Vias And ContadorDeVendas <= Total_de_paginas_Sem_2_Vias_3 Then
                Total_da_Pagina_03 += ObjetoPadraoVendaNormalRELATORIO.PrecoTotalComImposto

            Else
            End If

            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1 = Converter.DEFINIR_PRECISAO_DECIMAL(Total_da_Pagina_01, 2)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2 = Converter.DEFINIR_PRECISAO_DECIMAL(Total_da_Pagina_02, 2)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3 = Converter.DEFINIR_PRECISAO_DECIMAL(Total_da_Pagina_03, 2)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte2 = Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1 + ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2, 2)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte3 = Converter.DEFINIR_PRECISAO_DECIMAL(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1 + ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2 + ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3, 2)

            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina1, False, "", 4)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina2, False, "", 4)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPagina3, False, "", 4)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte2Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte2, False, "", 4)
            ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte3Texto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjetoPadraoVendaNormalRELATORIO.UniversalTotalDaPaginaAte3, False, "", 4)

            Dim What_is_to_do As String = "anular"
            ObjetoPadraoVendaNormalRELATORIO.OperacaodaEmissao = "ANULAÇÃO"
            ObjetoPadraoVendaNormalRELATORIO.TituloDaOperacao = "Documento de origem:"

            ' The sample header's TipoDeNota chooses the annul or rectify wording in the preview,
            ' just as in the live method.
            If UCase(objVenda.TipoDeNota) = "PARCIAL" Then


                What_is_to_do = "rectificar"
                ObjetoPadraoVendaNormalRELATORIO.OperacaodaEmissao = "RECTIFICAÇÃO"
                ObjetoPadraoVendaNormalRELATORIO.TituloDaOperacao = "Documento de Origem:"
            End If


            If Left(Via50, 1) = "2" And Motrar_Expressao_de_segunda_via50 = True Then

                If Numero_da_via50 = 1 Then
                    ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "2ª Via (Em conformidade com o original)"
                Else
                    ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "2ª Via-Duplicado (Em conformidade com o Original)"
                End If

            Else
                If Numero_da_via50 = 1 Then
                    ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "ORIGINAL"
                Else
                    ObjetoPadraoVendaNormalRELATORIO.InfDe2Via = "DUPLICADO"
                End If

            End If

            Dim NumeroPorExtenso3 As New NumeroPorExtenso
            Dim s9 As String
            Dim s10 As String = "Servimo-nos da presente nota de Crédito para " + What_is_to_do + " o seguinte "
            Dim s11 As String = "documento: " + objVenda.CodigotraVendaOrigemAGT + "." + vbCrLf + "MOTIVO: " + objVenda.MotivoDaEmissao + "."

            s9 = s10 + s11
            ObjetoPadraoVendaNormalRELATORIO.NarrativaDaNota = s9


            Dim Nif_Da_Empresa = ""
            Dim EnderecoDaEmpresa = ""
            Dim NomeDaEmpresa = ""
            Dim LogoDaEmpresa = ""
            Dim FotoDoFundo = ""
            Dim DadoTelefonico = ""
            Dim EmailDaEmpresa = ""
            Dim LegendaModoDeUso = ""
            Dim InfBancariaDaEmpresa = ""

            ObjetoPadraoVendaNormalRELATORIO.LegendaModoDeUso = LegendaModoDeUso
            ObjetoPadraoVendaNormalRELATORIO.NifDaEmpresa = Nif_Da_Empresa
            ObjetoPadraoVendaNormalRELATORIO.EmailDaEmpresa = EmailDaEmpresa
            ObjetoPadraoVendaNormalRELATORIO.DadoTelefonico = DadoTelefonico
            ObjetoPadraoVendaNormalRELATORIO.EnderecoDaEmpresa = EnderecoDaEmpresa
            ObjetoPadraoVendaNormalRELATORIO.NomeDaEmpresa = NomeDaEmpresa
            ObjetoPadraoVendaNormalRELATORIO.LogoDaEmpresa = LogoDaEmpresa
            ObjetoPadraoVendaNormalRELATORIO.FotoDoFundo = FotoDoFundo
            Dim LinhaNif As String = "NIF: " + ObjetoPadraoVendaNormalRELATORIO.NifDaEmpresa + vbCrLf
            Dim LinhaEnd As String = "ENDEREÇO: " + ObjetoPadraoVendaNormalRELATORIO.EnderecoDaEmpresa + vbCrLf
            Dim LinhaEmail As String = "EMAIL: " + ObjetoPadraoVendaNormalRELATORIO.EmailDaEmpresa + vbCrLf
            Dim LinhaTel As String = "TELEFONE: " + ObjetoPadraoVendaNormalRELATORIO.DadoTelefonico

            ObjetoPadraoVendaNormalRELATORIO.CabecalhoDoRelatorio = UCase(LinhaNif + LinhaEnd + LinhaEmail + LinhaTel)

            ObjetoPadraoVendaNormalRELATORIO.InfBancariaDaEmpresa = InfBancariaDaEmpresa
            ObjetoPadraoVendaNormalRELATORIO.EstadoDoDocumento = objVenda.EstadoDoDocumento
            ObjetoPadraoVendaNormalRELATORIO.InfoAnulamento = ""
            ' The annulment block appears in the preview only when the sample header is marked
            ' annulled.
            If objVenda.EstaAnulado = True Then

                ObjetoPadraoVendaNormalRELATORIO.EstadoDeAnulado = "A"

                Dim CodigoUsuarioQueAnulou As String = objVenda.UsuarioUltimaModificacao
                If objVenda.UsuarioUltimaModificacao = "0" Then
                    CodigoUsuarioQueAnulou = "Administrador"

                End If
                Dim DataQueAnulou As String = Converter.DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(objVenda.DataUltimaModificacao)

                Dim TextDeAnulado As String = "DOCUMENTO ANULADO!" + vbCrLf + "Utilizador: " + CodigoUsuarioQueAnulou


                Dim TextoMotivoDaAnulacao As String = vbCrLf + "Data: " + DataQueAnulou + vbCrLf + "Motivo: " + objVenda.MotivoUltimaModificacao

                ObjetoPadraoVendaNormalRELATORIO.InfoAnulamento = TextDeAnulado + TextoMotivoDaAnulacao
            End If

            ' The sample rate is 5, so this always clears the sample's exemption code and reason.
            If ObjetoPadraoVendaNormalRELATORIO.TaxaDoImposto > 0 Or UCase(ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo) = "IVA" Or UCase(ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo) = "NENHUM" Then

                ObjetoPadraoVendaNormalRELATORIO.CodigoMotivo = ""
                ObjetoPadraoVendaNormalRELATORIO.MotivoIsencaoComposto = ""
                ObjetoPadraoVendaNormalRELATORIO.MotivoIsencaoComposto = ""

            Else

            End If

            Dim InfCliente1 As String = "Exmo (s) Sr.(s) " + vbCrLf
            Dim InfCliente2 As String = "" + UCase(objVenda.Nome_Cliente) + vbCrLf
            Dim InfCliente3 As String = "NIF: " + objVenda.NifDoCliente
            Dim InfCliente5 As String = vbCrLf + "TEL: " + objVenda.TelefoneDoCliente
            ' As in the live method, the sample header's TelefoneDoCliente and NifDoCliente must
            ' not be Nothing, since their Length is read.
            If objVenda.TelefoneDoCliente.Length < 8 Then
                InfCliente5 = ""
            End If

            Dim NIF_CONSUMIDOR_FINAL As String
            NIF_CONSUMIDOR_FINAL = Navegacao.NIF_ConsumidorFinalFacturas

            Dim InformarConsumiddorFinal As Boolean
            InformarConsumiddorFinal = Navegacao.NIF_ConsumidorFinalFacturas
            If UCase(objVenda.NifDoCliente) = "VAZIO" Or objVenda.NifDoCliente = "999999999" Or objVenda.NifDoCliente.Length < 6 Then

                If InformarConsumiddorFinal = True Then
                    InfCliente3 = "NIF: " + NIF_CONSUMIDOR_FINAL
                Else
                    InfCliente3 = "NIF:"
                End If
            End If

            Dim MoradaDocliente = "Cidade Modelo, Rua Principal, 100"
            ' The sample address is fixed text; the live method converts MoradaDoCLiente from XML
            ' instead.
            Dim InfCliente5_end As String = vbCrLf + "Cidade Modelo, Rua Principal, 100"
            ' A sample client named "CONSUMIDOR FINAL" also drops this fixed address.
            If UCase(objVenda.Nome_Cliente) = "CONSUMIDOR FINAL" Then
                InfCliente3 = "NIF: Consumidor Final"
                InfCliente5_end = ""
            End If

            ObjetoPadraoVendaNormalRELATORIO.InfDoCliente = InfCliente1 + InfCliente2 + InfCliente3 + InfCliente5 + InfCliente5_end

            ObjetoPadraoVendaNormalRELATORIO.FactPeqInfDoCliente = "Cliente: " + objVenda.Nome_Cliente + vbCrLf + "NIF: " + objVenda.NifDoCliente


            ObjetoPadraoVendaNormalRELATORIO.MostrarValorEmDolar = False
            ' Mostrar_Valor_Em_Dolar50 blanks the dollar text just as in the live method, so the
            ' preview can show either form.
            If Mostrar_Valor_Em_Dolar50 = False Then
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTexto = ""
                ObjetoPadraoVendaNormalRELATORIO.GlobalTotalGeralEmDolarTextoLegenda = ""

                ObjetoPadraoVendaNormalRELATORIO.MostrarValorEmDolar = True
            End If

            Dim MesActual_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Dim DiaActual_Str As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Month, 2)


            ObjetoPadraoVendaNormalRELATORIO.DataAssinatura = "UÍGE, AOS " & MesActual_Str & " DE " & Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month) & " DE " & Now.Year
            ObjetoPadraoVendaNormalRELATORIO.RodapeDespedida1 = "Obrigado pela vossa Prferência." + vbCrLf + "Volte sempre"


            Dim Mensagem_de_Rodape_Principal As String = ""
            Dim RodapiInf As String = ""

            ObjetoPadraoVendaNormalRELATORIO.RodapePublicidadeJALNEVAN = Navegacao.SIGE_InfoRodapeSIGE
            ObjetoPadraoVendaNormalRELATORIO.InfoCertificadoAGT = objVenda.QuatroDigitosDoHash + "-" + Navegacao.SIGE_InfoRodapeSIGE
            ' The sample line takes the logged-in user's name. NomeDeUsuario is left unset.
            ObjetoPadraoVendaNormalRELATORIO.NomeCompletoDoUsuario = Navegacao.UsernameLogado
            ObjetoPadraoVendaNormalRELATORIO.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA
            ObjetoPadraoVendaNormalRELATORIO.AuxCorDoModeloDaFactura = "Red"

            If Navegacao.EstamosEmTeste = True Then

                ObjetoPadraoVendaNormalRELATORIO.TextoModeloFactura = Modelo_da_factura50

            Else
                ObjetoPadraoVendaNormalRELATORIO.TextoModeloFactura = ""

            End If

            ' There is no Monoregisto check here; the list always gets exactly this one line.
            ListaDeVendasMercadorias.Add(ObjetoPadraoVendaNormalRELATORIO)

        End While


        ' Always a one-element list. Its running totals equal the sample item's own figures.
        Return ListaDeVendasMercadorias

    End Function

End Class
