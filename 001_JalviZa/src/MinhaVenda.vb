' Builds the printable data of one sales invoice as a flat set of properties plus a list of line
' items for a report. One constructor takes the sale as JSON and fills everything from the
' deserialised document. The other reads the stored sale row, its tax, withholding, exemption and
' payment JSON columns and its item rows through OleDb, and takes company and client header texts
' from a Factura object. Both follow the same sequence: copy raw values, build the tax, payment,
' withholding, exemption and bank tables, format the totals as text, choose the total's label and
' words by document type and currency, and build the items last. Two shared functions read one
' column of a sale, or update its two observation fields, by sale code.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
''' <summary>
''' Holds data only. The constructors do all the work, and a report reads the public properties,
''' most of them text already formatted for printing.
''' </summary>
Public Class MinhaVenda
    ''' <summary>
    ''' Endereco50 replaces the client's address on the printed client header; the default "Vazio",
    ''' in any letter case, keeps the address stored in the JSON. The JSON must carry the Empresa,
    ''' Cliente, InformacaoGeral and TotaisDocumento sections, because each is dereferenced
    ''' directly.
    ''' </summary>
    Public Sub New(FacturaJSON50 As String, Optional Endereco50 As String = "Vazio")
        Dim NovaVenda As New AgDocumento
        ' Every later value comes from this deserialised document; this path touches no database.
        NovaVenda = AgDocumento.CONVERTER_DE_JSON_PARA_DOCUMENTO11(FacturaJSON50)
        Dim NomeEmpresa As String = NovaVenda.Empresa.NomeEmpresa
        Dim NifEmpresa As String = NovaVenda.Empresa.NifEmpresa
        Dim EnderecoEmpresa As String = NovaVenda.Empresa.EnderecoEmpresa
        Dim PaisEmpresa As String = NovaVenda.Empresa.PaisEmpresa
        Dim Provinciaempresa As String = NovaVenda.Empresa.ProvinciaEmpresa
        Dim TelefoneEmpresa As String = NovaVenda.Empresa.TefoneEmpresa
        Dim TelefoneEmpresa22 As String = NovaVenda.Empresa.TefoneEmpresa
        Dim EmailEmpresa As String = NovaVenda.Empresa.EmailEmpresa
        ' The company name is not passed into this header; it goes separately into
        ' GeralNomeEmpresa near the end of the constructor.
        Dim CabecalhoEmpresa2 As String = Factura.CRIAR_CABECALHO_DA_EMPRESA(NifEmpresa, TelefoneEmpresa, EmailEmpresa, PaisEmpresa, Provinciaempresa, EnderecoEmpresa)
        Me.CabecalhoEmpresa = CabecalhoEmpresa2

        ' CodigoVenda has to be set here first, because AgtNumeroFacturaNaFE copies it further
        ' down.
        Me.CodigoVenda = NovaVenda.CodigoDocumento
        Me.CodigoCliente = NovaVenda.Cliente.CodigoCliente
        Me.NomeCliente = NovaVenda.Cliente.NomeCliente
        Me.PrazoEmDias = NovaVenda.InformacaoGeral.PrazoEmDias
        Me.Username = NovaVenda.InformacaoGeral.Username
        Me.ValorLiquidoEntregue = "777777777777777"
        Me.TaxaJuros = NovaVenda.InformacaoGeral.TaxaDeJuros
        Me.NumeroDePrestacoes = NovaVenda.InformacaoGeral.NumeroPrestacoes
        Me.EstadoDoDocumento = NovaVenda.EstadoDocumentoAGT
        Me.ValorAdiantado = NovaVenda.TotaisDocumento.Adiantamentos
        Me.TipoDeEmissao = NovaVenda.CodigoTipoDocumento
        Me.NifDoCliente = NovaVenda.Cliente.NifCliente
        Me.TelefoneDoCliente = NovaVenda.Cliente.TelefoneCliente
        Me.CodigoDoDocumentoNoSaft = NovaVenda.CodigoDocumentoAGT
        Me.NomeCompletoDoUtilizador = NovaVenda.InformacaoGeral.NomeUtilizador
        Me.QuatroDigitosDoHash = 7777777
        Me.DataEnvioDaMercadoria = NovaVenda.InformacaoGeral.DataEnvio
        Me.FormasDePagamento = 7777777777
        ' In this path the delivery date is the same DataEnvio value as the shipping date above,
        ' so NotasDataEntrega and the signature date both follow the shipping date.
        Me.DataDaEntrega = NovaVenda.InformacaoGeral.DataEnvio
        Me.EnderecoDeCargaXML = 7777777
        Me.EnderecoDeDescargaXML = NovaVenda.EnderecoEntrega
        Me.MoradaDaNossaLoja = NovaVenda.EnderecoEntrega
        Me.MoradaDoCliente = NovaVenda.Cliente.EnderecoCliente
        Me.LocalDeEntregaDosprodutos = NovaVenda.EnderecoEntrega
        ' CodigoMoeda must be in place before the foreign-currency caption, the foreign amount's
        ' formatting and the currency branch below, all of which read it.
        Me.CodigoMoeda = NovaVenda.InformacaoGeral.CodigoMoeda
        Me.TaxaDeCambio = NovaVenda.InformacaoGeral.TaxaDeCambioMoeda
        Me.AcordosXML = 777777
        Me.CodigoActividadeEconomicaAGT = 77777
        Me.CodigoDaPreFactura = 7777777
        Me.CodigoDaPreFacturaAGT = 777777
        Me.Observaca1 = NovaVenda.InformacaoGeral.Comentario1
        Me.Observaca2 = NovaVenda.InformacaoGeral.Comentario2
        Me.GlobalValorVendaBruta = NovaVenda.TotaisDocumento.GlobalValorVendaBruta
        Me.GlobalValorDescontoComercial = NovaVenda.TotaisDocumento.GlobalValorDescontoComercial
        Me.GlobalValorLiquidoSemImposto = NovaVenda.TotaisDocumento.GlobalValorLiquidoSemImposto
        Me.GlobalValorImpostoIva = NovaVenda.TotaisDocumento.GlobalValorImpostoIva
        Me.GlobalValorImpostoExtra = NovaVenda.TotaisDocumento.GlobalValorImpostoExtra
        Me.GlobalValorImpostoTotal = NovaVenda.TotaisDocumento.GlobalValorImpostoTotal
        Me.GlobalValorLiquidoComImposto = NovaVenda.TotaisDocumento.GlobalValorLiquidoComImposto
        Me.GlobalValorRetencaoNaFonte = NovaVenda.TotaisDocumento.GlobalValorRetencaoNaFonte
        Me.GlobalValorRetencaoExtra = NovaVenda.TotaisDocumento.GlobalValorRetencaoExtra
        Me.GlobalValorRetencaoTotal = NovaVenda.TotaisDocumento.GlobalValorRetencaoTotal
        Me.GlobalValorDescontoFinanceiro = NovaVenda.TotaisDocumento.GlobalValorDescontoFinanceiro
        Me.GlobalValorLiquidoPorPagar = NovaVenda.TotaisDocumento.GlobalValorLiquidoPorPagar
        Me.GlobalValorLiquidadoNaFactura = NovaVenda.TotaisDocumento.GlobalValorLiquidadoNaFactura
        Me.GlobalValorPorPagarDepois = NovaVenda.TotaisDocumento.GlobalValorPorPagarDepois
        Me.GlobalValorResidual = NovaVenda.TotaisDocumento.GlobalValorResidual
        Me.AgtFoiSubmetidoNaFE = NovaVenda.TotaisDocumento.GlobalValorResidual
        Me.AgtCodigoRequisicaoNaFE = NovaVenda.CodigoRequisicao
        ' Reads the property set from CodigoDocumento a few lines above, so both hold the same
        ' code.
        Me.AgtNumeroFacturaNaFE = CodigoVenda
        Me.FacturaDataVenda = NovaVenda.DataDocuemnto
        Me.FacturaDataVendaTexto = NovaVenda.DataDocuemnto
        ' The same document timestamp is rendered twice, once in the long and once in the short
        ' invoice date format.
        Me.FacturaDataHoraVendaTexto = Torvalor.Converter.DATA_NO_FORMATO_DE_FACTURA_GRANDE(NovaVenda.DataHoraDocumento)
        Me.FacturaDataHoraVendaAGTexto = Torvalor.Converter.DATA_NO_FORMATO_DE_FACTURA_PEQUENA(NovaVenda.DataHoraDocumento)
        Me.GlobalValorLiquidoPorPagarExtrangeiro = NovaVenda.TotaisDocumento.GlobalValorLiquidoPorPagarExtrangeiro
        Me.TextoNomeMoedaExtrangeira = "CONTRA VALOR (" & CodigoMoeda & ")"


        ' Each list is turned back into JSON because the table builders below take JSON input; the
        ' database constructor feeds the same builders with the stored QuadroDe...JSON columns, so
        ' both paths build the tables the same way.
        Dim Impostos As Object = AgImposto.CONVERTER_LISTA_PARA_JSON(NovaVenda.Impostos)
        Dim Retencoes As Object = AgRetencao.CONVERTER_LISTA_PARA_JSON(NovaVenda.Retencoes)
        Dim Isencoes As Object = AgMotivo.CONVERTER_LISTA_PARA_JSON(NovaVenda.MotivosIsencao)
        Dim Pagamentos As Object = AgFormaPagamento.CONVERTER_LISTA_PARA_JSON(NovaVenda.FormasdePagamento)
        Dim Bancos As Object = AgBanco.CONVERTER_LISTA_PARA_JSON(NovaVenda.CoordenadasBancarias)

        ' The due date printed in the general information block is the sale date plus 15 days; a
        ' sale dated the 10th of a month prints the 25th of that month.
        Dim DataMaisQuinzeDias As Date = Me.FacturaDataVenda.AddDays(15)
        ' Each builder takes its JSON list and exposes one text per table column, copied here into
        ' the matching Quadro properties.
        Dim FaturaIVa1 As New FacturaIVA(Impostos)
        Me.QuadroIvaDescricoes = FaturaIVa1.DescricaoIva
        Me.QuadroIvaTaxas = FaturaIVa1.TaxaIva
        Me.QuadroIvaIncidencias = FaturaIVa1.IncidenciaIva
        Me.QuadroIvaValores = FaturaIVa1.ValorIva

        Dim FaturaPagamento As New FacturaPagamentos(Pagamentos)
        Me.QuadroFormaPagamentoNumero = FaturaPagamento.Numeracao
        Me.QuadroFormaPagamentoCodigo = FaturaPagamento.CodigoFormaPagamento
        Me.QuadroFormaPagamentoNome = FaturaPagamento.NomeForma
        Me.QuadroFormaPagamentoValor = FaturaPagamento.Valores

        Dim Faturaipu As New FacturaRetencoes(Retencoes)
        Me.QuadroIpuDescricoes = Faturaipu.DescricaoIpu
        Me.QuadroIpuTaxas = Faturaipu.TaxaIpu
        Me.QuadroIpuIncidencias = Faturaipu.IncidenciaIpu
        Me.QuadroIpuValores = Faturaipu.ValorIpu

        ' The mapping is by position: numbers, reason codes, reason names and comments fill the
        ' Descricoes, Taxas, Incidencias and Valores properties in that order, and the exemption
        ' count comes from the same builder.
        Dim FaturaIsencao As New FacturaIsencoes(Isencoes)
        Me.QuadroIsencaoDescricoes = FaturaIsencao.Numeros
        Me.QuadroIsencaoTaxas = FaturaIsencao.CodigosMotivo
        Me.QuadroIsencaoIncidencias = FaturaIsencao.NomesMotivo
        Me.QuadroIsencaoValores = FaturaIsencao.ComentariosMotivo
        Me.TotalProdutosIsentos = FaturaIsencao.TotalProdutosIsentos

        Dim FacturaBanco As New FacturaBancos(Bancos)
        Me.QuadroBancosNumeracao = FacturaBanco.Numeros
        Me.QuadroBancosNomes = FacturaBanco.CodigosNomes
        Me.QuadroBancosContas = FacturaBanco.NomesContas
        Me.QuadroBancosIbans = FacturaBanco.ComentariosIbans


        ' Every total is formatted with the same arguments, the amount, False, "AOA" and 4, so any
        ' change to how AOA totals print must be made on each line; only the foreign amount below
        ' passes the sale's own currency code instead of "AOA".
        Me.GlobalValorVendaBrutaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorVendaBruta, False, "AOA", 4)
        Me.GlobalValorDescontoComercialTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorDescontoComercial, False, "AOA", 4)
        Me.GlobalValorLiquidoSemImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoSemImposto, False, "AOA", 4)
        Me.GlobalValorImpostoIvaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoIva, False, "AOA", 4)
        Me.GlobalValorImpostoExtraTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoExtra, False, "AOA", 4)
        Me.GlobalValorImpostoTotalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoTotal, False, "AOA", 4)
        Me.GlobalValorLiquidoComImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoComImposto, False, "AOA", 4)

        Me.ValorAdiantadoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.ValorAdiantado, False, "AOA", 4)
        Me.GlobalValorRetencaoNaFonteTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoNaFonte, False, "AOA", 4)
        Me.GlobalValorRetencaoExtraTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoExtra, False, "AOA", 4)
        Me.GlobalValorRetencaoTotalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoTotal, False, "AOA", 4)
        Me.GlobalValorDescontoFinanceiroTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorDescontoFinanceiro, False, "AOA", 4)
        Me.GlobalValorLiquidoPorPagarTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoPorPagar, False, "AOA", 4)
        Me.GlobalValorLiquidadoNaFacturaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidadoNaFactura, False, "AOA", 4)
        Me.GlobalValorPorPagarDepoisTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorPorPagarDepois, False, "AOA", 4)
        Me.GlobalValorLiquidoPorPagarExtrangeiroTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoPorPagarExtrangeiro, False, Me.CodigoMoeda, 4)

        Dim MEUEXTENSO As New Torvalor.NumeroPorExtenso
        ' The words are computed from the numeric Double total, not from its formatted text.
        Me.GlobalValorLiquidoPorPagarExtenso = MEUEXTENSO.CONVERTER_PARA_EXTENSO_AOA(Me.GlobalValorLiquidoPorPagar)
        Me.TextoNomeMoeda = "TOTAL À PAGAR (AOA):"
        ' The check is on the type exactly as stored, unlike BUSCAR_EXPRESSAO which upper-cases
        ' first; any other type, such as "FT", keeps the "TOTAL À PAGAR" label.
        If Me.TipoDeEmissao = "FR" Then Me.TextoNomeMoeda = "TOTAL PAGO (AOA):"


        Dim TextoContraMoeda As String = "CONTRA VALOR (" & CodigoMoeda & ")"
        ' For any currency other than AOA this block overrides the label chosen above, the FR one
        ' included, stacks the foreign amount under the AOA amount in one two-line text, and
        ' replaces the words. With CodigoMoeda "USD" the label becomes "TOTAL A PAGAR:", a line
        ' break, then "CONTRA VALOR (USD)".
        If Me.CodigoMoeda <> "AOA" Then
            Me.TextoNomeMoeda = "TOTAL A PAGAR:" & vbNewLine & TextoContraMoeda
            Me.GlobalValorLiquidoPorPagarTexto = Me.GlobalValorLiquidoPorPagarTexto & vbNewLine & Me.GlobalValorLiquidoPorPagarExtrangeiroTexto
            ' Here the words are produced from the formatted foreign text together with the
            ' currency code, not from a number.
            Me.GlobalValorLiquidoPorPagarExtenso = MEUEXTENSO.CONVERTER_PARA_EXTENSO_AOA_USD_EUR(Me.GlobalValorLiquidoPorPagarExtrangeiroTexto, Me.CodigoMoeda)
        End If
        ' The client fields are read again into locals so the address can be swapped before the
        ' header is built.
        Dim NomeCliente2 As String = NovaVenda.Cliente.NomeCliente
        Dim NifCliente2 As String = NovaVenda.Cliente.NifCliente
        Dim TelefoneCliente2 As String = NovaVenda.Cliente.TelefoneCliente
        Dim EmailCliente2 As String = NovaVenda.Cliente.EmailCliente
        Dim PaisCliente2 As String = NovaVenda.Cliente.NomePaisCliente
        Dim ProvinciaCliente2 As String = NovaVenda.Cliente.NomeProvinciaCliente
        Dim EnderecoCliente2 As String = NovaVenda.Cliente.EnderecoCliente
        ' UCase makes the sentinel check case-insensitive, so "vazio" or "VAZIO" also keep the
        ' stored address; any other text replaces it.
        If UCase(Endereco50) <> "VAZIO" Then
            EnderecoCliente2 = Endereco50
        End If
        Me.ClienteCabecalho = AjudaRelatorio.Criar_Cabecalho_do_Cliente(NomeCliente2, NifCliente2, TelefoneCliente2, EmailCliente2, PaisCliente2, ProvinciaCliente2, EnderecoCliente2)
        ' The footer and certificate texts take no arguments, so they do not depend on the sale.
        Me.RelatorioPublicidadeRelatario = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_PUBLICIDADE()
        Me.RelatorioInfoCertificado = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()
        Me.FacturaInfoGeralTitulos = ""
        Me.FacturaInfoGeralValores = ""
        ' The currency argument is fixed to "AOA" whatever CodigoMoeda holds; the dates are the
        ' sale date and the 15-day due date computed above.
        Me.FacturaInfoGeralTudo = AjudaRelatorio.CRIAR_INFORMACAO_GERAL(NovaVenda.CodigoTipoDocumento, Me.FacturaDataVenda, DataMaisQuinzeDias, "AOA", NomeCompletoDoUtilizador, Me.AgtCodigoRequisicaoNaFE)

        Me.ObservacaTotal = ""
        ' With "Vazio" meaning no text: only a first observation gives it alone; both give two
        ' lines, each prefixed "- "; a first observation of "Vazio" gives an empty result even
        ' when the second has text. Observaca1 "Frágil" with Observaca2 "Vazio" yields just
        ' "Frágil".
        If Me.Observaca1 <> "Vazio" And Me.Observaca2 = "Vazio" Then
            Me.ObservacaTotal = Me.Observaca1
        ElseIf Me.Observaca1 <> "Vazio" And Me.Observaca2 <> "Vazio" Then
            Me.ObservacaTotal = "- " & Me.Observaca1 & vbNewLine & "- " & Me.Observaca2
        Else
            Me.ObservacaTotal = ""
        End If

        ' The company name comes from the JSON here and from Empresa50 in the database
        ' constructor.
        Me.GeralNomeEmpresa = NovaVenda.Empresa.NomeEmpresa

        ' In this path the store address and the delivery place are both the JSON's
        ' EnderecoEntrega, so the narration receives the same address twice.
        Me.NarracaoFacturaDataEntrega = AjudaRelatorio.CRIA_NARRACAO_DE_ENTREGA(Me.TipoDeEmissao, Me.FacturaDataVenda, Me.DataEnvioDaMercadoria, Me.MoradaDaNossaLoja, Me.LocalDeEntregaDosprodutos)


        Me.NotasDataEntrega = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Me.DataDaEntrega)
        ' The province comes from Navegacao.NomeProvincia as it stands when the constructor runs,
        ' not from the sale.
        Me.FacturaDataAssinatura = Tempo.CRIAR_DATA_DE_ASSINATURA(Me.DataDaEntrega, Navegacao.NomeProvincia)
        ' Items are built last; CONVERTER_PRODUTOS reads only its argument, not the properties set
        ' above.
        Me.Lista_de_Itens = CONVERTER_PRODUTOS(NovaVenda.Produtos)

    End Sub

    ''' <summary>
    ''' Maps each JSON line item to one report row, keeping the input order. An empty list yields an
    ''' empty list; a Nothing list throws when the loop starts.
    ''' </summary>
    Function CONVERTER_PRODUTOS(Produtos50 As List(Of AgProdutos)) As List(Of DetalheVendaParaRelatorio)
        Dim ListaProduto As New List(Of DetalheVendaParaRelatorio)
        For Each item50 In Produtos50
            Dim SadSuas As New DetalheVendaParaRelatorio
            SadSuas.CodigoItemVenda = item50.CodigoProduto
            SadSuas.CodigoVenda = item50.CodigoProduto
            SadSuas.CodigoProduto = item50.CodigoProduto
            SadSuas.PrecoUnitario = item50.PrecoUnitario
            SadSuas.Quantidade = item50.Quantidade
            SadSuas.ImpostoDeConsumo = item50.ValorIVA
            SadSuas.TaxaDoImpostoDeConsumo = item50.TaxaIva
            SadSuas.DesignacaoDoProduto = item50.Descricao
            SadSuas.NomeUnidadeProduto = item50.NomeUnidade
            SadSuas.MotivoDaIsensao = item50.NomeMotivoIsencao
            SadSuas.CodigoMotivo = item50.CodigoMotivoIsencao
            SadSuas.DescontoComercial = item50.DescontoUnitario
            SadSuas.TempoDeGarantia = item50.TempoGarantia
            SadSuas.TaxaDoDesconto = item50.TaxaDesconto
            SadSuas.TaxaRetencao = item50.TaxaRetencao
            SadSuas.ValorUnitarioRetencao = item50.ValorRetencao
            ' The line total is unit price times quantity only, before discount, tax and
            ' withholding; a unit price of 2500 and a quantity of 3 give 7500.
            SadSuas.PrecoTotal = (SadSuas.PrecoUnitario * SadSuas.Quantidade)
            SadSuas.DescontoComercialTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.DescontoComercial, False, "AOA", 4)
            SadSuas.TaxaDoDescontoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.TaxaDoDesconto, False, "AOA", 4)
            SadSuas.PrecoUnitarioTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.PrecoUnitario, False, "AOA", 4)
            ' Quantity is the one value formatted with True, "Un" and 1 instead of the money
            ' arguments.
            SadSuas.QuantidadeTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.Quantidade, True, "Un", 1)
            SadSuas.ImpostoDeConsumoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.ImpostoDeConsumo, False, "AOA", 4)
            SadSuas.TaxaDoImpostoDeConsumoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.TaxaDoImpostoDeConsumo, False, "AOA", 4)
            SadSuas.PrecoTotalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.PrecoTotal, False, "AOA", 4)
            Dim Dia As Date = (Now.Date)
            SadSuas.DataFimGarantiaTexto = "xxxxx"
            ListaProduto.Add(SadSuas)
        Next

        Return ListaProduto
    End Function


