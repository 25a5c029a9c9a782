' Turns one stored sale into a list of printable rows, with one ImprimirFactura per sold item.
' There are two entry points. LISTAR_APARTIR_DA_BASE_DE_DADOS loads the sale through MinhaVenda
' from St50, a Factura and a sale id. LISTAR_APARTIR_DO_JSON loads it from JSON text and first
' calls helpers for the QR code and the supplier logo. Both resolve the image paths once, then
' walk MinhaVenda.Lista_de_Itens in order. For each item they copy the item's fields and repeat
' every sale-wide total, tax table, bank table and payment table onto the row. A sale with no
' items yields an empty list.
Imports Torvalor
Imports Torvalor.Produto.ACCESS
Imports Torvalor.ClienteServidor
Imports Torvalor.Codigos
Imports Torvalor.EmpresaGERAL
Imports Torvalor.ACCESS
Imports Torvalor.RenletecRelatorios

''' <summary>
''' Serves both as the row type and as the home of the two loaders; the loaders never read the
''' current instance's properties and always fill fresh instances. Every field except
''' IsencoesTotalIsentos is a String, so numbers and dates arrive already formatted by MinhaVenda
''' and DetalheVendaParaRelatorio. A property a loader does not assign keeps its initializer text,
''' or stays Nothing where none is declared.
''' </summary>
Public Class ImprimirFactura

    ' ======================================================
    Public Property EmpresaNome As String = "777777777777"
    Public Property EmpresaCabecalho As String = "777777777777"
    Public Property FacturaTitulo As String = "777777777777"
    Public Property FacturaPublicidadeAG As String = "777777777777"
    Public Property FacturaInfoCertificadoAGT As String = "777777777777"
    Public Property RelatorioCaminhoLogoEmpresa As String = "777777777777"
    Public Property RelatorioCaminhoLogoQR As String = "777777777777"
    Public Property FacturaNomeOperador As String = "777777777777"
    Public Property FacturaCodigoVendaSige As String = "777777777777"
    Public Property FacturaCodigoVendaAGT As String = "777777777777"
    Public Property FacturaCodigoRequisicaoFE As String = "777777777777"
    Public Property FacturaCodigoVendaFE As String = "777777777777"
    Public Property FacturaInfoOriginalidade As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property ProdutoNumeroOrdem As String = "777"
    ''' <summary>
    ''' These product fields, FacturaPequenaDescricao and the Notas quantity and guarantee fields
    ''' come from the current item; nearly everything else repeats the same sale-wide value on every
    ''' row.
    ''' </summary>
    Public Property ProdutoNome As String = "7777777777777777777777777"
    Public Property ProdutoQuantidade As String = "777"
    Public Property ProdutoPrecoUnitario As String = "7777777"
    Public Property ProdutoTaxaDesconto As String = "77"
    Public Property ProdutoTaxaImposto As String = "77"
    Public Property ProdutoTotal As String = "777777777777"
    Public Property ProdutoValorDesconto As String = "777"
    ' ======================================================

    ' ======================================================
    Public Property ClienteNome As String
    ''' <summary>
    ''' Declared without a default, so both stay Nothing until a loader copies
    ''' MinhaVenda.NomeCliente and ClienteCabecalho.
    ''' </summary>
    Public Property ClienteCabecalho As String
    ' ======================================================

    ' ======================================================
    Public Property FacturaDataHoraVenda As String
    ''' <summary>
    ''' Only the database loader assigns FacturaDataHoraVendaAG; rows built from JSON leave it
    ''' Nothing.
    ''' </summary>
    Public Property FacturaDataHoraVendaAG As String
    Public Property FacturaDataVencimento As String = "777777777777"

    Public Property FacturaNomeMoeda As String = "777777777777"
    Public Property FacturaTextoMoeda As String = "777777777777"
    Public Property FacturaCodigoMoeda As String = "777777777777"
    Public Property FacturaCambioMoeda As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property FacturaRegimeIVA As String = "777777777777"
    Public Property FacturaNarracaoEntrega As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property GlobalValorLiquidoExtensao As String = "777777777777"
    ''' <summary>
    ''' Sale-wide totals copied identically onto each row, so any single row carries the full
    ''' totals; a sale of three items gives three rows with the same GlobalValorLiquido.
    ''' </summary>
    Public Property GlobalValorBruto As String = "777777777777"
    Public Property GlobalDescontoComercial As String = "777777777777"
    Public Property GlobalBrutoComDescontoComercial As String = "777777777777"
    Public Property GlobalImpostoIva As String = "777777777777"
    Public Property GlobalBrutoComIva As String = "777777777777"

    Public Property GlobalDescontoFinanceiro As String = "777777777777"
    Public Property GlobalRetencaoNaFonteTotal As String = "777777777777"
    Public Property GlobalAdiantamentos As String = "777777777777"
    Public Property GlobalValorLiquido As String = "777777777777"

    Public Property GlobalValorLiquidoExtrangeiro As String = "777777777777"

    ' ======================================================
    Public Property TextoNomeMoeda As String = "777777777777"
    ''' <summary>
    ''' Each bank column is one string for the whole sale, filled from the matching
    ''' MinhaVenda.QuadroBancos property rather than one row per bank.
    ''' </summary>
    Public Property BancosNumeros As String = "777777777777"
    Public Property BancosContas As String = "777777777777"
    Public Property BancosIbans As String = "777777777777"
    Public Property BancosNomes As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property RetencaoDescricoes As String = "777777777777"
    Public Property RetencaoTaxas As String = "777777777777"
    Public Property RetencaoIncidencias As String = "777777777777"
    Public Property RetencaoValores As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property IvaDescricoes As String = "777777777777"
    Public Property IvaTaxas As String = "777777777777"
    Public Property IvaIncidencias As String = "777777777777"
    Public Property IvaValores As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property IsencoesNumeros As String = "777777777777"
    Public Property IsencoesCodigos As String = "777777777777"
    Public Property IsencoesNomes As String = "777777777777"
    Public Property IsencoesComentarios As String = "777777777777"
    ''' <summary>
    ''' The only numeric field, taken from MinhaVenda.TotalProdutosIsentos; it stays 0 if never
    ''' assigned.
    ''' </summary>
    Public Property IsencoesTotalIsentos As Integer = 0
    ' ======================================================

    ' ======================================================
    Public Property FacturaInfoGeralTitulos As String = "777777777777"
    ''' <summary>
    ''' The loaders feed Titulos from RelatorioInfoCertificado and Valores from
    ''' RelatorioPublicidadeRelatario, the same sources used for the certificate and publicity
    ''' fields.
    ''' </summary>
    Public Property FacturaInfoGeralValores As String = "777777777777"
    Public Property FacturaInfoGeralTudo As String
    Public Property FacturaComentarioGeral As String
    ' ======================================================

    ' ======================================================
    Public Property FacturaDataVenda As String
    Public Property FormaDePagamentoNumero As String = "777777777777"
    Public Property FormaDePagamentoCodigo As String = "777777777777"
    Public Property FormaDePagamentoNome As String = "777777777777"
    Public Property FormaDePagamentoValor As String = "777777777777"
    ' ======================================================

    ' ======================================================
    Public Property NotasQuantidadeFacturada As String = "7777"
    Public Property NotasQuantidadeEntregar As String = "777777"
    Public Property NotasDataEntrega As String = "77777"
    Public Property NotasTempoGarantia As String = "7777"
    Public Property NotasDataFimGarantia As String = "77777"
    ''' <summary>
    ''' Both loaders replace this literal with MinhaVenda.FacturaDataAssinatura.
    ''' </summary>
    Public Property FacturaDataAssinatura As String = "UÍGE, AOS 28 DE JANEIRO DE 2029"
    ' ======================================================

    ' ======================================================
    Public Property NomeTipoDocumento As String
    ''' <summary>
    ''' NomeTipoDocumento is set only by the database loader, as the upper-cased document label;
    ''' JSON rows leave it Nothing.
    ''' </summary>
    Public Property NarracaoFacturaDataEntrega As String
    ' ======================================================

    ' ======================================================
    Public Property FacturaPequenaDescricao As String = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
    ' ======================================================

    ' ======================================================
    Public Property MoradaDoCliente As String
    ''' <summary>
    ''' Both addresses are copied as-is from MinhaVenda and repeat on every row.
    ''' </summary>
    Public Property MoradaDaNossaLoja As String
    ' ======================================================

    Function LISTAR_APARTIR_DA_BASE_DE_DADOS(St50 As String, Empresa50 As Factura, IdVenda50 As String, Via50 As String, Numero_da_via50 As Integer, Optional Endereco50 As String = "Vazio") As System.Collections.Generic.List(Of ImprimirFactura)

        ' Builds the sale once from St50, Empresa50 and IdVenda50; every item row and every
        ' sale-wide value below is read from this single MinhaVenda.
        Dim MinhaVenda50 As New MinhaVenda(St50, Empresa50, IdVenda50)

        Dim LISTA_DE_PRODUTOS50 As New List(Of DetalheVendaParaRelatorio)

        ' Replaces the empty list just created with the sale's own item list, so iteration order
        ' is MinhaVenda's item order.
        LISTA_DE_PRODUTOS50 = MinhaVenda50.Lista_de_Itens
        ' The QR path depends on the company data folder, the emission type and the sale code; it
        ' is resolved once so every row carries the same path.
        Dim Caminho_Do_CodigoQR50 As String = AjudaRelatorio.BUSCAR_CAMINHO_DO_CODIGO_QR(Empresa50.CaminhoPastaDados80,
                                                                                         MinhaVenda50.TipoDeEmissao,
                                                                                         MinhaVenda50.CodigoVenda)

        ' The logo path comes from the same data folder as the QR code and is shared by all rows.
        Dim CaminhoImagemLogotipo49 As String = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(Empresa50.CaminhoPastaDados80)

        ' Maps the emission code to a label; for example "FR" gives "Factura Recibo", upper-cased
        ' later to "FACTURA RECIBO", while an unmatched code keeps "DOcumento" and prints as
        ' "DOCUMENTO".
        Dim TipoDocument50 As String = "DOcumento"
        If MinhaVenda50.TipoDeEmissao = "FT" Then
            TipoDocument50 = "Factura"
        ElseIf MinhaVenda50.TipoDeEmissao = "FR" Then
            TipoDocument50 = "Factura Recibo"
        ElseIf MinhaVenda50.TipoDeEmissao = "PP" Then
            TipoDocument50 = "Pró-Forma"
        ElseIf MinhaVenda50.TipoDeEmissao = "OR" Then
            TipoDocument50 = "Orçamento"
        End If

        Dim ListaImprimirFactura50 As New List(Of ImprimirFactura)

        ' Running item counter, starting at 1 for the first row.
        Dim I40 As Integer = 0

        ' An empty item list skips the loop, and the method returns an empty list.
        For Each DetalheVendaRel50 As DetalheVendaParaRelatorio In LISTA_DE_PRODUTOS50

            ' A new instance per item, so rows never share field values; the list keeps each one
            ' by reference.
            Dim Factura50 As New ImprimirFactura
            ' This literal is overwritten a few lines below by MinhaVenda.CabecalhoEmpresa.
            Factura50.EmpresaCabecalho = "0000"

            I40 = I40 + 1
            ' The order number is built from the counter with a requested length of 3; the counter
            ' is incremented first, so the first item is numbered from 1.
            Factura50.ProdutoNumeroOrdem = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(I40, 3)

            Factura50.FacturaCodigoVendaSige = MinhaVenda50.CodigoVenda
            Factura50.EmpresaNome = MinhaVenda50.GeralNomeEmpresa
            Factura50.EmpresaCabecalho = MinhaVenda50.CabecalhoEmpresa
            ' The label chosen before the loop is upper-cased per row; all rows of one sale get
            ' the same text.
            Factura50.NomeTipoDocumento = UCase(TipoDocument50)
            Factura50.ProdutoNome = DetalheVendaRel50.DesignacaoDoProduto
            Factura50.ProdutoQuantidade = DetalheVendaRel50.QuantidadeTexto
            Factura50.ProdutoPrecoUnitario = DetalheVendaRel50.PrecoUnitarioTexto
            Factura50.ProdutoValorDesconto = DetalheVendaRel50.DescontoComercialTexto
            Factura50.ProdutoTaxaDesconto = DetalheVendaRel50.TaxaDoDescontoTexto
            Factura50.ProdutoTaxaImposto = DetalheVendaRel50.TaxaDoImpostoDeConsumoTexto
            Factura50.ProdutoTotal = DetalheVendaRel50.PrecoTotalTexto
            Factura50.GlobalValorBruto = MinhaVenda50.GlobalValorVendaBrutaTexto
            Factura50.GlobalDescontoComercial = MinhaVenda50.GlobalValorDescontoComercialTexto
            Factura50.GlobalImpostoIva = MinhaVenda50.GlobalValorImpostoIvaTexto
            Factura50.GlobalBrutoComIva = MinhaVenda50.GlobalValorLiquidoComImpostoTexto
            Factura50.GlobalDescontoFinanceiro = MinhaVenda50.GlobalValorDescontoFinanceiroTexto
            Factura50.GlobalAdiantamentos = MinhaVenda50.ValorAdiantadoTexto
            Factura50.GlobalRetencaoNaFonteTotal = MinhaVenda50.GlobalValorRetencaoTotalTexto
            Factura50.GlobalValorLiquido = MinhaVenda50.GlobalValorLiquidoPorPagarTexto
            Factura50.GlobalValorLiquidoExtensao = MinhaVenda50.GlobalValorLiquidoPorPagarExtenso
            Factura50.GlobalValorLiquidoExtrangeiro = MinhaVenda50.GlobalValorLiquidoPorPagarExtrangeiroTexto
            Factura50.FacturaTextoMoeda = MinhaVenda50.TextoNomeMoeda
            ' Both loaders mark every row "Original".
            Factura50.FacturaInfoOriginalidade = "Original"
            Factura50.FacturaCodigoVendaAGT = MinhaVenda50.CodigoDoDocumentoNoSaft
            Factura50.FacturaDataVenda = MinhaVenda50.FacturaDataVendaTexto
            Factura50.FacturaDataHoraVenda = MinhaVenda50.FacturaDataHoraVendaTexto
            Factura50.FacturaDataHoraVendaAG = MinhaVenda50.FacturaDataHoraVendaAGTexto
            ' The same fixed title is written by both loaders.
            Factura50.FacturaTitulo = "Listagem de Documentos Emitidos"
            ' The operator name comes from the Factura passed in; the JSON loader has no such
            ' object and writes "Vazio" instead.
            Factura50.FacturaNomeOperador = Empresa50.NomeFuncionario
            ' These helper results are replaced further down by
            ' MinhaVenda.RelatorioPublicidadeRelatario and RelatorioInfoCertificado, so the row
            ' keeps MinhaVenda's text; the helpers are still called once per item.
            Factura50.FacturaPublicidadeAG = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO
            Factura50.FacturaInfoCertificadoAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()
            Factura50.RelatorioCaminhoLogoEmpresa = CaminhoImagemLogotipo49
            Factura50.RelatorioCaminhoLogoQR = Caminho_Do_CodigoQR50
            ' Reads the row's own product fields, so it must stay after they are assigned; with
            ' I40 = 2 it receives the second item's name, quantity, unit price, tax rate and
            ' total.
            Factura50.FacturaPequenaDescricao = AjudaRelatorio.CRIAR_INFORMACAO_FACTURA_PEQUENA(I40,
                                                                                                Factura50.ProdutoNome,
                                                                                                Factura50.ProdutoQuantidade,
                                                                                                Factura50.ProdutoPrecoUnitario,
                                                                                                Factura50.ProdutoTaxaImposto,
                                                                                                Factura50.ProdutoTotal)
            Factura50.ClienteNome = MinhaVenda50.NomeCliente
            Factura50.ClienteCabecalho = MinhaVenda50.ClienteCabecalho
            ' The certificate text is assigned again from the same source after the payment table,
            ' so either assignment alone gives the same final value.
            Factura50.FacturaInfoCertificadoAGT = MinhaVenda50.RelatorioInfoCertificado
            Factura50.FacturaPublicidadeAG = MinhaVenda50.RelatorioPublicidadeRelatario
            Factura50.FacturaInfoGeralTitulos = MinhaVenda50.RelatorioInfoCertificado
            Factura50.FacturaInfoGeralValores = MinhaVenda50.RelatorioPublicidadeRelatario
            Factura50.FacturaInfoGeralTudo = MinhaVenda50.FacturaInfoGeralTudo
            Factura50.FacturaComentarioGeral = MinhaVenda50.ObservacaTotal

            ' The VAT table arrives as four parallel strings: descriptions, rates, incidences and
            ' values.
            Factura50.IvaDescricoes = MinhaVenda50.QuadroIvaDescricoes
            Factura50.IvaTaxas = MinhaVenda50.QuadroIvaTaxas
            Factura50.IvaIncidencias = MinhaVenda50.QuadroIvaIncidencias
            Factura50.IvaValores = MinhaVenda50.QuadroIvaValores

            ' The withholding columns come from MinhaVenda's Ipu table strings.
            Factura50.RetencaoDescricoes = MinhaVenda50.QuadroIpuDescricoes
            Factura50.RetencaoTaxas = MinhaVenda50.QuadroIpuTaxas
            Factura50.RetencaoIncidencias = MinhaVenda50.QuadroIpuIncidencias
            Factura50.RetencaoValores = MinhaVenda50.QuadroIpuValores

            ' The exemption columns are paired by position: descriptions fill Numeros, rates fill
            ' Codigos, incidences fill Nomes and values fill Comentarios, so keep this pairing
            ' when either side is renamed.
            Factura50.IsencoesNumeros = MinhaVenda50.QuadroIsencaoDescricoes
            Factura50.IsencoesCodigos = MinhaVenda50.QuadroIsencaoTaxas
            Factura50.IsencoesNomes = MinhaVenda50.QuadroIsencaoIncidencias
            Factura50.IsencoesComentarios = MinhaVenda50.QuadroIsencaoValores
            Factura50.IsencoesTotalIsentos = MinhaVenda50.TotalProdutosIsentos

            ' Bank numbering, names, accounts and IBANs come from four parallel MinhaVenda
            ' strings.
            Factura50.BancosNumeros = MinhaVenda50.QuadroBancosNumeracao
            Factura50.BancosNomes = MinhaVenda50.QuadroBancosNomes
            Factura50.BancosContas = MinhaVenda50.QuadroBancosContas
            Factura50.BancosIbans = MinhaVenda50.QuadroBancosIbans

            ' The payment-method table is copied as four parallel strings: number, code, name and
            ' value.
            Factura50.FormaDePagamentoNumero = MinhaVenda50.QuadroFormaPagamentoNumero
            Factura50.FormaDePagamentoCodigo = MinhaVenda50.QuadroFormaPagamentoCodigo
            Factura50.FormaDePagamentoNome = MinhaVenda50.QuadroFormaPagamentoNome
            Factura50.FormaDePagamentoValor = MinhaVenda50.QuadroFormaPagamentoValor
            Factura50.FacturaInfoCertificadoAGT = MinhaVenda50.RelatorioInfoCertificado
            ' Only this loader writes "----" here; JSON rows keep the property default.
            Factura50.FacturaRegimeIVA = "----"
            ' Invoiced and to-deliver quantities are both the item's QuantidadeTexto, so the two
            ' notes always show the same figure.
            Factura50.NotasQuantidadeFacturada = DetalheVendaRel50.QuantidadeTexto
            Factura50.NotasQuantidadeEntregar = DetalheVendaRel50.QuantidadeTexto
            Factura50.NotasDataEntrega = MinhaVenda50.NotasDataEntrega
            ' Guarantee duration and end date are per item, while NotasDataEntrega just above is
            ' sale-wide.
            Factura50.NotasTempoGarantia = DetalheVendaRel50.TempoDeGarantia
            Factura50.NotasDataFimGarantia = DetalheVendaRel50.DataFimGarantiaTexto
            Factura50.FacturaDataAssinatura = MinhaVenda50.FacturaDataAssinatura

            Factura50.MoradaDaNossaLoja = MinhaVenda50.MoradaDaNossaLoja
            Factura50.MoradaDoCliente = MinhaVenda50.MoradaDoCliente
            Factura50.NarracaoFacturaDataEntrega = MinhaVenda50.NarracaoFacturaDataEntrega

            ' The row is added only after all fields are set; because the list stores references,
            ' later changes to Factura50 would still show in the list.
            ListaImprimirFactura50.Add(Factura50)

        Next

        ' Rows come back in item order, one per item.
        Return ListaImprimirFactura50

    End Function

    Function LISTAR_APARTIR_DO_JSON(FacturaJson50 As String, Via50 As String, Numero_da_via50 As Integer, CaminhoPastaDados50 As String, NifEmissor50 As String, CaminhoLogo50 As String) As System.Collections.Generic.List(Of ImprimirFactura)

        ' Builds the sale from the JSON text with the literal "Vazio" as the second argument, so
        ' no Factura or connection data is involved.
        Dim MinhaVenda50 As New MinhaVenda(FacturaJson50, "Vazio")

        Dim LISTA_DE_PRODUTOS50 As New List(Of DetalheVendaParaRelatorio)
        ' As in the database loader, the sale's own item list is used and defines row order.
        LISTA_DE_PRODUTOS50 = MinhaVenda50.Lista_de_Itens

        ' The QR path uses the data folder passed in by the caller instead of a company object.
        Dim Caminho_Do_CodigoQR50 As String = AjudaRelatorio.BUSCAR_CAMINHO_DO_CODIGO_QR(CaminhoPastaDados50, MinhaVenda50.TipoDeEmissao, MinhaVenda50.CodigoVenda)
        ' The logo is looked up by the issuer's tax number inside the given data folder, not from
        ' the company's own logo.
        Dim CaminhoImagemLogotipo49 As String = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DO_FORNECEDOR(CaminhoPastaDados50, NifEmissor50)

        ' Runs before any row is built, so whatever it writes at the QR path is in place before
        ' the rows carry that path.
        AjudaRelatorio.RECRIAR_CODIGO_QR_CASO_NAO_EXISTA(Caminho_Do_CodigoQR50, MinhaVenda50.CodigoVenda, MinhaVenda50.CodigoDoDocumentoNoSaft, MinhaVenda50.TipoDeEmissao)

        ' Receives NifEmissor50 and CaminhoLogo50, while the rows carry CaminhoImagemLogotipo49
        ' resolved from the data folder and tax number.
        Dim Logotipo49 As Boolean = AjudaRelatorio.BAIXAR_LOGO_DO_FORNECEDOR_AG_CASO_NAO_EXISTA(NifEmissor50, CaminhoLogo50)

        Dim ListaImprimirFactura50 As New List(Of ImprimirFactura)

        Dim I40 As Integer = 0

        ' An empty item list means no rows and an empty returned list.
        For Each DetalheVendaRel50 As DetalheVendaParaRelatorio In LISTA_DE_PRODUTOS50

            ' Unlike the database loader, this path leaves NomeTipoDocumento,
            ' FacturaPequenaDescricao, FacturaRegimeIVA and FacturaDataHoraVendaAG unassigned, so
            ' they keep their defaults or Nothing.
            Dim Factura50 As New ImprimirFactura

            I40 = I40 + 1
            ' Same numbering as the database loader: counter first, then a requested length of 3.
            Factura50.ProdutoNumeroOrdem = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(I40, 3)

            Factura50.FacturaCodigoVendaSige = MinhaVenda50.CodigoVenda
            Factura50.EmpresaNome = MinhaVenda50.GeralNomeEmpresa
            ' "Vazio" is temporary; the header is set from MinhaVenda after the row is added to
            ' the list.
            Factura50.EmpresaCabecalho = "Vazio"
            Factura50.ProdutoNome = DetalheVendaRel50.DesignacaoDoProduto
            Factura50.ProdutoQuantidade = DetalheVendaRel50.QuantidadeTexto
            Factura50.ProdutoPrecoUnitario = DetalheVendaRel50.PrecoUnitarioTexto
            Factura50.ProdutoValorDesconto = DetalheVendaRel50.DescontoComercialTexto
            Factura50.ProdutoTaxaDesconto = DetalheVendaRel50.TaxaDoDescontoTexto
            Factura50.ProdutoTaxaImposto = DetalheVendaRel50.TaxaDoImpostoDeConsumoTexto
            Factura50.ProdutoTotal = DetalheVendaRel50.PrecoTotalTexto
            Factura50.GlobalValorBruto = MinhaVenda50.GlobalValorVendaBrutaTexto
            Factura50.GlobalDescontoComercial = MinhaVenda50.GlobalValorDescontoComercialTexto
            Factura50.GlobalImpostoIva = MinhaVenda50.GlobalValorImpostoIvaTexto
            Factura50.GlobalBrutoComIva = MinhaVenda50.GlobalValorLiquidoComImpostoTexto
            Factura50.GlobalDescontoFinanceiro = MinhaVenda50.GlobalValorDescontoFinanceiroTexto
            Factura50.GlobalAdiantamentos = MinhaVenda50.ValorAdiantadoTexto
            Factura50.GlobalRetencaoNaFonteTotal = MinhaVenda50.GlobalValorRetencaoTotalTexto
            Factura50.GlobalValorLiquido = MinhaVenda50.GlobalValorLiquidoPorPagarTexto
            Factura50.GlobalValorLiquidoExtensao = MinhaVenda50.GlobalValorLiquidoPorPagarExtenso
            Factura50.GlobalValorLiquidoExtrangeiro = MinhaVenda50.GlobalValorLiquidoPorPagarExtrangeiroTexto
            Factura50.FacturaTextoMoeda = MinhaVenda50.TextoNomeMoeda
            Factura50.FacturaInfoOriginalidade = "Original"
            Factura50.FacturaCodigoVendaAGT = MinhaVenda50.CodigoDoDocumentoNoSaft
            Factura50.FacturaDataVenda = MinhaVenda50.FacturaDataVendaTexto
            ' Receives the date-only text, the same value as FacturaDataVenda.
            Factura50.FacturaDataHoraVenda = MinhaVenda50.FacturaDataVendaTexto
            Factura50.FacturaTitulo = "Listagem de Documentos Emitidos"
            ' No operator is available from JSON input, so the literal "Vazio" is written.
            Factura50.FacturaNomeOperador = "Vazio"
            ' As in the database loader, these helper values are later replaced by MinhaVenda's
            ' certificate and publicity text.
            Factura50.FacturaPublicidadeAG = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO
            Factura50.FacturaInfoCertificadoAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()
            Factura50.RelatorioCaminhoLogoEmpresa = CaminhoImagemLogotipo49
            Factura50.RelatorioCaminhoLogoQR = Caminho_Do_CodigoQR50
            Factura50.ClienteNome = MinhaVenda50.NomeCliente
            Factura50.ClienteCabecalho = MinhaVenda50.ClienteCabecalho
            Factura50.FacturaInfoCertificadoAGT = MinhaVenda50.RelatorioInfoCertificado
            Factura50.FacturaPublicidadeAG = MinhaVenda50.RelatorioPublicidadeRelatario
            ' Titles and values of the general info reuse the certificate and publicity strings,
            ' as in the database loader.
            Factura50.FacturaInfoGeralTitulos = MinhaVenda50.RelatorioInfoCertificado
            Factura50.FacturaInfoGeralValores = MinhaVenda50.RelatorioPublicidadeRelatario
            Factura50.FacturaInfoGeralTudo = MinhaVenda50.FacturaInfoGeralTudo
            Factura50.FacturaComentarioGeral = MinhaVenda50.ObservacaTotal

            ' The tax, withholding, exemption, bank and payment tables below use the same mapping
            ' as the database loader, including the positional exemption pairing.
            Factura50.IvaDescricoes = MinhaVenda50.QuadroIvaDescricoes
            Factura50.IvaTaxas = MinhaVenda50.QuadroIvaTaxas
            Factura50.IvaIncidencias = MinhaVenda50.QuadroIvaIncidencias
            Factura50.IvaValores = MinhaVenda50.QuadroIvaValores

            Factura50.RetencaoDescricoes = MinhaVenda50.QuadroIpuDescricoes
            Factura50.RetencaoTaxas = MinhaVenda50.QuadroIpuTaxas
            Factura50.RetencaoIncidencias = MinhaVenda50.QuadroIpuIncidencias
            Factura50.RetencaoValores = MinhaVenda50.QuadroIpuValores

            Factura50.IsencoesNumeros = MinhaVenda50.QuadroIsencaoDescricoes
            Factura50.IsencoesCodigos = MinhaVenda50.QuadroIsencaoTaxas
            Factura50.IsencoesNomes = MinhaVenda50.QuadroIsencaoIncidencias
            Factura50.IsencoesComentarios = MinhaVenda50.QuadroIsencaoValores
            ' Integer count of exempt products; it prints as 0 when the sale has none.
            Factura50.IsencoesTotalIsentos = MinhaVenda50.TotalProdutosIsentos

            Factura50.BancosNumeros = MinhaVenda50.QuadroBancosNumeracao
            Factura50.BancosNomes = MinhaVenda50.QuadroBancosNomes
            Factura50.BancosContas = MinhaVenda50.QuadroBancosContas
            Factura50.BancosIbans = MinhaVenda50.QuadroBancosIbans

            Factura50.FormaDePagamentoNumero = MinhaVenda50.QuadroFormaPagamentoNumero
            Factura50.FormaDePagamentoCodigo = MinhaVenda50.QuadroFormaPagamentoCodigo
            Factura50.FormaDePagamentoNome = MinhaVenda50.QuadroFormaPagamentoNome
            Factura50.FormaDePagamentoValor = MinhaVenda50.QuadroFormaPagamentoValor
            Factura50.FacturaInfoCertificadoAGT = MinhaVenda50.RelatorioInfoCertificado
            ' Both quantity notes take the item's QuantidadeTexto.
            Factura50.NotasQuantidadeFacturada = DetalheVendaRel50.QuantidadeTexto
            Factura50.NotasQuantidadeEntregar = DetalheVendaRel50.QuantidadeTexto
            Factura50.NotasDataEntrega = MinhaVenda50.NotasDataEntrega
            Factura50.NotasTempoGarantia = DetalheVendaRel50.TempoDeGarantia
            Factura50.NotasDataFimGarantia = DetalheVendaRel50.DataFimGarantiaTexto
            ' The signature line comes from MinhaVenda and replaces the literal default.
            Factura50.FacturaDataAssinatura = MinhaVenda50.FacturaDataAssinatura

            Factura50.MoradaDaNossaLoja = MinhaVenda50.MoradaDaNossaLoja
            Factura50.MoradaDoCliente = MinhaVenda50.MoradaDoCliente
            Factura50.NarracaoFacturaDataEntrega = MinhaVenda50.NarracaoFacturaDataEntrega

            ' Adds the row before its header is final.
            ListaImprimirFactura50.Add(Factura50)
            ' ImprimirFactura is a class, so the list holds this same object; setting the header
            ' after Add still changes the stored row, replacing "Vazio" with CabecalhoEmpresa.
            Factura50.EmpresaCabecalho = MinhaVenda50.CabecalhoEmpresa

        Next

        ' Returns one row per item in item order, each with the header already replaced.
        Return ListaImprimirFactura50

    End Function

End Class ' Fim_Da_Classe
