''' <summary>
''' Turns one sale into a list of report rows for printing a document. Each row holds one product
''' line plus a copy of every document-wide value: header, totals, VAT, withholding, exemption, bank
''' and payment tables, and footer texts. LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA loads the sale once
''' through MinhaVendaDepreciado and resolves the QR and logo paths once. It then creates one
''' instance per sale item, so a report can take headers and totals from any row. Every property is
''' a formatted string except IsencoesTotalIsentos, and instances that are never filled keep their
''' fixed initial values.
''' </summary>
Public Class ImprimirFacturaDepreciado
    Public Sub New()
    End Sub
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

    ''' <summary>
    ''' The Produto properties are the only ones that change from row to row; every other property
    ''' carries the same sale-level value in each row of one list.
    ''' </summary>
    Public Property ProdutoNumeroOrdem As String = "777"
    Public Property ProdutoNome As String = "7777777777777777777777777"
    Public Property ProdutoQuantidade As String = "777"
    Public Property ProdutoPrecoUnitario As String = "7777777"
    Public Property ProdutoTaxaDesconto As String = "77"
    Public Property ProdutoTaxaImposto As String = "77"
    Public Property ProdutoTotal As String = "777777777777"
    Public Property ProdutoValorDesconto As String = "777"

    ''' <summary>
    ''' These four properties have no initializer, so they stay Nothing on an instance built with
    ''' New() until the loop assigns them.
    ''' </summary>
    Public Property ClienteNome As String
    Public Property ClienteCabecalho As String
    Public Property FacturaDataHoraVenda As String = "777777777777"
    Public Property FacturaDataVencimento As String = "777777777777"
    Public Property FacturaNomeMoeda As String = "777777777777"
    Public Property FacturaCodigoMoeda As String = "777777777777"
    Public Property FacturaCambioMoeda As String = "777777777777"
    Public Property FacturaRegimeIVA As String = "777777777777"
    Public Property FacturaNarracaoEntrega As String = "777777777777"

    Public Property GlobalValorLiquidoExtensao As String = "777777777777"
    Public Property GlobalValorBruto As String = "777777777777"
    Public Property GlobalDescontoComercial As String = "777777777777"
    Public Property GlobalBrutoComDescontoComercial As String = "777777777777"
    Public Property GlobalImpostoIva As String = "777777777777"
    Public Property GlobalBrutoComIva As String = "777777777777"
    Public Property GlobalDescontoFinanceiro As String = "777777777777"
    Public Property GlobalRetencaoNaFonteTotal As String = "777777777777"
    Public Property GlobalAdiantamentos As String = "777777777777"
    Public Property GlobalValorLiquido As String = "777777777777"
    Public Property GlobalValorLiquidoExtenso As String = "777777777777"

    Public Property BancosNumeros As String = "777777777777"
    Public Property BancosContas As String = "777777777777"
    Public Property BancosIbans As String = "777777777777"
    Public Property BancosNomes As String = "777777777777"

    Public Property RetencaoDescricoes As String = "777777777777"
    Public Property RetencaoTaxas As String = "777777777777"
    Public Property RetencaoIncidencias As String = "777777777777"
    Public Property RetencaoValores As String = "777777777777"

    Public Property IvaDescricoes As String = "777777777777"
    Public Property IvaTaxas As String = "777777777777"
    Public Property IvaIncidencias As String = "777777777777"
    Public Property IvaValores As String = "777777777777"

    Public Property IsencoesNumeros As String = "777777777777"
    Public Property IsencoesCodigos As String = "777777777777"
    Public Property IsencoesNomes As String = "777777777777"
    Public Property IsencoesComentarios As String = "777777777777"
    Public Property IsencoesTotalIsentos As Integer = 0

    Public Property FacturaInfoGeralTitulos As String = "777777777777"
    Public Property FacturaInfoGeralValores As String = "777777777777"
    Public Property FacturaInfoGeralTudo As String
    Public Property FacturaComentarioGeral As String

    Public Property FormaDePagamentoNumero As String = "777777777777"
    Public Property FormaDePagamentoCodigo As String = "777777777777"
    Public Property FormaDePagamentoNome As String = "777777777777"
    Public Property FormaDePagamentoValor As String = "777777777777"

    ''' <summary>
    ''' Returns one row per entry of the sale's item list, in that list's order; a sale with no
    ''' items yields an empty list rather than Nothing. The row content depends only on IdVenda50,
    ''' which identifies the sale to load.
    ''' </summary>
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(IdVenda50 As String, Via50 As String, Numero_da_via50 As Integer) As List(Of ImprimirFacturaDepreciado)

        ' The sale is built once, outside the loop, so every row reads the same object and the
        ' sale is not reloaded for each item.
        Dim MINHA_VENDA As New MinhaVendaDepreciado(IdVenda50)

        ' The empty list created here is replaced on the next line by the sale's own item list,
        ' which is what the loop walks.
        Dim LISTA_DOS_ITENS As New List(Of DetalheVendaParaRelatorio)
        LISTA_DOS_ITENS = MINHA_VENDA.Lista_de_Itens

        ' The QR path depends on the sale's emission type and sale code, so it is the same for all
        ' rows and is resolved once.
        Dim CAMINHO_DO_QR_CODIGO As String = AjudaRelatorioDepreciado.BUSCAR_CAMINHO_DO_CODIGO_QR(MINHA_VENDA.TipoDeEmissao, MINHA_VENDA.CodigoVenda)

        Dim CAMINHO_DO_LOGOTIPO As String = Navegacao.CaminhoCompletoDoLogotipo80

        Dim LISTA As New List(Of ImprimirFacturaDepreciado)

        ' Running 1-based position of the item, used as the printed line number.
        Dim cont As Integer = 0
        For Each ITEM As DetalheVendaParaRelatorio In LISTA_DOS_ITENS
            Dim CLASSE As New ImprimirFacturaDepreciado

            cont = cont + 1

            ' The counter is incremented before use, so the first item gets 1. The third item, for
            ' example, gets cont 3, formatted with a requested length of 3.
            CLASSE.ProdutoNumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(cont, 3)
            CLASSE.FacturaCodigoVendaSige = MINHA_VENDA.CodigoVenda

            CLASSE.EmpresaNome = MINHA_VENDA.GeralNomeEmpresa
            CLASSE.EmpresaCabecalho = AjudaRelatorioDepreciado.CRIAR_CABECALHO_PARA_A4_HORIZONTAL()

            CLASSE.ProdutoNome = ITEM.DesignacaoDoProduto
            CLASSE.ProdutoQuantidade = ITEM.QuantidadeTexto
            CLASSE.ProdutoPrecoUnitario = ITEM.PrecoUnitarioTexto
            CLASSE.ProdutoValorDesconto = ITEM.DescontoComercialTexto
            CLASSE.ProdutoTaxaDesconto = ITEM.TaxaDoDescontoTexto
            CLASSE.ProdutoTaxaImposto = ITEM.TaxaDoImpostoDeConsumoTexto
            CLASSE.ProdutoTotal = ITEM.PrecoTotalTexto

            ' Sale totals are copied into every row unchanged, so whichever row the report reads
            ' for the totals section shows the same amounts.
            CLASSE.GlobalValorBruto = MINHA_VENDA.GlobalValorVendaBrutaTexto
            CLASSE.GlobalDescontoComercial = MINHA_VENDA.GlobalValorDescontoComercialTexto
            CLASSE.GlobalImpostoIva = MINHA_VENDA.GlobalValorImpostoIvaTexto
            CLASSE.GlobalBrutoComIva = MINHA_VENDA.GlobalValorLiquidoComImpostoTexto
            CLASSE.GlobalDescontoFinanceiro = MINHA_VENDA.GlobalValorDescontoFinanceiroTexto
            CLASSE.GlobalAdiantamentos = MINHA_VENDA.ValorAdiantadoTexto
            CLASSE.GlobalRetencaoNaFonteTotal = MINHA_VENDA.GlobalValorRetencaoTotalTexto
            CLASSE.GlobalValorLiquido = MINHA_VENDA.GlobalValorLiquidoPorPagarTexto
            CLASSE.GlobalValorLiquidoExtensao = MINHA_VENDA.GlobalValorLiquidoPorPagarExtenso

            ' The originality marker and title are fixed texts here; they do not vary with the
            ' sale or with the method's other arguments.
            CLASSE.FacturaInfoOriginalidade = "Original"
            CLASSE.FacturaCodigoVendaAGT = MINHA_VENDA.CodigoDoDocumentoNoSaft
            CLASSE.FacturaTitulo = "Listagem de Documentos Emitidos"

            ' Operator text comes from the logged-in session in Navegacao, not from the sale, so
            ' it reflects whoever prints the document.
            CLASSE.FacturaNomeOperador = Navegacao.GeneroFuncionarioLogado

            CLASSE.FacturaPublicidadeAG = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO()
            CLASSE.FacturaInfoCertificadoAGT = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_DO_CERTIFICADO()

            CLASSE.RelatorioCaminhoLogoEmpresa = CAMINHO_DO_LOGOTIPO
            CLASSE.RelatorioCaminhoLogoQR = CAMINHO_DO_QR_CODIGO

            CLASSE.ClienteNome = MINHA_VENDA.NomeCliente
            CLASSE.ClienteCabecalho = MINHA_VENDA.ClienteCabecalho

            ' These sale texts overwrite the footer and certificate values built by
            ' AjudaRelatorioDepreciado a few lines earlier, so the sale's own texts are the ones
            ' kept.
            CLASSE.FacturaInfoCertificadoAGT = MINHA_VENDA.RelatorioInfoCertificado
            CLASSE.FacturaPublicidadeAG = MINHA_VENDA.RelatorioPublicidadeRelatario


            ' The general-info titles and values are filled from the same two sale texts used for
            ' certificate and publicity.
            CLASSE.FacturaInfoGeralTitulos = MINHA_VENDA.RelatorioInfoCertificado
            CLASSE.FacturaInfoGeralValores = MINHA_VENDA.RelatorioPublicidadeRelatario

            CLASSE.FacturaInfoGeralTudo = MINHA_VENDA.FacturaInfoGeralTudo
            CLASSE.FacturaComentarioGeral = MINHA_VENDA.ObservacaTotal

            ' Both amount-in-words properties receive the same sale text, which repeats the value
            ' already given to GlobalValorLiquidoExtensao above.
            CLASSE.GlobalValorLiquidoExtenso = MINHA_VENDA.GlobalValorLiquidoPorPagarExtenso
            CLASSE.GlobalValorLiquidoExtensao = MINHA_VENDA.GlobalValorLiquidoPorPagarExtenso

            ' Each table, VAT, withholding, exemption, banks and payment methods, arrives as
            ' parallel strings, one per column, and the report must keep their entries aligned.
            CLASSE.IvaDescricoes = MINHA_VENDA.QuadroIvaDescricoes
            CLASSE.IvaTaxas = MINHA_VENDA.QuadroIvaTaxas
            CLASSE.IvaIncidencias = MINHA_VENDA.QuadroIvaIncidencias
            CLASSE.IvaValores = MINHA_VENDA.QuadroIvaValores

            CLASSE.RetencaoDescricoes = MINHA_VENDA.QuadroIpuDescricoes
            CLASSE.RetencaoTaxas = MINHA_VENDA.QuadroIpuTaxas
            CLASSE.RetencaoIncidencias = MINHA_VENDA.QuadroIpuIncidencias
            CLASSE.RetencaoValores = MINHA_VENDA.QuadroIpuValores

            ' Exemption columns are filled by position: the sale's description, rate, incidence
            ' and value texts go to the number, code, name and comment properties.
            CLASSE.IsencoesNumeros = MINHA_VENDA.QuadroIsencaoDescricoes
            CLASSE.IsencoesCodigos = MINHA_VENDA.QuadroIsencaoTaxas
            CLASSE.IsencoesNomes = MINHA_VENDA.QuadroIsencaoIncidencias
            CLASSE.IsencoesComentarios = MINHA_VENDA.QuadroIsencaoValores
            ' Integer count of exempt products, the only non-string value copied from the sale.
            CLASSE.IsencoesTotalIsentos = MINHA_VENDA.TotalProdutosIsentos

            CLASSE.BancosNumeros = MINHA_VENDA.QuadroBancosNumeracao
            CLASSE.BancosNomes = MINHA_VENDA.QuadroBancosNomes
            CLASSE.BancosContas = MINHA_VENDA.QuadroBancosContas
            CLASSE.BancosIbans = MINHA_VENDA.QuadroBancosIbans

            CLASSE.FormaDePagamentoNumero = MINHA_VENDA.QuadroFormaPagamentoNumero
            CLASSE.FormaDePagamentoCodigo = MINHA_VENDA.QuadroFormaPagamentoCodigo
            CLASSE.FormaDePagamentoNome = MINHA_VENDA.QuadroFormaPagamentoNome
            CLASSE.FormaDePagamentoValor = MINHA_VENDA.QuadroFormaPagamentoValor

            ' The certificate text is assigned once more just before the row is added, so the
            ' sale's RelatorioInfoCertificado is its final value.
            CLASSE.FacturaInfoCertificadoAGT = MINHA_VENDA.RelatorioInfoCertificado
            LISTA.Add(CLASSE)

        Next

        ' The list holds the rows in item order, each a separate instance, so changing one row
        ' does not affect the others.
        Return LISTA

    End Function


End Class
