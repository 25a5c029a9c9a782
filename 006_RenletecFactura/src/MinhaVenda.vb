' Loads one sale and its item lines from an OLE DB database and turns them into string properties
' ready for a printed invoice report. The constructor reads a single row of tb03VendasMercadoria
' by sale code. It passes the four *JSON columns to the FacturaIVA, FacturaPagamentosDepreciado,
' FacturaRetencoes and FacturaIsencoes helpers and builds a bank table from the connection string
' alone. It then formats the global amounts into their Texto twins and calls LISTAR_ITENS_DA_VENDA
' to fill Lista_de_Itens. Each database method opens its own connection from the same connection
' string, and shared helpers read one column, rewrite the two observation columns, or pick the
' total label.
Imports System.Data.OleDb
Imports Torvalor

''' <summary>
''' An instance is only usable after the constructor has run, since every report property is filled
''' there and nowhere else in this class.
''' </summary>
Public Class MinhaVenda
    ''' <summary>
    ''' Taken from the Factura object passed to the constructor, not from the sale row.
    ''' </summary>
    Property GeralNomeEmpresa As String
    Property CodigoVenda As String
    Property CodigoCliente As String
    Property NomeCliente As String
    Property PrazoEmDias As String
    Property Username As String
    Property ValorLiquidoEntregue As String
    Property TaxaJuros As String
    Property NumeroDePrestacoes As String

    Property EstadoDoDocumento As String
    Property TipoDeEmissao As String
    Property NifDoCliente As String
    Property TelefoneDoCliente As String
    Property CodigoDoDocumentoNoSaft As String
    Property NomeCompletoDoUtilizador As String
    Property QuatroDigitosDoHash As String
    Property DataEnvioDaMercadoria As String
    Property FormasDePagamento As String
    Property DataDaEntrega As String
    Property EnderecoDeCargaXML As String
    Property EnderecoDeDescargaXML As String
    Property MoradaDoCliente As String

    Property CodigoMoeda As String
    Property TaxaDeCambio As String
    Property AcordosXML As String
    Property CodigoActividadeEconomicaAGT As String
    Property LocalDeEntregaDosprodutos As String
    Property CodigoDaPreFactura As String
    Property CodigoDaPreFacturaAGT As String

    ''' <summary>
    ''' The constructor treats the literal "Vazio" in these columns as no observation when building
    ''' ObservacaTotal.
    ''' </summary>
    Property Observaca1 As String
    Property Observaca2 As String
    Property ObservacaTotal As String


    ''' <summary>
    ''' Each Global value holds the raw column text, and its Texto partner holds the same value
    ''' after Converter.COLOCAR_NO_FORMATO_CLIENTE has formatted it.
    ''' </summary>
    Property GlobalValorVendaBruta As String
    Property GlobalValorVendaBrutaTexto As String

    Property GlobalValorDescontoComercial As String
    Property GlobalValorDescontoComercialTexto As String

    Property GlobalValorLiquidoSemImposto As String
    Property GlobalValorLiquidoSemImpostoTexto As String

    Property GlobalValorImpostoIva As String
    Property GlobalValorImpostoIvaTexto As String

    Property GlobalValorImpostoExtra As String
    Property GlobalValorImpostoExtraTexto As String

    Property GlobalValorImpostoTotal As String
    Property GlobalValorImpostoTotalTexto As String

    Property GlobalValorLiquidoComImposto As String
    Property GlobalValorLiquidoComImpostoTexto As String

    ''' <summary>
    ''' Read from column index 9 among the document fields, not from the block of Global columns,
    ''' but formatted like them.
    ''' </summary>
    Property ValorAdiantado As String
    Property ValorAdiantadoTexto As String

    Property GlobalValorRetencaoNaFonte As String
    Property GlobalValorRetencaoNaFonteTexto As String
    Property GlobalValorRetencaoExtra As String
    Property GlobalValorRetencaoExtraTexto As String
    Property GlobalValorRetencaoTotal As String
    Property GlobalValorRetencaoTotalTexto As String

    Property GlobalValorDescontoFinanceiro As String
    Property GlobalValorDescontoFinanceiroTexto As String
    Property GlobalValorLiquidoPorPagar As String
    ''' <summary>
    ''' Filled by NumeroPorExtenso from the raw GlobalValorLiquidoPorPagar string, not from its
    ''' formatted Texto version.
    ''' </summary>
    Property GlobalValorLiquidoPorPagarExtenso As String
    Property GlobalValorLiquidoPorPagarTexto As String

    Property GlobalValorLiquidadoNaFactura As String
    Property GlobalValorLiquidadoNaFacturaTexto As String
    Property GlobalValorPorPagarDepois As String
    Property GlobalValorPorPagarDepoisTexto As String

    Property GlobalValorResidual As String
    Property GlobalValorResidualTexto As String

    Property AgtFoiSubmetidoNaFE As String
    Property AgtCodigoRequisicaoNaFE As String
    Property AgtNumeroFacturaNaFE As String

    Property ClienteCabecalho As String

    Property RelatorioPublicidadeRelatario As String
    Property RelatorioInfoCertificado As String


    Property FacturaInfoGeralTitulos As String
    Property FacturaInfoGeralValores As String
    ''' <summary>
    ''' Carries the whole general-information block; Titulos and Valores are set to empty strings by
    ''' the constructor.
    ''' </summary>
    Property FacturaInfoGeralTudo As String


    ''' <summary>
    ''' Filled last in the constructor by LISTAR_ITENS_DA_VENDA, with one entry per item row of the
    ''' sale.
    ''' </summary>
    Property Lista_de_Itens As List(Of DetalheVendaParaRelatorio)
    Property QuadroIvaDescricoes As String
    Property QuadroIvaTaxas As String
    Property QuadroIvaIncidencias As String
    Property QuadroIvaValores As String
    Property QuadroIpuDescricoes As String
    Property QuadroIpuTaxas As String
    Property QuadroIpuIncidencias As String
    Property QuadroIpuValores As String
    ''' <summary>
    ''' The four Isencao properties receive numbers, reason codes, reason names and reason comments
    ''' from FacturaIsencoes, in that order, whatever their names suggest.
    ''' </summary>
    Property QuadroIsencaoDescricoes As String
    Property QuadroIsencaoTaxas As String
    Property QuadroIsencaoIncidencias As String
    Property QuadroIsencaoValores As String

    ''' <summary>
    ''' Filled from FacturaBancos, which is built from the connection string and not from any column
    ''' of the sale row.
    ''' </summary>
    Property QuadroBancosNumeracao As String
    Property QuadroBancosNomes As String
    Property QuadroBancosContas As String
    Property QuadroBancosIbans As String

    Property QuadroFormaPagamentoNumero As String
    Property QuadroFormaPagamentoCodigo As String
    Property QuadroFormaPagamentoNome As String
    Property QuadroFormaPagamentoValor As String

    ''' <summary>
    ''' Replaced by the count that FacturaIsencoes reports for this sale.
    ''' </summary>
    Property TotalProdutosIsentos As Integer

    ''' <summary>
    ''' St50 is the OLE DB connection string, Empresa50 supplies the header, company name and
    ''' employee name, and Codigo_da_Venda50 selects the sale row; any failure in a query or helper
    ''' propagates out of the constructor.
    ''' </summary>
    Sub New(ByVal St50 As String, ByVal Empresa50 As Factura, ByVal Codigo_da_Venda50 As String)

        Me.TotalProdutosIsentos = 0
        Dim cnn As New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim dr As OleDbDataReader

        cnn.ConnectionString = St50
        ' Opened before the Try, so if Open fails the exception leaves without running the Finally
        ' block.
        cnn.Open()
        Try

        ' Each fragment ends with a comma except the last, so joining them yields a valid column
        ' list; the empty listaAtributos10 adds nothing, and this order fixes the reader indices 0
        ' to 53 used below.
        Dim listaAtributos1 As String = "CodigoVenda, CodigoCliente, NomeCliente, PrazoEmDias,"
        Dim listaAtributos2 As String = "Username, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes,"
        Dim listaAtributos3 As String = "EstadoDoDocumento, ValorAdiantado, TipoDeEmissao, NifDoCliente,"
        Dim listaAtributos4 As String = "TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador,"
        Dim listaAtributos5 As String = "QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento,"
        Dim listaAtributos6 As String = "DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente,"
        Dim listaAtributos7 As String = "CodigoMoeda, TaxaDeCambio, AcordosXML, CodigoActividadeEconomicaAGT,"
        Dim listaAtributos8 As String = "LocalDeEntregaDosprodutos, CodigoDaPreFactura, CodigoDaPreFacturaAGT, Observaca1,"
        Dim listaAtributos9 As String = "Observaca2,"
        Dim listaAtributos10 As String = ""
        Dim listaAtributos11 As String = "GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA,"
        Dim listaAtributos12 As String = "GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte,"
        Dim listaAtributos13 As String = "GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar,"
        Dim listaAtributos14 As String = "GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, GlobalValorResidual, AgtFoiSubmetidoNaFE,"
        Dim listaAtributos15 As String = "AgtCodigoRequisicaoNaFE, AgtNumeroFacturaNaFE,"

        Dim listaAtributos16 As String = "QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON, DataRegistoDiario"

        Dim ListaAtributos As String = listaAtributos1 & listaAtributos2 & listaAtributos3 & listaAtributos4 & listaAtributos5 & listaAtributos6 & listaAtributos7 & listaAtributos8 & listaAtributos9 & listaAtributos10 & listaAtributos11 & listaAtributos12 & listaAtributos13 & listaAtributos14 & listaAtributos15 & listaAtributos16
        Dim Where As String = " WHERE CodigoVenda = ?"

        Dim sql As String = "SELECT " & ListaAtributos & " FROM tb03VendasMercadoria" & Where & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        ' OLE DB binds "?" placeholders by position, so the parameter name is not used; a Nothing
        ' sale code is sent as an empty string.
        cmd.Parameters.AddWithValue("@CodigoVenda", If(Codigo_da_Venda50, ""))
        cmd.Connection = cnn

        dr = cmd.ExecuteReader

        ' Only the first matching row is used; if no row matches, Read returns False and the
        ' following Item calls raise an exception.
        dr.Read()

        ' Each index must match the position in the SELECT list, and the implicit Object to String
        ' conversion throws if a column holds DBNull.
        Me.CodigoVenda = dr.Item(0)
        Me.CodigoCliente = dr.Item(1)
        Me.NomeCliente = dr.Item(2)
        Me.PrazoEmDias = dr.Item(3)
        Me.Username = dr.Item(4)
        Me.ValorLiquidoEntregue = dr.Item(5)
        Me.TaxaJuros = dr.Item(6)
        Me.NumeroDePrestacoes = dr.Item(7)
        Me.EstadoDoDocumento = dr.Item(8)
        ' Index 9 is ValorAdiantado because listaAtributos3 places it between EstadoDoDocumento
        ' and TipoDeEmissao.
        Me.ValorAdiantado = dr.Item(9)
        Me.TipoDeEmissao = dr.Item(10)
        Me.NifDoCliente = dr.Item(11)
        Me.TelefoneDoCliente = dr.Item(12)
        Me.CodigoDoDocumentoNoSaft = dr.Item(13)
        Me.NomeCompletoDoUtilizador = dr.Item(14)
        Me.QuatroDigitosDoHash = dr.Item(15)
        Me.DataEnvioDaMercadoria = dr.Item(16)
        Me.FormasDePagamento = dr.Item(17)
        Me.DataDaEntrega = dr.Item(18)
        Me.EnderecoDeCargaXML = dr.Item(19)
        Me.EnderecoDeDescargaXML = dr.Item(20)
        Me.MoradaDoCliente = dr.Item(21)
        Me.CodigoMoeda = dr.Item(22)
        Me.TaxaDeCambio = dr.Item(23)
        Me.AcordosXML = dr.Item(24)
        Me.CodigoActividadeEconomicaAGT = dr.Item(25)
        Me.LocalDeEntregaDosprodutos = dr.Item(26)
        Me.CodigoDaPreFactura = dr.Item(27)
        Me.CodigoDaPreFacturaAGT = dr.Item(28)
        Me.Observaca1 = dr.Item(29)
        Me.Observaca2 = dr.Item(30)
        Me.GlobalValorVendaBruta = dr.Item(31)
        Me.GlobalValorDescontoComercial = dr.Item(32)
        Me.GlobalValorLiquidoSemImposto = dr.Item(33)
        Me.GlobalValorImpostoIva = dr.Item(34)
        Me.GlobalValorImpostoExtra = dr.Item(35)
        Me.GlobalValorImpostoTotal = dr.Item(36)
        Me.GlobalValorLiquidoComImposto = dr.Item(37)
        Me.GlobalValorRetencaoNaFonte = dr.Item(38)
        Me.GlobalValorRetencaoExtra = dr.Item(39)
        Me.GlobalValorRetencaoTotal = dr.Item(40)
        Me.GlobalValorDescontoFinanceiro = dr.Item(41)
        Me.GlobalValorLiquidoPorPagar = dr.Item(42)
        Me.GlobalValorLiquidadoNaFactura = dr.Item(43)
        Me.GlobalValorPorPagarDepois = dr.Item(44)
        Me.GlobalValorResidual = dr.Item(45)
        Me.AgtFoiSubmetidoNaFE = dr.Item(46)
        Me.AgtCodigoRequisicaoNaFE = dr.Item(47)
        Me.AgtNumeroFacturaNaFE = dr.Item(48)

        ' Kept as Object and handed unchanged to the table helpers, so whatever the column holds,
        ' including DBNull, reaches them as read.
        Dim QuadroDeImpostosJSON As Object = dr.Item(49)
        Dim QuadroDeRetencoesJSON As Object = dr.Item(50)
        Dim QuadroDeIsencoesJSON As Object = dr.Item(51)

        Dim QuadroDePagamentosJSON As Object = dr.Item(52)

        ' Index 53 is DataRegistoDiario, which must hold a date for this conversion to succeed.
        Dim DataDeRegistoOriginal As Date = dr.Item(53)

        ' Fifteen days after registration, e.g. a sale registered on the 3rd of a month gives a
        ' payment limit of the 18th of that month.
        Dim DataMaximaParaPagarAPrestacao As Date = DataDeRegistoOriginal.AddDays(15)

        ' Closed here because everything after this point works from values already read, and
        ' LISTAR_ITENS_DA_VENDA opens its own connection.
        cnn.Close()

        'Parte que vai abrir o quadro de impostos 
        Dim QuadroDeIVA As New FacturaIVA(QuadroDeImpostosJSON)

        Me.QuadroIvaDescricoes = QuadroDeIVA.DescricaoIva
        Me.QuadroIvaTaxas = QuadroDeIVA.TaxaIva
        Me.QuadroIvaIncidencias = QuadroDeIVA.IncidenciaIva
        Me.QuadroIvaValores = QuadroDeIVA.ValorIva

        'Parte que vai abrir o quadro das formas de pagamento
        Dim QuadroFormasDePagamento As New FacturaPagamentosDepreciado(QuadroDePagamentosJSON)

        Me.QuadroFormaPagamentoNumero = QuadroFormasDePagamento.Numeracao
        Me.QuadroFormaPagamentoCodigo = QuadroFormasDePagamento.CodigoFormaPagamento
        Me.QuadroFormaPagamentoNome = QuadroFormasDePagamento.NomeForma
        Me.QuadroFormaPagamentoValor = QuadroFormasDePagamento.Valor

        'Parte que vai abrir o quadro de retenções 
        Dim QuadroDeRetencoes As New FacturaRetencoes(QuadroDeRetencoesJSON)

        Me.QuadroIpuDescricoes = QuadroDeRetencoes.DescricaoIpu
        Me.QuadroIpuTaxas = QuadroDeRetencoes.TaxaIpu
        Me.QuadroIpuIncidencias = QuadroDeRetencoes.IncidenciaIpu
        Me.QuadroIpuValores = QuadroDeRetencoes.ValorIpu

        'Parte que vai abrir o quadro de isenções 
        Dim QuadroDeIsencoes As New FacturaIsencoes(QuadroDeIsencoesJSON)

        Me.QuadroIsencaoDescricoes = QuadroDeIsencoes.Numeros
        Me.QuadroIsencaoTaxas = QuadroDeIsencoes.CodigosMotivo
        Me.QuadroIsencaoIncidencias = QuadroDeIsencoes.NomesMotivo
        Me.QuadroIsencaoValores = QuadroDeIsencoes.ComentariosMotivo
        ' Overwrites the zero set at the start of the constructor.
        Me.TotalProdutosIsentos = QuadroDeIsencoes.TotalProdutosIsentos

        'Parte que vai abrir o quadro dos bancos
        Dim NovoJSON As Object = AjudaRelatorio.CRIAR_JSON_DE_BANCOS(St50)
        Dim QuadroDeBancos As New FacturaBancos(NovoJSON)

        Me.QuadroBancosNumeracao = QuadroDeBancos.Numeros
        Me.QuadroBancosNomes = QuadroDeBancos.CodigosNomes
        Me.QuadroBancosContas = QuadroDeBancos.NomesContas
        Me.QuadroBancosIbans = QuadroDeBancos.ComentariosIbans

        'Valores textos que vão estar no relatório 
        Me.GlobalValorVendaBrutaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorVendaBruta, False, "AOA", 4)
        Me.GlobalValorDescontoComercialTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorDescontoComercial, False, "AOA", 4)
        Me.GlobalValorLiquidoSemImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoSemImposto, False, "AOA", 4)
        Me.GlobalValorImpostoIvaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoIva, False, "AOA", 4)
        Me.GlobalValorImpostoExtraTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoExtra, False, "AOA", 4)
        Me.GlobalValorImpostoTotalTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoTotal, False, "AOA", 4)
        Me.GlobalValorLiquidoComImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoComImposto, False, "AOA", 4)
        Me.ValorAdiantadoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.ValorAdiantado, False, "AOA", 4)
        Me.GlobalValorRetencaoNaFonteTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoNaFonte, False, "AOA", 4)
        Me.GlobalValorRetencaoExtraTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoExtra, False, "AOA", 4)
        Me.GlobalValorRetencaoTotalTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoTotal, False, "AOA", 4)
        Me.GlobalValorDescontoFinanceiroTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorDescontoFinanceiro, False, "AOA", 4)
        Me.GlobalValorLiquidoPorPagarTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoPorPagar, False, "AOA", 4)
        Me.GlobalValorLiquidadoNaFacturaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidadoNaFactura, False, "AOA", 4)
        Me.GlobalValorPorPagarDepoisTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorPorPagarDepois, False, "AOA", 4)

        'Detalhe de valor para extenso 
        Dim TrabEXto As New NumeroPorExtenso
        ' Produces the amount in words from the raw value string.
        Me.GlobalValorLiquidoPorPagarExtenso = TrabEXto.CONVERTER_PARA_EXTENSO_AOA(Me.GlobalValorLiquidoPorPagar)

        'Parte do cabeçalho ara aparecer no relatório 
        Me.ClienteCabecalho = Empresa50.CabecalhoDoCliente

        Me.RelatorioPublicidadeRelatario = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_PUBLICIDADE()

        Me.RelatorioInfoCertificado = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()

        Me.FacturaInfoGeralTitulos = ""
        Me.FacturaInfoGeralValores = ""
        ' Receives the registration date and the 15-day limit computed above, plus the emission
        ' type, the employee name from Empresa50 and the requisition code read from column 47.
        Me.FacturaInfoGeralTudo = AjudaRelatorio.CRIAR_INFORMACAO_GERAL(Me.TipoDeEmissao, DataDeRegistoOriginal, DataMaximaParaPagarAPrestacao, "AOA", Empresa50.NomeFuncionario, Me.AgtCodigoRequisicaoNaFE)

        'Parte para juntar as duas observações 
        Me.ObservacaTotal = ""

        ' With Observaca1 "Entregar de manhã" and Observaca2 "Vazio" only the first text is kept;
        ' with both filled the result is "- " & first, a new line, "- " & second; whenever
        ' Observaca1 is "Vazio" the result is empty, even if Observaca2 has text.
        If Me.Observaca1 <> "Vazio" And Me.Observaca2 = "Vazio" Then

            Me.ObservacaTotal = Me.Observaca1

        ElseIf Me.Observaca1 <> "Vazio" And Me.Observaca2 <> "Vazio" Then
            Me.ObservacaTotal = "- " & Observaca1 & vbNewLine & "- " & Observaca2

        Else
            Me.ObservacaTotal = ""
        End If

        'Nome da Empresa 
        Me.GeralNomeEmpresa = Empresa50.NomeEmpresa

        'Agora vai buscar os items 
        Me.Lista_de_Itens = LISTAR_ITENS_DA_VENDA(St50, Codigo_da_Venda50)

        Finally
            ' Runs even when a read or helper fails; closing an already closed OleDbConnection
            ' does nothing, so the earlier Close causes no error here.
            cnn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads every item row of one sale from tb03DetalheVendaMercadorias and returns them as report
    ''' objects with their formatted texts; a sale with no items gives an empty list.
    ''' </summary>
    Function LISTAR_ITENS_DA_VENDA(ByVal St50 As String, ByVal CodigoVenda50 As String) As List(Of DetalheVendaParaRelatorio)

        Dim cnn As New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim dr As OleDbDataReader

        cnn.ConnectionString = St50
        cnn.Open()
        Try

        ' Seventeen columns, read below by indices 0 to 16 in this exact order.
        Dim ListaAtributos1 As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario,"
        Dim ListaAtributos2 As String = "Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto,"
        Dim ListaAtributos3 As String = "ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo,"
        Dim ListaAtributos4 As String = "DescontoComercial, TempoDeGarantia, TaxaDoDesconto, TaxaRetencao,"
        Dim ListaAtributos5 As String = "ValorUnitarioRetencao"
        Dim ListaAtributos As String = ListaAtributos1 & ListaAtributos2 & ListaAtributos3 & ListaAtributos4 & ListaAtributos5
        Dim Where As String = " WHERE CodigoVenda = ?"

        Dim sql As String = "SELECT " & ListaAtributos & " FROM tb03DetalheVendaMercadorias" & Where & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        ' Same positional binding as the header query; a Nothing code is sent as an empty string.
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        cmd.Connection = cnn

        dr = cmd.ExecuteReader

        Dim Lista_de_Itens_Para_Relatorio As List(Of DetalheVendaParaRelatorio) = New List(Of DetalheVendaParaRelatorio)
        Dim Item_da_VendaRelatorio = New DetalheVendaParaRelatorio

        Dim ValorDeDesconto As Double

        ' One loop pass per item row; the reader yields them in whatever order the database
        ' returns, as no ORDER BY is given.
        While dr.Read

            ' Each assignment converts the Object from the reader into the type of the matching
            ' property of DetalheVendaParaRelatorio, and a DBNull value makes that conversion
            ' fail.
            Item_da_VendaRelatorio.CodigoItemVenda = dr.Item(0)
            Item_da_VendaRelatorio.CodigoVenda = dr.Item(1)
            Item_da_VendaRelatorio.CodigoProduto = dr.Item(2)
            Item_da_VendaRelatorio.PrecoUnitario = dr.Item(3)
            Item_da_VendaRelatorio.Quantidade = dr.Item(4)
            Item_da_VendaRelatorio.ImpostoDeConsumo = dr.Item(5)
            Item_da_VendaRelatorio.TaxaDoImpostoDeConsumo = dr.Item(6)
            Item_da_VendaRelatorio.DesignacaoDoProduto = dr.Item(7)

            ValorDeDesconto = dr.Item(8)
            Item_da_VendaRelatorio.NomeUnidadeProduto = dr.Item(9)
            Item_da_VendaRelatorio.MotivoDaIsensao = dr.Item(10)
            Item_da_VendaRelatorio.CodigoMotivo = dr.Item(11)
            Item_da_VendaRelatorio.DescontoComercial = dr.Item(12)
            Item_da_VendaRelatorio.TempoDeGarantia = dr.Item(13)
            Item_da_VendaRelatorio.TaxaDoDesconto = dr.Item(14)
            Item_da_VendaRelatorio.TaxaRetencao = dr.Item(15)
            Item_da_VendaRelatorio.ValorUnitarioRetencao = dr.Item(16)
            ' Computed here rather than read from the table, e.g. PrecoUnitario 1500 and
            ' Quantidade 2 give PrecoTotal 3000.
            Item_da_VendaRelatorio.PrecoTotal = Item_da_VendaRelatorio.PrecoUnitario * Item_da_VendaRelatorio.Quantidade

            'Só para a classe produto de relatório 

            Item_da_VendaRelatorio.DescontoComercialTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.DescontoComercial, False, "AOA", 4)
            Item_da_VendaRelatorio.TaxaDoDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.TaxaDoDesconto, False, "AOA", 4)
            Item_da_VendaRelatorio.PrecoUnitarioTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.PrecoUnitario, False, "AOA", 4)
            ' Quantity is the only value formatted with True, "Un" and 1 instead of False, "AOA"
            ' and 4.
            Item_da_VendaRelatorio.QuantidadeTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.Quantidade, True, "Un", 1)
            Item_da_VendaRelatorio.ImpostoDeConsumoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.ImpostoDeConsumo, False, "AOA", 4)
            Item_da_VendaRelatorio.TaxaDoImpostoDeConsumoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.TaxaDoImpostoDeConsumo, False, "AOA", 4)
            Item_da_VendaRelatorio.PrecoTotalTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Item_da_VendaRelatorio.PrecoTotal, False, "AOA", 4)

            Lista_de_Itens_Para_Relatorio.Add(Item_da_VendaRelatorio)

            ' A new object is needed after each Add; reusing the same instance would make every
            ' list entry point to the last row read.
            Item_da_VendaRelatorio = New DetalheVendaParaRelatorio()

        End While


        cnn.Close()

        ' The Finally block still runs after this Return.
        Return Lista_de_Itens_Para_Relatorio
        Finally
            cnn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Reads a single column of one sale and returns it as a String; NomeAtributo50 is written into
    ''' the SQL text as is, so it must name a column of tb03VendasMercadoria, while only the sale
    ''' code is bound as a parameter.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DE_UM_ATRIBUTO_STRIN(ByVal St50 As String, ByVal IdVenda50 As String, ByVal NomeAtributo50 As String) As String

        Dim cnn As New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim dr As OleDbDataReader

        cnn.ConnectionString = St50
        cnn.Open()
        Try
        Dim Where As String = " WHERE CodigoVenda = ?"
        Dim sql As String = "SELECT " & NomeAtributo50 & " FROM tb03VendasMercadoria" & Where & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        cmd.Connection = cnn

        dr = cmd.ExecuteReader

        ' If no sale matches, Read returns False and the Item call below throws; if the column
        ' holds DBNull, the String conversion throws.
        dr.Read()

        Dim ValorString As String = dr.Item(0)

        cnn.Close()

        Return ValorString
        Finally
            cnn.Close()
        End Try


    End Function

    ''' <summary>
    ''' Overwrites both observation columns of one sale with Coment1 and Coment2, turning Nothing
    ''' into empty strings, and reports whether exactly one row changed.
    ''' </summary>
    Public Shared Function ACTUALIZA_VALOR_DE_UMA_VARIAVEL_STRING(ByVal St50 As String, ByVal IdVenda50 As String, ByVal Coment1 As String, ByVal Coment2 As String) As Boolean

        Dim cnn As New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim dr As OleDbDataReader

        cnn.ConnectionString = St50
        cnn.Open()
        Try

        ' The parameters are added below in this same order, Observaca1, Observaca2 and then the
        ' sale code, because OLE DB binds the "?" placeholders by position.
        Dim AtributoMudar1 As String = "Observaca1 = ?, "
        Dim AtributoMudar2 As String = "Observaca2 = ?"

        Dim Atributos As String = AtributoMudar1 & AtributoMudar2
        Dim Where As String = " WHERE CodigoVenda = ?"
        Dim sql As String = "UPDATE tb03VendasMercadoria SET " & Atributos & Where & ""

        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@Observaca1", If(Coment1, ""))
        cmd.Parameters.AddWithValue("@Observaca2", If(Coment2, ""))
        cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        cmd.Connection = cnn

        ' ExecuteReader runs the UPDATE; it returns no rows, and only RecordsAffected is read from
        ' it.
        dr = cmd.ExecuteReader

        ' RecordsAffected gives the number of rows the UPDATE changed.
        Dim Resposta As Integer = dr.RecordsAffected

        cnn.Close()

        ' True only for exactly one changed row; zero rows, when no sale has that code, or several
        ' rows with the same code both give False.
        If Resposta = 1 Then

            Return True

        Else
            Return False

        End If
        Finally
            cnn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the label for the report total: "Total pago" when the document type is FR in any
    ''' letter case, otherwise "Total à pagar".
    ''' </summary>
    Public Shared Function BUSCAR_EXPRESSAO(ByVal TipoDeDoc_FT_ou_FR50 As String) As String
        Dim Expressao As String

        Expressao = "Total à pagar"
        ' UCase makes the test case-insensitive, e.g. "fr" becomes "FR" and gives "Total pago",
        ' while "FT" or any other value keeps "Total à pagar".
        If UCase(TipoDeDoc_FT_ou_FR50) = "FR" Then
            Expressao = "Total pago"
        End If

        Return Expressao
    End Function

End Class