#Region "METODO_INDEVIDO"
    ''' <summary>
    ''' Loads a stored sale by code: St50 is the connection string, Codigo_da_Venda50 selects the
    ''' row, and Empresa50 supplies the company and client headers, the store address, the employee
    ''' name and the company name. The connection opens before the Try, so a failed Open leaves
    ''' nothing to close.
    ''' </summary>
    Public Sub New(St50 As String, Empresa50 As Factura, Codigo_da_Venda50 As String)
        Dim Conx As New OleDbConnection
        Dim Comm As New OleDbCommand
        Conx.ConnectionString = St50
        Conx.Open()
        Try
        ' Column order here is the read order below: the fragments give indexes 0 to 30, then 31
        ' to 48, then 49 to 53, and inserting or removing a column shifts every later index used
        ' with Leitor.Item.
        Dim ListacampoSql As String = "CodigoVenda, CodigoCliente, NomeCliente, PrazoEmDias," _
                    & "Username, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes," _
                    & "EstadoDoDocumento, ValorAdiantado, TipoDeEmissao, NifDoCliente," _
                    & "TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador," _
                    & "QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento," _
                    & "DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente," _
                    & "CodigoMoeda, TaxaDeCambio, AcordosXML, CodigoActividadeEconomicaAGT," _
                    & "LocalDeEntregaDosprodutos, CodigoDaPreFactura, CodigoDaPreFacturaAGT, Observaca1," _
                    & "Observaca2,"
        ' Left empty, so the concatenation runs straight from Observaca2 into the totals.
        Dim ListaCampoSql2 As String = ""
        Dim ListaCampoSql3 As String = "GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA," _
                    & "GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte," _
                    & "GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar," _
                    & "GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, GlobalValorResidual, AgtFoiSubmetidoNaFE," _
                    & "AgtCodigoRequisicaoNaFE, AgtNumeroFacturaNaFE,"
        Dim ListaCampoSql4 As String = "QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON, DataRegistoDiario"
        Dim CamposSql As String = ListacampoSql & ListaCampoSql2 & ListaCampoSql3 & ListaCampoSql4
        ' OleDb binds each ? marker by position, not by the @ name given below.
        Dim CondicaoSql As String = " WHERE CodigoVenda = ?"
        Comm.CommandText = "SELECT " & CamposSql & " FROM tb03VendasMercadoria" & CondicaoSql & ""
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conx
        ' A Nothing code is sent as an empty string.
        Comm.Parameters.AddWithValue("@CodigoVenda", If(Codigo_da_Venda50, ""))
        Dim Leitor As OleDbDataReader = Comm.ExecuteReader()
        ' The constructor relies on the code existing: with no matching row the first Item read
        ' throws, and a NULL in any column read into a typed property throws too because DBNull
        ' does not convert. With several matching rows only the first is used.
        Leitor.Read()
        Me.CodigoVenda = Leitor.Item(0)
        Me.CodigoCliente = Leitor.Item(1)
        Me.NomeCliente = Leitor.Item(2)
        Me.PrazoEmDias = Leitor.Item(3)
        Me.Username = Leitor.Item(4)
        Me.ValorLiquidoEntregue = Leitor.Item(5)
        Me.TaxaJuros = Leitor.Item(6)
        Me.NumeroDePrestacoes = Leitor.Item(7)
        Me.EstadoDoDocumento = Leitor.Item(8)
        Me.ValorAdiantado = Leitor.Item(9)
        Me.TipoDeEmissao = Leitor.Item(10)
        Me.NifDoCliente = Leitor.Item(11)
        Me.TelefoneDoCliente = Leitor.Item(12)
        Me.CodigoDoDocumentoNoSaft = Leitor.Item(13)
        Me.NomeCompletoDoUtilizador = Leitor.Item(14)
        Me.QuatroDigitosDoHash = Leitor.Item(15)
        Me.DataEnvioDaMercadoria = Leitor.Item(16)
        Me.FormasDePagamento = Leitor.Item(17)
        Me.DataDaEntrega = Leitor.Item(18)
        Me.EnderecoDeCargaXML = Leitor.Item(19)
        Me.EnderecoDeDescargaXML = Leitor.Item(20)
        Me.MoradaDoCliente = Leitor.Item(21)
        Me.CodigoMoeda = Leitor.Item(22)
        Me.TaxaDeCambio = Leitor.Item(23)
        Me.AcordosXML = Leitor.Item(24)
        Me.CodigoActividadeEconomicaAGT = Leitor.Item(25)
        Me.LocalDeEntregaDosprodutos = Leitor.Item(26)
        Me.CodigoDaPreFactura = Leitor.Item(27)
        Me.CodigoDaPreFacturaAGT = Leitor.Item(28)
        Me.Observaca1 = Leitor.Item(29)
        Me.Observaca2 = Leitor.Item(30)
        ' The totals pass through DEFINIR_PRECISAO_DECIMAL with 2 before being stored, whereas the
        ' JSON path copies them as received.
        Me.GlobalValorVendaBruta = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(31), 2)
        Me.GlobalValorDescontoComercial = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(32), 2)
        Me.GlobalValorLiquidoSemImposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(33), 2)
        Me.GlobalValorImpostoIva = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(34), 2)
        Me.GlobalValorImpostoExtra = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(35), 2)
        Me.GlobalValorImpostoTotal = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(36), 2)
        Me.GlobalValorLiquidoComImposto = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(37), 2)
        Me.GlobalValorRetencaoNaFonte = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(38), 2)
        Me.GlobalValorRetencaoExtra = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(39), 2)
        Me.GlobalValorRetencaoTotal = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(40), 2)
        Me.GlobalValorDescontoFinanceiro = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(41), 2)
        Me.GlobalValorLiquidoPorPagar = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(42), 2)
        Me.GlobalValorLiquidadoNaFactura = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(43), 2)
        Me.GlobalValorPorPagarDepois = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(44), 2)
        Me.GlobalValorResidual = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(Leitor.Item(45), 2)
        Me.AgtFoiSubmetidoNaFE = Leitor.Item(46)
        Me.AgtCodigoRequisicaoNaFE = Leitor.Item(47)
        Me.AgtNumeroFacturaNaFE = Leitor.Item(48)

        ' The same column as index 53, read again by name; the sale date shown on the invoice is
        ' this registration date.
        Dim Data As Date = Leitor.Item("DataRegistoDiario")
        Me.FacturaDataVenda = Data
        Me.FacturaDataVendaTexto = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Me.FacturaDataVenda)
        ' The printed date-time comes from the shipping date column, the same column as index 16.
        Dim Data2 As Date = Leitor.Item("DataEnvioDaMercadoria")
        Me.FacturaDataHoraVendaTexto = Torvalor.Converter.DATA_NO_FORMATO_DE_FACTURA_GRANDE(Data2)
        Me.FacturaDataHoraVendaAGTexto = Torvalor.Converter.DATA_NO_FORMATO_DE_FACTURA_PEQUENA(Data2)
        ' The foreign amount is derived here: payable total divided by the exchange-rate text
        ' converted to Double, then set to 2 decimals. A total of 100000 with a rate of "800"
        ' gives 125; a rate of "0" gives an infinite quotient rather than an error, because the
        ' division is on Doubles.
        Me.GlobalValorLiquidoPorPagarExtrangeiro = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL((Me.GlobalValorLiquidoPorPagar / Me.TaxaDeCambio), 2)
        Me.TextoNomeMoedaExtrangeira = "CONTRA VALOR (" & CodigoMoeda & ")"
        ' The store address comes from Empresa50, not from the sale row.
        Me.MoradaDaNossaLoja = Empresa50.Endereco


        ' The four JSON columns stay as Object and go straight into the table builders below.
        Dim Impostos = Leitor.Item(49)
        Dim Retencoes = Leitor.Item(50)
        Dim Isencoes = Leitor.Item(51)
        Dim Pagamentos = Leitor.Item(52)
        Dim DateDaFactura As Date = Leitor.Item(53)
        Dim DataMaisQuinzeDias As Date = DateDaFactura.AddDays(15)

        ' All reader access ends here and later steps work on copied values; the Finally closes
        ' again on the error path, and Close on an already closed connection does nothing.
        Conx.Close()


        Dim FaturaIVa1 As New FacturaIVA(Impostos)
        Me.QuadroIvaDescricoes = FaturaIVa1.DescricaoIva
        Me.QuadroIvaTaxas = FaturaIVa1.TaxaIva
        Me.QuadroIvaIncidencias = FaturaIVa1.IncidenciaIva
        Me.QuadroIvaValores = FaturaIVa1.ValorIva

        Dim FaturaPagamento As New FacturaPagamentos(Pagamentos)
        Me.QuadroFormaPagamentoNumero = FaturaPagamento.Numeracao
        Me.QuadroFormaPagamentoCodigo = FaturaPagamento.CodigoFormaPagamento
        Me.QuadroFormaPagamentoNome = FaturaPagamento.NomeForma
        Me.QuadroFormaPagamentoValor = FaturaPagamento.Valores

        Dim Faturaipu As New FacturaRetencoes(Retencoes)
        Me.QuadroIpuDescricoes = Faturaipu.DescricaoIpu
        Me.QuadroIpuTaxas = Faturaipu.TaxaIpu
        Me.QuadroIpuIncidencias = Faturaipu.IncidenciaIpu
        Me.QuadroIpuValores = Faturaipu.ValorIpu

        Dim FaturaIsencao As New FacturaIsencoes(Isencoes)
        Me.QuadroIsencaoDescricoes = FaturaIsencao.Numeros
        Me.QuadroIsencaoTaxas = FaturaIsencao.CodigosMotivo
        Me.QuadroIsencaoIncidencias = FaturaIsencao.NomesMotivo
        Me.QuadroIsencaoValores = FaturaIsencao.ComentariosMotivo
        Me.TotalProdutosIsentos = FaturaIsencao.TotalProdutosIsentos

        ' Bank rows are built from St50 through AjudaRelatorio, not from a column of the sale.
        Dim ImpostoBanco As Object = AjudaRelatorio.CRIAR_JSON_DE_BANCOS(St50)
        Dim FacturaBanco As New FacturaBancos(ImpostoBanco)
        Me.QuadroBancosNumeracao = FacturaBanco.Numeros
        Me.QuadroBancosNomes = FacturaBanco.CodigosNomes
        Me.QuadroBancosContas = FacturaBanco.NomesContas
        Me.QuadroBancosIbans = FacturaBanco.ComentariosIbans


        Me.GlobalValorVendaBrutaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorVendaBruta, False, "AOA", 4)
        Me.GlobalValorDescontoComercialTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorDescontoComercial, False, "AOA", 4)
        Me.GlobalValorLiquidoSemImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoSemImposto, False, "AOA", 4)
        Me.GlobalValorImpostoIvaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoIva, False, "AOA", 4)
        Me.GlobalValorImpostoExtraTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoExtra, False, "AOA", 4)
        Me.GlobalValorImpostoTotalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorImpostoTotal, False, "AOA", 4)
        Me.GlobalValorLiquidoComImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoComImposto, False, "AOA", 4)

        Me.ValorAdiantadoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.ValorAdiantado, False, "AOA", 4)
        Me.GlobalValorRetencaoNaFonteTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoNaFonte, False, "AOA", 4)
        Me.GlobalValorRetencaoExtraTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoExtra, False, "AOA", 4)
        Me.GlobalValorRetencaoTotalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorRetencaoTotal, False, "AOA", 4)
        Me.GlobalValorDescontoFinanceiroTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorDescontoFinanceiro, False, "AOA", 4)
        Me.GlobalValorLiquidoPorPagarTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoPorPagar, False, "AOA", 4)
        Me.GlobalValorLiquidadoNaFacturaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidadoNaFactura, False, "AOA", 4)
        Me.GlobalValorPorPagarDepoisTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorPorPagarDepois, False, "AOA", 4)
        Me.GlobalValorLiquidoPorPagarExtrangeiroTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Me.GlobalValorLiquidoPorPagarExtrangeiro, False, Me.CodigoMoeda, 4)

        Dim MEUEXTENSO As New Torvalor.NumeroPorExtenso
        Me.GlobalValorLiquidoPorPagarExtenso = MEUEXTENSO.CONVERTER_PARA_EXTENSO_AOA(Me.GlobalValorLiquidoPorPagar)
        Me.TextoNomeMoeda = "TOTAL À PAGAR (AOA):"
        If Me.TipoDeEmissao = "FR" Then Me.TextoNomeMoeda = "TOTAL PAGO (AOA):"


        Dim TextoContraMoeda As String = "CONTRA VALOR (" & CodigoMoeda & ")"
        If Me.CodigoMoeda <> "AOA" Then
            Me.TextoNomeMoeda = "TOTAL A PAGAR:" & vbNewLine & TextoContraMoeda
            Me.GlobalValorLiquidoPorPagarTexto = Me.GlobalValorLiquidoPorPagarTexto & vbNewLine & Me.GlobalValorLiquidoPorPagarExtrangeiroTexto
            Me.GlobalValorLiquidoPorPagarExtenso = MEUEXTENSO.CONVERTER_PARA_EXTENSO_AOA_USD_EUR(Me.GlobalValorLiquidoPorPagarExtrangeiroTexto, Me.CodigoMoeda)
        End If
        ' Both headers arrive ready-made from Empresa50, so the client header does not use the
        ' client fields read above.
        Me.CabecalhoEmpresa = Empresa50.CabecalhoDaEmpresa
        Me.ClienteCabecalho = Empresa50.CabecalhoDoCliente
        Me.RelatorioPublicidadeRelatario = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_PUBLICIDADE()
        Me.RelatorioInfoCertificado = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()
        Me.FacturaInfoGeralTitulos = ""
        Me.FacturaInfoGeralValores = ""
        ' Uses the registration date from index 53 and Empresa50's employee name, where the JSON
        ' path uses the user's full name from the document.
        Me.FacturaInfoGeralTudo = AjudaRelatorio.CRIAR_INFORMACAO_GERAL(Me.TipoDeEmissao, DateDaFactura, DataMaisQuinzeDias, "AOA", Empresa50.NomeFuncionario, Me.AgtCodigoRequisicaoNaFE)

        Me.ObservacaTotal = ""
        If Me.Observaca1 <> "Vazio" And Me.Observaca2 = "Vazio" Then
            Me.ObservacaTotal = Me.Observaca1
        ElseIf Me.Observaca1 <> "Vazio" And Me.Observaca2 <> "Vazio" Then
            Me.ObservacaTotal = "- " & Me.Observaca1 & vbNewLine & "- " & Me.Observaca2
        Else
            Me.ObservacaTotal = ""
        End If

        Me.GeralNomeEmpresa = Empresa50.NomeEmpresa

        Me.NarracaoFacturaDataEntrega = AjudaRelatorio.CRIA_NARRACAO_DE_ENTREGA(Me.TipoDeEmissao, DateDaFactura, Me.DataEnvioDaMercadoria, Me.MoradaDaNossaLoja, Me.LocalDeEntregaDosprodutos)

        ' In this path DataDaEntrega is its own stored column, index 18, separate from the
        ' shipping date.
        Me.NotasDataEntrega = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Me.DataDaEntrega)
        Me.FacturaDataAssinatura = Tempo.CRIAR_DATA_DE_ASSINATURA(Me.DataDaEntrega, Navegacao.NomeProvincia)
        ' Items come from a separate query on a new connection; the registration date passed in is
        ' the base for each item's warranty end.
        Me.Lista_de_Itens = LISTAR_ITENS_DA_VENDA(St50, Codigo_da_Venda50, Me.FacturaDataVenda)
        Finally
            Conx.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the stored item rows of one sale, one entry per row, in the order the reader gives
    ''' them; a code with no items yields an empty list. The Finally closes the connection even
    ''' after the Return.
    ''' </summary>
    Function LISTAR_ITENS_DA_VENDA(St50 As String, CodigoVenda50 As String, DataVenda50 As Date) As List(Of DetalheVendaParaRelatorio)
        Dim Conx As New OleDbConnection
        Dim Comm As New OleDbCommand
        Conx.ConnectionString = St50
        Conx.Open()
        Try
        Dim ListacampoSql As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," _
                    & "Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto," _
                    & "ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo," _
                    & "DescontoComercial, TempoDeGarantia, TaxaDoDesconto, TaxaRetencao," _
                    & "ValorUnitarioRetencao"
        Dim CondicaoSql As String = " WHERE CodigoVenda = ?"
        Comm.CommandText = "SELECT " & ListacampoSql & " FROM tb03DetalheVendaMercadorias" & CondicaoSql & ""
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conx
        Comm.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))

        Dim Leitor As OleDbDataReader = Comm.ExecuteReader()
        Dim ListaProduto As New List(Of DetalheVendaParaRelatorio)
        ' Read's result drives the loop here, so a sale with zero item rows is handled.
        While Leitor.Read()
            Dim SadSuas As New DetalheVendaParaRelatorio
            ' Indexes follow the SELECT list above; a NULL in a column assigned to a typed field
            ' throws because DBNull does not convert.
            SadSuas.CodigoItemVenda = Leitor.Item(0)
            SadSuas.CodigoVenda = Leitor.Item(1)
            SadSuas.CodigoProduto = Leitor.Item(2)
            SadSuas.PrecoUnitario = Leitor.Item(3)
            SadSuas.Quantidade = Leitor.Item(4)
            SadSuas.ImpostoDeConsumo = Leitor.Item(5)
            SadSuas.TaxaDoImpostoDeConsumo = Leitor.Item(6)
            SadSuas.DesignacaoDoProduto = Leitor.Item(7)
            Dim Desconto As Double = Leitor.Item(8)
            SadSuas.NomeUnidadeProduto = Leitor.Item(9)
            SadSuas.MotivoDaIsensao = Leitor.Item(10)
            SadSuas.CodigoMotivo = Leitor.Item(11)
            SadSuas.DescontoComercial = Leitor.Item(12)
            ' Warranty days are read as Integer and used twice: as text with " dias", and as the
            ' offset for the end date below. A warranty of 30 gives "30 dias".
            Dim Garantia As Integer = Leitor.Item(13)
            SadSuas.TempoDeGarantia = Garantia & " dias"
            SadSuas.TaxaDoDesconto = Leitor.Item(14)
            SadSuas.TaxaRetencao = Leitor.Item(15)
            SadSuas.ValorUnitarioRetencao = Leitor.Item(16)
            SadSuas.PrecoTotal = (SadSuas.PrecoUnitario * SadSuas.Quantidade)
            SadSuas.DescontoComercialTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.DescontoComercial, False, "AOA", 4)
            SadSuas.TaxaDoDescontoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.TaxaDoDesconto, False, "AOA", 4)
            SadSuas.PrecoUnitarioTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.PrecoUnitario, False, "AOA", 4)
            SadSuas.QuantidadeTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.Quantidade, True, "Un", 1)
            SadSuas.ImpostoDeConsumoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.ImpostoDeConsumo, False, "AOA", 4)
            SadSuas.TaxaDoImpostoDeConsumoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.TaxaDoImpostoDeConsumo, False, "AOA", 4)
            SadSuas.PrecoTotalTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(SadSuas.PrecoTotal, False, "AOA", 4)
            ' Warranty end is the sale date plus the warranty days; 30 days from the 1st of a
            ' 31-day month lands on the 31st.
            Dim Dia As Date = DataVenda50.AddDays(Garantia)
            SadSuas.DataFimGarantiaTexto = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Dia)

            ListaProduto.Add(SadSuas)
        End While
        Return ListaProduto
        Finally
            Conx.Close()
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Returns one column of one sale as String. The column name is concatenated into the SQL text,
    ''' so it must be a column of tb03VendasMercadoria; only the sale code is bound as a parameter.
    ''' With no matching row, or a NULL value, the read or the String conversion throws.
    ''' </summary>
    Shared Function BUSCAR_VALOR_DE_UM_ATRIBUTO_STRIN(St50 As String, IdVenda50 As String, NomeAtributo50 As String) As String
        Dim Conx As New OleDbConnection
        Dim Comm As New OleDbCommand
        Conx.ConnectionString = St50
        Conx.Open()
        Try
        Dim CondicaoSql As String = " WHERE CodigoVenda = ?"
        Comm.CommandText = "SELECT " & NomeAtributo50 & " FROM tb03VendasMercadoria" & CondicaoSql & ""
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conx
        Comm.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Dim Leitor As OleDbDataReader = Comm.ExecuteReader()
        Leitor.Read()
        Return Leitor.Item(0)
        Finally
            Conx.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes both observation fields of one sale and returns True only when exactly one row
    ''' changed: an unknown code gives 0 and False, and two rows sharing the code give 2 and False
    ''' even though both were updated. Nothing arguments are written as empty strings.
    ''' </summary>
    Shared Function ACTUALIZA_VALOR_DE_UMA_VARIAVEL_STRING(St50 As String, IdVenda50 As String, Coment1 As String, Coment2 As String) As Boolean
        Dim Conx As New OleDbConnection
        Dim Comm As New OleDbCommand
        Conx.ConnectionString = St50
        Conx.Open()
        Dim Variveis As String = "Observaca1 = ?, Observaca2 = ?"
        Dim CondicaoSql As String = " WHERE CodigoVenda = ?"
        Dim Comando As String = "UPDATE tb03VendasMercadoria SET " & Variveis & CondicaoSql & ""
        Comm.CommandText = Comando
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conx
        ' These three parameters must be added in this order, the two SET markers and then the
        ' WHERE marker, because OleDb matches them by position and ignores the names.
        Comm.Parameters.AddWithValue("@Observaca1", If(Coment1, ""))
        Comm.Parameters.AddWithValue("@Observaca2", If(Coment2, ""))
        Comm.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Dim Leitor As OleDbDataReader = Comm.ExecuteReader()
        Dim TotalLinhasAfectadas As Integer = Leitor.RecordsAffected
        Conx.Close()
        If TotalLinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Case-insensitive: "FR" or "fr" gives "Total pago"; every other value, "FT" included, gives
    ''' "Total à pagar".
    ''' </summary>
    Shared Function BUSCAR_EXPRESSAO(TipoDeDoc_FT_ou_FR50 As String) As String
        Dim Expressao As String = "Total à pagar"
        If UCase(TipoDeDoc_FT_ou_FR50) = "FR" Then
            Expressao = "Total pago"
        End If
        Return Expressao
    End Function

    Property GeralNomeEmpresa As String
    Property FacturaDataVendaTexto As String
    Property FacturaDataHoraVendaTexto As String
    Property FacturaDataHoraVendaAGTexto As String
    Property CodigoVenda As String
    Property CodigoCliente As String
    Property NomeCliente As String
    Property PrazoEmDias As String
    Property Username As String
    Property ValorLiquidoEntregue As String
    Property TaxaJuros As String
    Property NumeroDePrestacoes As String
    Property EstadoDoDocumento As String
    Property FacturaDataVenda As Date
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
    Property MoradaDaNossaLoja As String
    Property CodigoMoeda As String
    Property TaxaDeCambio As String
    Property AcordosXML As String
    Property CodigoActividadeEconomicaAGT As String
    Property LocalDeEntregaDosprodutos As String
    Property CodigoDaPreFactura As String
    Property CodigoDaPreFacturaAGT As String
    Property Observaca1 As String
    Property Observaca2 As String
    ''' <summary>
    ''' Combined observation text derived from Observaca1 and Observaca2 by the rule in the
    ''' constructors.
    ''' </summary>
    Property ObservacaTotal As String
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
    ''' <summary>
    ''' The payable total and its foreign counterpart are the amounts kept as Double, because the
    ''' exchange-rate division and the conversion to words take them as numbers.
    ''' </summary>
    Property GlobalValorLiquidoPorPagar As Double
    Property GlobalValorLiquidoPorPagarExtrangeiro As Double
    ''' <summary>
    ''' Formatted with the sale's own currency code; for non-AOA sales it is also appended to
    ''' GlobalValorLiquidoPorPagarTexto.
    ''' </summary>
    Property GlobalValorLiquidoPorPagarExtrangeiroTexto As String
    ''' <summary>
    ''' Label printed beside the payable total: chosen by document type, then overridden for any
    ''' currency other than AOA.
    ''' </summary>
    Property TextoNomeMoeda As String
    Property TextoNomeMoedaExtrangeira As String
    Property GlobalValorLiquidoPorPagarExtenso As String
    ''' <summary>
    ''' For non-AOA sales this holds two lines, the AOA amount followed by the foreign amount.
    ''' </summary>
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
    ''' <summary>
    ''' Built from the client fields in the JSON path, taken ready-made from Empresa50 in the
    ''' database path.
    ''' </summary>
    Property ClienteCabecalho As String
    Property RelatorioPublicidadeRelatario As String
    Property RelatorioInfoCertificado As String
    ''' <summary>
    ''' Set empty by both constructors; the general information goes whole into
    ''' FacturaInfoGeralTudo.
    ''' </summary>
    Property FacturaInfoGeralTitulos As String
    Property FacturaInfoGeralValores As String
    Property FacturaInfoGeralTudo As String
    ''' <summary>
    ''' Item rows for the report, filled last by either constructor.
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
    Property QuadroIsencaoDescricoes As String
    Property QuadroIsencaoTaxas As String
    Property QuadroIsencaoIncidencias As String
    Property QuadroIsencaoValores As String
    Property QuadroBancosNumeracao As String
    Property QuadroBancosNomes As String
    Property QuadroBancosContas As String
    Property QuadroBancosIbans As String
    Property QuadroFormaPagamentoNumero As String
    Property QuadroFormaPagamentoCodigo As String
    Property QuadroFormaPagamentoNome As String
    Property QuadroFormaPagamentoValor As String
    ''' <summary>
    ''' Set from the exemption builder in both constructors.
    ''' </summary>
    Property TotalProdutosIsentos As Integer = 0
    Property NarracaoFacturaDataEntrega As String
    Property NotasQuantidadeFacturada As String = "7777"
    Property NotasQuantidadeEntregar As String = "777777"
    Property NotasDataEntrega As String = "77777"
    Property NotasTempoGarantia As String = "7777"
    Property NotasDataFimGarantia As String = "77777"
    Property FacturaDataAssinatura As String = "UÍGE, AOS 28 DE JANEIRO DE 2029"
    ''' <summary>
    ''' Built from the company fields in the JSON path and taken from Empresa50.CabecalhoDaEmpresa
    ''' in the database path.
    ''' </summary>
    Property CabecalhoEmpresa As String
End Class
