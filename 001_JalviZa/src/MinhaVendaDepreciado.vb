' Loads one sale of goods by its code and exposes its data as string properties for display. The
' constructor does all the work. It reads the header row from tb03VendasMercadoria by column
' position and closes that connection. It then passes the four JSON columns and a bank JSON to
' helper objects whose strings fill the Quadro properties, and adds formatted texts, the amount in
' words, header and footer texts and a merged observation. Last, it fetches the item lines through
' LISTAR_ITENS_DA_VENDA. Shared helpers read one column, update the two observation columns, or
' choose the total label. Each database method opens its own OleDb connection from
' Navegacao.BUSCAR_STRING_DE_CONEXAO.
Imports System.Data.OleDb
Imports Torvalor.Converter
''' <summary>
''' There is no parameterless constructor, so every instance is built from one sale code and is
''' fully populated once construction returns.
''' </summary>
Public Class MinhaVendaDepreciado
    Public Property GeralNomeEmpresa As String
    ''' <summary>
    ''' Header values are declared as String but come from the reader as Object and are converted
    ''' implicitly on assignment. A NULL column therefore raises an InvalidCastException inside the
    ''' constructor.
    ''' </summary>
    Public Property CodigoVenda As String
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property PrazoEmDias As String
    Public Property Username As String
    Public Property ValorLiquidoEntregue As String
    Public Property TaxaJuros As String
    Public Property NumeroDePrestacoes As String
    Public Property EstadoDoDocumento As String
    Public Property TipoDeEmissao As String
    Public Property NifDoCliente As String
    Public Property TelefoneDoCliente As String
    Public Property CodigoDoDocumentoNoSaft As String
    Public Property NomeCompletoDoUtilizador As String
    Public Property QuatroDigitosDoHash As String
    Public Property DataEnvioDaMercadoria As String
    Public Property FormasDePagamento As String
    Public Property DataDaEntrega As String
    Public Property EnderecoDeCargaXML As String
    Public Property EnderecoDeDescargaXML As String
    Public Property MoradaDoCliente As String
    Public Property CodigoMoeda As String
    Public Property TaxaDeCambio As String
    Public Property AcordosXML As String
    Public Property CodigoActividadeEconomicaAGT As String
    Public Property LocalDeEntregaDosprodutos As String
    Public Property CodigoDaPreFactura As String
    Public Property CodigoDaPreFacturaAGT As String
    Public Property Observaca1 As String
    Public Property Observaca2 As String
    Public Property ObservacaTotal As String
    Public Property GlobalValorVendaBruta As String
    ''' <summary>
    ''' Each ...Texto property is filled near the end of the constructor by passing its raw
    ''' counterpart through COLOCAR_NO_FORMATO_CLIENTE with the same arguments.
    ''' </summary>
    Public Property GlobalValorVendaBrutaTexto As String
    Public Property GlobalValorDescontoComercial As String
    Public Property GlobalValorDescontoComercialTexto As String
    Public Property GlobalValorLiquidoSemImposto As String
    Public Property GlobalValorLiquidoSemImpostoTexto As String
    Public Property GlobalValorImpostoIva As String
    Public Property GlobalValorImpostoIvaTexto As String
    Public Property GlobalValorImpostoExtra As String
    Public Property GlobalValorImpostoExtraTexto As String
    Public Property GlobalValorImpostoTotal As String
    Public Property GlobalValorImpostoTotalTexto As String
    Public Property GlobalValorLiquidoComImposto As String
    Public Property GlobalValorLiquidoComImpostoTexto As String
    Public Property ValorAdiantado As String
    Public Property ValorAdiantadoTexto As String
    Public Property GlobalValorRetencaoNaFonte As String
    Public Property GlobalValorRetencaoNaFonteTexto As String
    Public Property GlobalValorRetencaoExtra As String
    Public Property GlobalValorRetencaoExtraTexto As String
    Public Property GlobalValorRetencaoTotal As String
    Public Property GlobalValorRetencaoTotalTexto As String
    Public Property GlobalValorDescontoFinanceiro As String
    Public Property GlobalValorDescontoFinanceiroTexto As String
    Public Property GlobalValorLiquidoPorPagar As String
    ''' <summary>
    ''' Holds the words produced by Torvalor.NumeroPorExtenso from the raw
    ''' GlobalValorLiquidoPorPagar, not from its formatted text.
    ''' </summary>
    Public Property GlobalValorLiquidoPorPagarExtenso As String
    Public Property GlobalValorLiquidoPorPagarTexto As String
    Public Property GlobalValorLiquidadoNaFactura As String
    Public Property GlobalValorLiquidadoNaFacturaTexto As String
    Public Property GlobalValorPorPagarDepois As String
    Public Property GlobalValorPorPagarDepoisTexto As String
    Public Property GlobalValorResidual As String
    Public Property GlobalValorResidualTexto As String
    Public Property AgtFoiSubmetidoNaFE As String
    Public Property AgtCodigoRequisicaoNaFE As String
    Public Property AgtNumeroFacturaNaFE As String
    ''' <summary>
    ''' ClienteCabecalho and the two Relatorio texts are built by AjudaRelatorioDepreciado. The
    ''' constructor gets the client header from CodigoCliente.
    ''' </summary>
    Public Property ClienteCabecalho As String
    Public Property RelatorioPublicidadeRelatario As String
    Public Property RelatorioInfoCertificado As String
    ''' <summary>
    ''' The constructor sets the Titulos and Valores texts to empty strings. FacturaInfoGeralTudo
    ''' receives the combined text from CRIAR_INFORMACAO_GERAL.
    ''' </summary>
    Public Property FacturaInfoGeralTitulos As String
    Public Property FacturaInfoGeralValores As String
    Public Property FacturaInfoGeralTudo As String

    ''' <summary>
    ''' Filled last in the constructor, one element per row of tb03DetalheVendaMercadorias for this
    ''' sale. When the sale has no item rows, this is an empty list.
    ''' </summary>
    Public Property Lista_de_Itens As List(Of DetalheVendaParaRelatorio)

    '<DO IMPOSTO IVA DESTA FACTURA  PRECIZO PREENCHER>
    Public Property QuadroIvaDescricoes As String
    ''' <summary>
    ''' These strings are copied as returned by FacturaIVADepreciado, which is built from the sale's
    ''' QuadroDeImpostosJSON column.
    ''' </summary>
    Public Property QuadroIvaTaxas As String
    Public Property QuadroIvaIncidencias As String
    Public Property QuadroIvaValores As String
    '</DO IMPOSTO IVA DESTA FACTURA  PRECIZO PREENCHER>

    '<DA RETENCAO DESTA FACTURA>
    Public Property QuadroIpuDescricoes As String
    ''' <summary>
    ''' These come from QuadroDeRetencoesJSON. Unlike the IVA table, the incidence and value strings
    ''' are also passed through the client formatting.
    ''' </summary>
    Public Property QuadroIpuTaxas As String
    Public Property QuadroIpuIncidencias As String
    Public Property QuadroIpuValores As String
    '</DA RETENCAO DESTA FACTURA>

    '<DA isencao DESTA FACTURA> 50
    Public Property QuadroIsencaoDescricoes As String ' 1
    ''' <summary>
    ''' These are filled from QuadroDeIsencoesJSON through FacturaIsencoesDepreciado. Each property
    ''' takes a differently named member of that helper.
    ''' </summary>
    Public Property QuadroIsencaoTaxas As String ' M01
    Public Property QuadroIsencaoIncidencias As String ' Artigo 12.º nº 1 alinea a do CIVA 
    Public Property QuadroIsencaoValores As String
    '</DA isencao DESTA FACTURA> 50

    '<QUADRO DE BANCOS DESTA FACTURA>
    Public Property QuadroBancosNumeracao As String
    ''' <summary>
    ''' The bank table does not come from the sale row. Its JSON comes from
    ''' AjudaRelatorioDepreciado.CRIAR_JSON_DE_BANCOS, the same call for every sale.
    ''' </summary>
    Public Property QuadroBancosNomes As String
    Public Property QuadroBancosContas As String
    Public Property QuadroBancosIbans As String
    '</QUADRO DE BANCOS DESTA FACTURA>

    '<FORMA DE PAGAMENTO>
    Public Property QuadroFormaPagamentoNumero As String
    ''' <summary>
    ''' These are filled from QuadroDePagamentosJSON through FacturaPagamentosDepreciado.
    ''' </summary>
    Public Property QuadroFormaPagamentoCodigo As String
    Public Property QuadroFormaPagamentoNome As String
    Public Property QuadroFormaPagamentoValor As String
    '</FORMA DE PAGAMENTO>
    Public Property TotalProdutosIsentos As Integer
    ' O Codigo Da Venda é que vai servir como identificador aqui! 
    Sub New(Codigo_da_Venda50 As String)
        TotalProdutosIsentos = 0
        Dim Ligacao As New OleDbConnection
        Dim Leitor As OleDbDataReader
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Ligacao.Open()
        Try
        ' The select list defines column positions 0 to 52, and the Item(n) reads below depend on
        ' this exact order. For example, Parte3 puts ValorAdiantado at position 9, between
        ' EstadoDoDocumento (8) and TipoDeEmissao (10). That is why Item(9) goes to
        ' ValorAdiantado, even though the properties are declared in a different order.
        Dim Parte1 As String = "CodigoVenda, CodigoCliente, NomeCliente, PrazoEmDias,"
        Dim Parte2 As String = "Username, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes,"
        Dim Parte3 As String = "EstadoDoDocumento, ValorAdiantado, TipoDeEmissao, NifDoCliente,"
        Dim Parte4 As String = "TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador,"
        Dim Parte5 As String = "QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento,"
        Dim Parte6 As String = "DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente,"
        Dim Parte7 As String = "CodigoMoeda, TaxaDeCambio, AcordosXML, CodigoActividadeEconomicaAGT,"
        Dim Parte8 As String = "LocalDeEntregaDosprodutos, CodigoDaPreFactura, CodigoDaPreFacturaAGT, Observaca1,"
        Dim Parte9 As String = "Observaca2,"
        Dim Parte9_50 As String = ""
        Dim Parte10 As String = "GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA,"
        Dim Parte11 As String = "GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte,"
        Dim Parte12 As String = "GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar,"
        Dim Parte13 As String = "GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, GlobalValorResidual, AgtFoiSubmetidoNaFE,"
        Dim Parte14 As String = "AgtCodigoRequisicaoNaFE, AgtNumeroFacturaNaFE,"
        Dim Parte15 As String = "QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON"
        ' Each part ends with a comma except Parte15, so plain concatenation yields a valid list.
        ' Parte9_50 is empty and adds nothing. A new part must keep the trailing-comma pattern and
        ' shift every later index.
        Dim ComCampos As String = Parte1 & Parte2 & Parte3 & Parte4 & Parte5 & Parte6 & Parte7 & Parte8 & Parte9 & Parte9_50 & Parte10 & Parte11 & Parte12 & Parte13 & Parte14 & Parte15
        Dim SemFiltro As String = " WHERE CodigoVenda = ?"
        Dim ComFiltro As String = "SELECT " & ComCampos & " FROM tb03VendasMercadoria" & SemFiltro & ""
        Comando.CommandText = ComFiltro
        Comando.CommandType = CommandType.Text
        ' OleDb binds parameters by position, not by name, so this value fills the single ? in the
        ' WHERE clause. A Nothing sale code becomes an empty string.
        Comando.Parameters.Add("@CodigoVenda", OleDbType.VarChar).Value = If(Codigo_da_Venda50, "")
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader
        ' The result of Read is not checked. If no sale has this code, the first Item access
        ' raises an exception from the reader.
        Leitor.Read()
        CodigoVenda = Leitor.Item(0)
        CodigoCliente = Leitor.Item(1)
        NomeCliente = Leitor.Item(2)
        PrazoEmDias = Leitor.Item(3)
        Username = Leitor.Item(4)
        ValorLiquidoEntregue = Leitor.Item(5)
        TaxaJuros = Leitor.Item(6)
        NumeroDePrestacoes = Leitor.Item(7)
        EstadoDoDocumento = Leitor.Item(8)
        ValorAdiantado = Leitor.Item(9)
        TipoDeEmissao = Leitor.Item(10)
        NifDoCliente = Leitor.Item(11)
        TelefoneDoCliente = Leitor.Item(12)
        CodigoDoDocumentoNoSaft = Leitor.Item(13)
        NomeCompletoDoUtilizador = Leitor.Item(14)
        QuatroDigitosDoHash = Leitor.Item(15)
        DataEnvioDaMercadoria = Leitor.Item(16)
        FormasDePagamento = Leitor.Item(17)
        DataDaEntrega = Leitor.Item(18)
        EnderecoDeCargaXML = Leitor.Item(19)
        EnderecoDeDescargaXML = Leitor.Item(20)
        MoradaDoCliente = Leitor.Item(21)
        CodigoMoeda = Leitor.Item(22)
        TaxaDeCambio = Leitor.Item(23)
        AcordosXML = Leitor.Item(24)
        CodigoActividadeEconomicaAGT = Leitor.Item(25)
        LocalDeEntregaDosprodutos = Leitor.Item(26)
        CodigoDaPreFactura = Leitor.Item(27)
        CodigoDaPreFacturaAGT = Leitor.Item(28)
        Observaca1 = Leitor.Item(29)
        Observaca2 = Leitor.Item(30)

        GlobalValorVendaBruta = Leitor.Item(31)
        GlobalValorDescontoComercial = Leitor.Item(32)
        GlobalValorLiquidoSemImposto = Leitor.Item(33)
        GlobalValorImpostoIva = Leitor.Item(34)
        GlobalValorImpostoExtra = Leitor.Item(35)
        GlobalValorImpostoTotal = Leitor.Item(36)
        GlobalValorLiquidoComImposto = Leitor.Item(37)
        GlobalValorRetencaoNaFonte = Leitor.Item(38)

        GlobalValorRetencaoExtra = Leitor.Item(39)
        GlobalValorRetencaoTotal = Leitor.Item(40)
        GlobalValorDescontoFinanceiro = Leitor.Item(41)
        GlobalValorLiquidoPorPagar = Leitor.Item(42)
        GlobalValorLiquidadoNaFactura = Leitor.Item(43)
        GlobalValorPorPagarDepois = Leitor.Item(44)
        GlobalValorResidual = Leitor.Item(45)

        AgtFoiSubmetidoNaFE = Leitor.Item(46)

        AgtCodigoRequisicaoNaFE = Leitor.Item(47)
        AgtNumeroFacturaNaFE = Leitor.Item(48)

        ' The JSON columns stay as Object, so a DBNull value is passed to the helper constructors
        ' unchanged.
        Dim QuadroDeIvaJSON As Object
        Dim QuadroDeRetencaoJSON As Object
        Dim QuadroDeIsencaoJSON As Object
        Dim QuadroDePagamentosJSON As Object

        QuadroDeIvaJSON = Leitor.Item(49)
        QuadroDeRetencaoJSON = Leitor.Item(50)
        QuadroDeIsencaoJSON = Leitor.Item(51)
        QuadroDePagamentosJSON = Leitor.Item(52)

        ' All needed columns have already been copied, so the reader is not used after this close.
        ' The Finally block calls Close again, which has no effect on a closed OleDbConnection.
        Ligacao.Close()
        Dim QuadroDeIva As New FacturaIVADepreciado(QuadroDeIvaJSON)
        QuadroIvaDescricoes = QuadroDeIva.DescricaoIva
        QuadroIvaTaxas = QuadroDeIva.TaxaIva
        QuadroIvaIncidencias = QuadroDeIva.IncidenciaIva
        QuadroIvaValores = QuadroDeIva.ValorIva

        Dim QuadroDePagamentos As New FacturaPagamentosDepreciado(QuadroDePagamentosJSON)

        QuadroFormaPagamentoNumero = QuadroDePagamentos.Numeracao
        QuadroFormaPagamentoCodigo = QuadroDePagamentos.CodigoFormaPagamento
        QuadroFormaPagamentoNome = QuadroDePagamentos.NomeForma
        QuadroFormaPagamentoValor = QuadroDePagamentos.Valor

        Dim QuadroDeRetencao As New FacturaRetencoesDepreciado(QuadroDeRetencaoJSON)
        QuadroIpuDescricoes = QuadroDeRetencao.DescricaoIpu
        QuadroIpuTaxas = QuadroDeRetencao.TaxaIpu
        ' Only the retention incidence and value strings receive the "AOA", 4 formatting. The
        ' description and rate strings are used as returned.
        QuadroIpuIncidencias = COLOCAR_NO_FORMATO_CLIENTE(QuadroDeRetencao.IncidenciaIpu, False, "AOA", 4)
        QuadroIpuValores = COLOCAR_NO_FORMATO_CLIENTE(QuadroDeRetencao.ValorIpu, False, "AOA", 4)

        Dim QuadroDeIsencao As New FacturaIsencoesDepreciado(QuadroDeIsencaoJSON)

        QuadroIsencaoDescricoes = QuadroDeIsencao.Numeros
        QuadroIsencaoTaxas = QuadroDeIsencao.CodigosMotivo
        QuadroIsencaoIncidencias = QuadroDeIsencao.NomesMotivo
        QuadroIsencaoValores = QuadroDeIsencao.ComentariosMotivo
        ' This overwrites the zero set at the start with the count reported by the exemption
        ' helper.
        TotalProdutosIsentos = QuadroDeIsencao.TotalProdutosIsentos


        Dim QuadroDeBancoJSON As Object = AjudaRelatorioDepreciado.CRIAR_JSON_DE_BANCOS()
        Dim QuadroDeBancos As New FacturaBancosDepreciado(QuadroDeBancoJSON)

        QuadroBancosNumeracao = QuadroDeBancos.Numeros
        QuadroBancosNomes = QuadroDeBancos.CodigosNomes
        QuadroBancosContas = QuadroDeBancos.NomesContas
        QuadroBancosIbans = QuadroDeBancos.ComentariosIbans

        ' Every stored total and ValorAdiantado goes through the same formatting call. Each result
        ' is kept beside the raw value, which stays available for calculations such as the one
        ' below.
        GlobalValorVendaBrutaTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorVendaBruta, False, "AOA", 4)
        GlobalValorDescontoComercialTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorDescontoComercial, False, "AOA", 4)
        GlobalValorLiquidoSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorLiquidoSemImposto, False, "AOA", 4)
        GlobalValorImpostoIvaTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorImpostoIva, False, "AOA", 4)
        GlobalValorImpostoExtraTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorImpostoExtra, False, "AOA", 4)
        GlobalValorImpostoTotalTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorImpostoTotal, False, "AOA", 4)
        GlobalValorLiquidoComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorLiquidoComImposto, False, "AOA", 4)
        ValorAdiantadoTexto = COLOCAR_NO_FORMATO_CLIENTE(ValorAdiantado, False, "AOA", 4)
        GlobalValorRetencaoNaFonteTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorRetencaoNaFonte, False, "AOA", 4)
        GlobalValorRetencaoExtraTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorRetencaoExtra, False, "AOA", 4)
        GlobalValorRetencaoTotalTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorRetencaoTotal, False, "AOA", 4)
        GlobalValorDescontoFinanceiroTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorDescontoFinanceiro, False, "AOA", 4)
        GlobalValorLiquidoPorPagarTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorLiquidoPorPagar, False, "AOA", 4)
        GlobalValorLiquidadoNaFacturaTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorLiquidadoNaFactura, False, "AOA", 4)
        GlobalValorPorPagarDepoisTexto = COLOCAR_NO_FORMATO_CLIENTE(GlobalValorPorPagarDepois, False, "AOA", 4)

        Dim VAlor_Por_Extenso As New Torvalor.NumeroPorExtenso
        ' CDec parses the raw string with the current culture. A value that cannot be parsed
        ' raises an exception and stops construction.
        GlobalValorLiquidoPorPagarExtenso = VAlor_Por_Extenso.CONVERTER_PARA_EXTENSO_AOA(CDec(GlobalValorLiquidoPorPagar))

        ClienteCabecalho = AjudaRelatorioDepreciado.Criar_Cabecalho_do_Cliente(CodigoCliente)
        RelatorioPublicidadeRelatario = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_RODAPE_PUBLICIDADE()
        RelatorioInfoCertificado = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_DO_CERTIFICADO()
        FacturaInfoGeralTitulos = ""
        FacturaInfoGeralValores = ""
        FacturaInfoGeralTudo = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_GERAL()
        ObservacaTotal = ""


        ' "Vazio" marks an absent observation. For example, if Observaca1 is "Paid" and Observaca2
        ' is "Vazio", the result is "Paid". If both hold text, each goes on its own line with a "-
        ' " prefix. If Observaca1 is "Vazio", the result is empty even when Observaca2 has text.
        If Observaca1 <> "Vazio" And Observaca2 = "Vazio" Then
            ObservacaTotal = Observaca1
        ElseIf Observaca1 <> "Vazio" And Observaca2 <> "Vazio" Then
            ObservacaTotal = "- " & Observaca1 & vbNewLine & "- " & Observaca2
        Else
            ObservacaTotal = ""
        End If

        GeralNomeEmpresa = Navegacao.NomeEmpresa

        ' DataDaEntrega is a String converted implicitly to the Date parameter with the current
        ' culture. It becomes the base date for every item's warranty end date.
        Lista_de_Itens = LISTAR_ITENS_DA_VENDA(Codigo_da_Venda50, DataDaEntrega)
        Finally
            ' This runs whether construction succeeds or throws, so the header connection is
            ' released on every path after Open.
            Ligacao.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads every detail row for the sale on its own connection. It turns each row into a
    ''' DetalheVendaParaRelatorio with computed total, formatted texts and a warranty end date
    ''' relative to the date passed in.
    ''' </summary>
    Function LISTAR_ITENS_DA_VENDA(CodigoVenda50 As String, DataVenda50 As Date) As List(Of DetalheVendaParaRelatorio)
        Dim Ligacao As New OleDbConnection
        Dim Leitor As OleDbDataReader
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Ligacao.Open()
        Try
        ' Positions 0 to 16 here match the Item(n) reads in the loop, so any column added must
        ' keep that alignment.
        Dim ComCampos As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," &
                         "Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto," &
                         "ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo," &
                         "DescontoComercial, TempoDeGarantia, TaxaDoDesconto, TaxaRetencao," &
                         "ValorUnitarioRetencao"
        Dim SemFiltro As String = " WHERE CodigoVenda = ?"
        Dim ComFiltro As String = "SELECT " & ComCampos & " FROM tb03DetalheVendaMercadorias" & SemFiltro & ""
        Comando.CommandText = ComFiltro
        Comando.CommandType = CommandType.Text
        ' The parameter name differs from the header query, but OleDb binds by position, so it
        ' still fills the only ?.
        Comando.Parameters.Add("@CodigoFactura", OleDbType.VarChar).Value = If(CodigoVenda50, "")
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader
        Dim LISTA As New List(Of DetalheVendaParaRelatorio)
        ' Each row creates a new item object, so the list holds no shared instances. Zero rows
        ' leave the list empty.
        While Leitor.Read
            Dim Item_Venda As New DetalheVendaParaRelatorio
            Dim DesconotoComDinheiro As Double
            Dim FimGarantiaEmDias As Integer
            Dim DataFimGarantia As Date
            Item_Venda.CodigoItemVenda = Leitor.Item(0)
            Item_Venda.CodigoVenda = Leitor.Item(1)
            Item_Venda.CodigoProduto = Leitor.Item(2)
            Item_Venda.PrecoUnitario = Leitor.Item(3)
            Item_Venda.Quantidade = Leitor.Item(4)
            Item_Venda.ImpostoDeConsumo = Leitor.Item(5)
            Item_Venda.TaxaDoImpostoDeConsumo = Leitor.Item(6)
            Item_Venda.DesignacaoDoProduto = Leitor.Item(7)
            DesconotoComDinheiro = Leitor.Item(8)
            Item_Venda.NomeUnidadeProduto = Leitor.Item(9)
            Item_Venda.MotivoDaIsensao = Leitor.Item(10)
            Item_Venda.CodigoMotivo = Leitor.Item(11)
            Item_Venda.DescontoComercial = Leitor.Item(12)
            ' The warranty length in days is stored as TempoDeGarantia and also used below to
            ' compute the end date.
            FimGarantiaEmDias = Leitor.Item(13)
            Item_Venda.TempoDeGarantia = FimGarantiaEmDias
            Item_Venda.TaxaDoDesconto = Leitor.Item(14)
            Item_Venda.TaxaRetencao = Leitor.Item(15)
            Item_Venda.ValorUnitarioRetencao = Leitor.Item(16)
            ' The line total is the gross product of unit price and quantity, so 1500 × 3 gives
            ' 4500. Discount, consumption tax and retention are not subtracted here.
            Item_Venda.PrecoTotal = CDbl(Item_Venda.PrecoUnitario) * CDbl(Item_Venda.Quantidade)
            Item_Venda.DescontoComercialTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.DescontoComercial, False, "AOA", 4)
            Item_Venda.TaxaDoDescontoTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.TaxaDoDesconto, False, "AOA", 4)
            Item_Venda.PrecoUnitarioTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.PrecoUnitario, False, "AOA", 4)
            ' Quantity uses different formatting arguments (True, "Un", 1) from the amount fields,
            ' which all use False, "AOA", 4.
            Item_Venda.QuantidadeTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.Quantidade, True, "Un", 1)
            Item_Venda.ImpostoDeConsumoTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.ImpostoDeConsumo, False, "AOA", 4)
            Item_Venda.TaxaDoImpostoDeConsumoTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.TaxaDoImpostoDeConsumo, False, "AOA", 4)
            Item_Venda.PrecoTotalTexto = COLOCAR_NO_FORMATO_CLIENTE(Item_Venda.PrecoTotal, False, "AOA", 4)
            ' The end date is the supplied date moved forward by the warranty days. A warranty of
            ' 0 days gives the supplied date itself.
            DataFimGarantia = DataVenda50.AddDays(FimGarantiaEmDias)
            Item_Venda.DataFimGarantiaTexto = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataFimGarantia)
            LISTA.Add(Item_Venda)
        End While
        ' The list is returned from inside Try, and Finally closes the connection after the value
        ' is produced.
        Return LISTA
        Finally
            Ligacao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the value of one named column of the sale's header row, read through a fresh
    ''' connection.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DE_UM_ATRIBUTO_STRIN(IdVenda50 As String, NomeAtributo50 As String) As String
        Dim Ligacao As New OleDbConnection
        Dim Leitor As OleDbDataReader
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Ligacao.Open()
        Try
        Dim SemFiltro As String = " WHERE CodigoVenda = ?"
        ' The column name is placed in the SQL text as given, because identifiers cannot be bound
        ' as parameters. Callers must pass an existing column name of tb03VendasMercadoria. Only
        ' the sale code is a parameter.
        Dim ComFiltro As String = "SELECT " & NomeAtributo50 & " FROM tb03VendasMercadoria" & SemFiltro & ""
        Comando.CommandText = ComFiltro
        Comando.CommandType = CommandType.Text
        Comando.Parameters.Add("@CodigoVenda", OleDbType.VarChar).Value = If(IdVenda50, "")
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader
        ' Only the first matching row is read. With no matching row, Item(0) raises an exception.
        ' A NULL value cannot be converted to the String return type and also raises one.
        Leitor.Read()
        Return Leitor.Item(0)
        Finally
            Ligacao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Overwrites both observation columns of one sale. It reports success only when the database
    ''' says exactly one row changed.
    ''' </summary>
    Public Shared Function ACTUALIZA_VALOR_DE_UMA_VARIAVEL_STRING(IdVenda50 As String, Coment1 As String, Coment2 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Leitor As OleDbDataReader
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Ligacao.Open()
        Dim ComCampos As String = "Observaca1 = ?, Observaca2 = ?"
        Dim SemFiltro As String = " WHERE CodigoVenda = ?"
        Dim ComFiltro As String = "UPDATE tb03VendasMercadoria SET " & ComCampos & SemFiltro & ""
        Comando.CommandText = ComFiltro
        Comando.CommandType = CommandType.Text
        ' The parameters are added in the same order as the three ? placeholders: Observaca1,
        ' Observaca2, then the sale code. Nothing values are stored as empty strings.
        Comando.Parameters.Add("@Observaca1", OleDbType.VarChar).Value = If(Coment1, "")
        Comando.Parameters.Add("@Observaca2", OleDbType.VarChar).Value = If(Coment2, "")
        Comando.Parameters.Add("@CodigoVenda", OleDbType.VarChar).Value = If(IdVenda50, "")
        Comando.Connection = Ligacao
        ' The UPDATE runs through ExecuteReader, and RecordsAffected then gives the number of rows
        ' it changed.
        Leitor = Comando.ExecuteReader
        Dim Resultado As Integer = Leitor.RecordsAffected
        Ligacao.Close()
        ' An unknown sale code changes 0 rows and returns False. Several rows sharing the code
        ' would also return False, even though they were all updated.
        If Resultado = 1 Then ' SE SÓ RETORNOU UMA COISA 
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The check ignores case, so "fr" and "FR" both give "Total pago". Any other value, including
    ''' "FT", an empty string or Nothing, keeps "Total à pagar".
    ''' </summary>
    Public Shared Function BUSCAR_EXPRESSAO(TipoDeDoc_FT_ou_FR50 As String) As String
        Dim Resultado As String = "Total à pagar"
        If UCase(TipoDeDoc_FT_ou_FR50) = "FR" Then
            Resultado = "Total pago"
        End If
        Return Resultado
    End Function

End Class
