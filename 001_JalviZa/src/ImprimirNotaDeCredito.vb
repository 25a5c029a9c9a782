''' <summary>
''' Builds the row list a report reads for one sale document, with one row per sold item, each row
''' being a new instance of this same class. Each row carries that item's name, quantity, prices,
''' discount, tax and warranty text, plus the document-wide header, totals, tax, withholding,
''' exemption, bank and payment tables and delivery fields, copied unchanged into every row. One
''' method loads the sale through MinhaVenda from a Factura and a sale id, and resolves the logo and
''' QR image paths from the company data folder. The other loads the sale from a JSON string, uses
''' "Vazio" for the company header and operator, and leaves both image paths empty. Properties that
''' neither method assigns keep their initializer values.
''' </summary>
Public Class ImprimirNotaDeCredito
    '' ---- LISTA DE TODOS OS PRODUTOS DE UMA VENDA ---- ''
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA11(ByVal St50 As String, ByVal Empresa50 As Factura, ByVal IdVenda50 As String, ByVal Via50 As String, ByVal Numero_da_via50 As Integer) As List(Of ImprimirNotaDeCredito)

        ' MinhaVenda, built from St50, the company object and the sale id, is the single source
        ' for every document-level value and for the item list below. Later reads such as
        ' o.CodigoVenda and o.TipoDeEmissao depend on it being built first.
        Dim o As New MinhaVenda(St50, Empresa50, IdVenda50)
        Dim l As New List(Of DetalheVendaParaRelatorio)
        l = o.Lista_de_Itens
        ' The QR image path depends on the company data folder, the sale's emission type and its
        ' code. It is resolved once, before the loop, and the same string goes into every row.
        Dim Caminho_Do_CodigoQR As String = AjudaRelatorio.BUSCAR_CAMINHO_DO_CODIGO_QR(Empresa50.CaminhoPastaDados80, o.TipoDeEmissao, o.CodigoVenda)
        ' The logo path depends only on the company data folder, so it is also resolved once and
        ' shared by all rows.
        Dim Caminho As String = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(Empresa50.CaminhoPastaDados80)

        Dim Produto As DetalheVendaParaRelatorio
        Dim Lista As New List(Of ImprimirNotaDeCredito)

        ' The counter starts at 0 and is incremented before use, so the first item gets 1, the
        ' second 2, and so on. When Lista_de_Itens is empty the loop never runs and the method
        ' returns an empty list.
        Dim i As Integer = 0
        Dim detalhe As New ImprimirNotaDeCredito
        For Each Produto In l

            ' A fresh instance per item is required. Reusing one object would add the same
            ' reference to the list several times, and every row would then show the last item's
            ' values.
            detalhe = New ImprimirNotaDeCredito
            i = i + 1
            ' The running position is passed with a width of 3, so for example the fifth item
            ' sends 5 and 3 to the conversion. The result is a text ordinal in the order
            ' Lista_de_Itens returns the items.
            detalhe.ProdutoNumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 3)
            detalhe.FacturaCodigoVendaSige = o.CodigoVenda
            detalhe.EmpresaNome = o.GeralNomeEmpresa
            ' The company header comes from the Factura argument, not from the sale object. This
            ' differs from the company name on the line above, which is read from MinhaVenda.
            detalhe.EmpresaCabecalho = Empresa50.CabecalhoDaEmpresa
            detalhe.ProdutoNome = Produto.DesignacaoDoProduto
            detalhe.ProdutoQuantidade = Produto.QuantidadeTexto
            detalhe.ProdutoPrecoUnitario = Produto.PrecoUnitarioTexto
            detalhe.ProdutoValorDesconto = Produto.DescontoComercialTexto
            detalhe.ProdutoTaxaDesconto = Produto.TaxaDoDescontoTexto
            detalhe.ProdutoTaxaImposto = Produto.TaxaDoImpostoDeConsumoTexto
            detalhe.ProdutoTotal = Produto.PrecoTotalTexto

            ' The global totals below belong to the whole document, not to the item. They are
            ' repeated identically on every row so that a flat report can print them from any row.
            detalhe.GlobalValorBruto = o.GlobalValorVendaBrutaTexto
            detalhe.GlobalDescontoComercial = o.GlobalValorDescontoComercialTexto
            detalhe.GlobalImpostoIva = o.GlobalValorImpostoIvaTexto
            detalhe.GlobalBrutoComIva = o.GlobalValorLiquidoComImpostoTexto
            detalhe.GlobalDescontoFinanceiro = o.GlobalValorDescontoFinanceiroTexto
            detalhe.GlobalAdiantamentos = o.ValorAdiantadoTexto
            detalhe.GlobalRetencaoNaFonteTotal = o.GlobalValorRetencaoTotalTexto
            detalhe.GlobalValorLiquido = o.GlobalValorLiquidoPorPagarTexto
            detalhe.GlobalValorLiquidoExtensao = o.GlobalValorLiquidoPorPagarExtenso
            detalhe.GlobalValorLiquidoExtrangeiro = o.GlobalValorLiquidoPorPagarExtrangeiroTexto

            detalhe.FacturaTextoMoeda = o.TextoNomeMoeda

            ' The originality label and the title below are fixed literals for every row, whatever
            ' sale is loaded.
            detalhe.FacturaInfoOriginalidade = "Original"
            detalhe.FacturaCodigoVendaAGT = o.CodigoDoDocumentoNoSaft

            ' FacturaDataVenda and FacturaDataHoraVenda both receive the same text,
            ' o.FacturaDataVendaTexto.
            detalhe.FacturaDataVenda = o.FacturaDataVendaTexto
            detalhe.FacturaDataHoraVenda = o.FacturaDataVendaTexto
            detalhe.FacturaTitulo = "Listagem de Documentos Emitidos"

            detalhe.FacturaNomeOperador = Empresa50.NomeFuncionario
            ' These two fields are assigned again from the sale object further down. Because
            ' assignments run in order, the report receives the later values from MinhaVenda, not
            ' those from AjudaRelatorio.
            detalhe.FacturaPublicidadeAG = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO
            detalhe.FacturaInfoCertificadoAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO
            detalhe.RelatorioCaminhoLogoEmpresa = Caminho
            detalhe.RelatorioCaminhoLogoQR = Caminho_Do_CodigoQR
            detalhe.ClienteNome = o.NomeCliente
            detalhe.ClienteCabecalho = o.ClienteCabecalho

            detalhe.FacturaInfoCertificadoAGT = o.RelatorioInfoCertificado
            detalhe.FacturaPublicidadeAG = o.RelatorioPublicidadeRelatario

            ' The general-info titles and values reuse the same two sale properties just assigned
            ' to the certificate and advertising fields.
            detalhe.FacturaInfoGeralTitulos = o.RelatorioInfoCertificado
            detalhe.FacturaInfoGeralValores = o.RelatorioPublicidadeRelatario

            detalhe.FacturaInfoGeralTudo = o.FacturaInfoGeralTudo
            detalhe.FacturaComentarioGeral = o.ObservacaTotal

            ' Each table (IVA, withholding, exemptions, banks, payment forms) arrives as four
            ' parallel string properties on MinhaVenda. Each is copied as a whole string, and the
            ' row never splits it into lines.
            detalhe.IvaDescricoes = o.QuadroIvaDescricoes
            detalhe.IvaTaxas = o.QuadroIvaTaxas
            detalhe.IvaIncidencias = o.QuadroIvaIncidencias
            detalhe.IvaValores = o.QuadroIvaValores

            detalhe.RetencaoDescricoes = o.QuadroIpuDescricoes
            detalhe.RetencaoTaxas = o.QuadroIpuTaxas
            detalhe.RetencaoIncidencias = o.QuadroIpuIncidencias
            detalhe.RetencaoValores = o.QuadroIpuValores

            ' The exemption fields are filled from MinhaVenda properties whose names differ from
            ' the targets; the mapping shown here is the one the report receives.
            detalhe.IsencoesNumeros = o.QuadroIsencaoDescricoes
            detalhe.IsencoesCodigos = o.QuadroIsencaoTaxas
            detalhe.IsencoesNomes = o.QuadroIsencaoIncidencias
            detalhe.IsencoesComentarios = o.QuadroIsencaoValores
            detalhe.IsencoesTotalIsentos = o.TotalProdutosIsentos

            detalhe.BancosNumeros = o.QuadroBancosNumeracao
            detalhe.BancosNomes = o.QuadroBancosNomes
            detalhe.BancosContas = o.QuadroBancosContas
            detalhe.BancosIbans = o.QuadroBancosIbans

            detalhe.FormaDePagamentoNumero = o.QuadroFormaPagamentoNumero
            detalhe.FormaDePagamentoCodigo = o.QuadroFormaPagamentoCodigo
            detalhe.FormaDePagamentoNome = o.QuadroFormaPagamentoNome
            detalhe.FormaDePagamentoValor = o.QuadroFormaPagamentoValor

            detalhe.FacturaInfoCertificadoAGT = o.RelatorioInfoCertificado

            ' Both delivery quantities take the item's invoiced quantity, so the quantity to
            ' deliver always equals the quantity invoiced.
            detalhe.NotasQuantidadeFacturada = Produto.QuantidadeTexto
            detalhe.NotasQuantidadeEntregar = Produto.QuantidadeTexto
            detalhe.NotasDataEntrega = o.NotasDataEntrega
            ' Warranty period and end date come from the item, while the delivery date and
            ' signature date come from the document. This mixes per-row and per-document values.
            detalhe.NotasTempoGarantia = Produto.TempoDeGarantia
            detalhe.NotasDataFimGarantia = Produto.DataFimGarantiaTexto
            detalhe.FacturaDataAssinatura = o.FacturaDataAssinatura

            Lista.Add(detalhe)

        Next

        Return Lista
    End Function

    '' ---- LISTA DE TODOS OS PRODUTOS DE UMA VENDA11 ver 2---- ''
    Public Function LISTAR_APARTIR_DO_JSON(ByVal FacturaJson50 As String, ByVal Via50 As String, ByVal Numero_da_via50 As Integer) As List(Of ImprimirNotaDeCredito)

        ' The sale is rebuilt from the JSON text with "Vazio" as the second argument. No Factura
        ' is available here, so nothing below can read a company data folder or operator.
        Dim o As New MinhaVenda(FacturaJson50, "Vazio")
        Dim l As New List(Of DetalheVendaParaRelatorio)
        l = o.Lista_de_Itens
        ' Both image paths stay empty strings, so every row built from JSON carries no logo or QR
        ' path.
        Dim Caminho_Do_CodigoQR As String = ""
        Dim Caminho As String = ""

        Dim Produto As DetalheVendaParaRelatorio
        Dim Lista As New List(Of ImprimirNotaDeCredito)

        Dim i As Integer = 0
        Dim detalhe As New ImprimirNotaDeCredito
        For Each Produto In l

            ' A new instance per item is needed here too, for the same reason as in the first
            ' method.
            detalhe = New ImprimirNotaDeCredito
            i = i + 1
            detalhe.ProdutoNumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(i, 3)
            detalhe.FacturaCodigoVendaSige = o.CodigoVenda
            detalhe.EmpresaNome = o.GeralNomeEmpresa
            ' Without a Factura, the company header and the operator name below are filled with
            ' the literal "Vazio" instead of real data.
            detalhe.EmpresaCabecalho = "Vazio"
            detalhe.ProdutoNome = Produto.DesignacaoDoProduto
            detalhe.ProdutoQuantidade = Produto.QuantidadeTexto
            detalhe.ProdutoPrecoUnitario = Produto.PrecoUnitarioTexto
            detalhe.ProdutoValorDesconto = Produto.DescontoComercialTexto
            detalhe.ProdutoTaxaDesconto = Produto.TaxaDoDescontoTexto
            detalhe.ProdutoTaxaImposto = Produto.TaxaDoImpostoDeConsumoTexto
            detalhe.ProdutoTotal = Produto.PrecoTotalTexto

            detalhe.GlobalValorBruto = o.GlobalValorVendaBrutaTexto
            detalhe.GlobalDescontoComercial = o.GlobalValorDescontoComercialTexto
            detalhe.GlobalImpostoIva = o.GlobalValorImpostoIvaTexto
            detalhe.GlobalBrutoComIva = o.GlobalValorLiquidoComImpostoTexto
            detalhe.GlobalDescontoFinanceiro = o.GlobalValorDescontoFinanceiroTexto
            detalhe.GlobalAdiantamentos = o.ValorAdiantadoTexto
            detalhe.GlobalRetencaoNaFonteTotal = o.GlobalValorRetencaoTotalTexto
            detalhe.GlobalValorLiquido = o.GlobalValorLiquidoPorPagarTexto
            detalhe.GlobalValorLiquidoExtensao = o.GlobalValorLiquidoPorPagarExtenso
            detalhe.GlobalValorLiquidoExtrangeiro = o.GlobalValorLiquidoPorPagarExtrangeiroTexto

            detalhe.FacturaTextoMoeda = o.TextoNomeMoeda

            detalhe.FacturaInfoOriginalidade = "Original"
            detalhe.FacturaCodigoVendaAGT = o.CodigoDoDocumentoNoSaft

            detalhe.FacturaDataVenda = o.FacturaDataVendaTexto
            detalhe.FacturaDataHoraVenda = o.FacturaDataVendaTexto
            detalhe.FacturaTitulo = "Listagem de Documentos Emitidos"
            detalhe.FacturaNomeOperador = "Vazio"
            ' As in the first method, these two fields are reassigned from the sale object a few
            ' lines later, and those later values are the ones kept.
            detalhe.FacturaPublicidadeAG = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO
            detalhe.FacturaInfoCertificadoAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO
            detalhe.RelatorioCaminhoLogoEmpresa = Caminho
            detalhe.RelatorioCaminhoLogoQR = Caminho_Do_CodigoQR

            detalhe.ClienteNome = o.NomeCliente
            detalhe.ClienteCabecalho = o.ClienteCabecalho

            detalhe.FacturaInfoCertificadoAGT = o.RelatorioInfoCertificado
            detalhe.FacturaPublicidadeAG = o.RelatorioPublicidadeRelatario

            detalhe.FacturaInfoGeralTitulos = o.RelatorioInfoCertificado
            detalhe.FacturaInfoGeralValores = o.RelatorioPublicidadeRelatario

            detalhe.FacturaInfoGeralTudo = o.FacturaInfoGeralTudo
            detalhe.FacturaComentarioGeral = o.ObservacaTotal

            detalhe.IvaDescricoes = o.QuadroIvaDescricoes
            detalhe.IvaTaxas = o.QuadroIvaTaxas
            detalhe.IvaIncidencias = o.QuadroIvaIncidencias
            detalhe.IvaValores = o.QuadroIvaValores

            detalhe.RetencaoDescricoes = o.QuadroIpuDescricoes
            detalhe.RetencaoTaxas = o.QuadroIpuTaxas
            detalhe.RetencaoIncidencias = o.QuadroIpuIncidencias
            detalhe.RetencaoValores = o.QuadroIpuValores

            detalhe.IsencoesNumeros = o.QuadroIsencaoDescricoes
            detalhe.IsencoesCodigos = o.QuadroIsencaoTaxas
            detalhe.IsencoesNomes = o.QuadroIsencaoIncidencias
            detalhe.IsencoesComentarios = o.QuadroIsencaoValores
            detalhe.IsencoesTotalIsentos = o.TotalProdutosIsentos

            detalhe.BancosNumeros = o.QuadroBancosNumeracao
            detalhe.BancosNomes = o.QuadroBancosNomes
            detalhe.BancosContas = o.QuadroBancosContas
            detalhe.BancosIbans = o.QuadroBancosIbans

            detalhe.FormaDePagamentoNumero = o.QuadroFormaPagamentoNumero
            detalhe.FormaDePagamentoCodigo = o.QuadroFormaPagamentoCodigo
            detalhe.FormaDePagamentoNome = o.QuadroFormaPagamentoNome
            detalhe.FormaDePagamentoValor = o.QuadroFormaPagamentoValor

            detalhe.FacturaInfoCertificadoAGT = o.RelatorioInfoCertificado
            ' Quantity fields, warranty fields and the signature date follow the same rules as in
            ' the first method: per-item for quantities and warranty, per-document for the dates.
            detalhe.NotasQuantidadeFacturada = Produto.QuantidadeTexto
            detalhe.NotasQuantidadeEntregar = Produto.QuantidadeTexto
            detalhe.NotasDataEntrega = o.NotasDataEntrega
            detalhe.NotasTempoGarantia = Produto.TempoDeGarantia
            detalhe.NotasDataFimGarantia = Produto.DataFimGarantiaTexto
            detalhe.FacturaDataAssinatura = o.FacturaDataAssinatura

            Lista.Add(detalhe)

        Next

        ' The returned list has exactly one row per item returned by Lista_de_Itens, in the same
        ' order.
        Return Lista
    End Function

    '' ---- CABEÇALHO DA EMPRESA ---- ''
    Public Property EmpresaNome As String = "777777777777"

    Public Property EmpresaCabecalho As String = "777777777777"

    Public Property FacturaTitulo As String = "777777777777"

    Public Property FacturaPublicidadeAG As String = "777777777777"

    Public Property FacturaInfoCertificadoAGT As String = "777777777777"

    Public Property RelatorioCaminhoLogoEmpresa As String = "777777777777"

    Public Property RelatorioCaminhoLogoQR As String = "777777777777"

    '' ---- DADO DO OPERADOR ---- ''
    Public Property FacturaNomeOperador As String = "777777777777"

    Public Property FacturaCodigoVendaSige As String = "777777777777"

    Public Property FacturaCodigoVendaAGT As String = "777777777777"

    ''' <summary>
    ''' FacturaCodigoRequisicaoFE and FacturaCodigoVendaFE are never assigned by either method, so
    ''' the report always receives their initializer text.
    ''' </summary>
    Public Property FacturaCodigoRequisicaoFE As String = "777777777777"

    Public Property FacturaCodigoVendaFE As String = "777777777777"

    Public Property FacturaInfoOriginalidade As String = "777777777777"

    '' ---- LISTAGEM DO PRODUTO ---- ''
    Public Property ProdutoNumeroOrdem As String = "777"

    Public Property ProdutoNome As String = "7777777777777777777777777"

    Public Property ProdutoQuantidade As String = "777"

    Public Property ProdutoPrecoUnitario As String = "7777777"

    Public Property ProdutoTaxaDesconto As String = "77"

    Public Property ProdutoTaxaImposto As String = "77"

    Public Property ProdutoTotal As String = "777777777777"

    Public Property ProdutoValorDesconto As String = "777"

    '' ---- CABEÇALHO DO CLIENTE ---- ''
    Public Property ClienteNome As String

    Public Property ClienteCabecalho As String

    Public Property FacturaDataHoraVenda As String = "777777777777"

    ''' <summary>
    ''' FacturaDataVencimento is not assigned by either method and keeps its initializer.
    ''' </summary>
    Public Property FacturaDataVencimento As String = "777777777777"

    '' ---- MOEDA ---- ''
    Public Property FacturaNomeMoeda As String = "777777777777"

    Public Property FacturaTextoMoeda As String = "777777777777"

    Public Property FacturaCodigoMoeda As String = "777777777777"

    Public Property FacturaCambioMoeda As String = "777777777777"

    Public Property FacturaRegimeIVA As String = "777777777777"

    Public Property FacturaNarracaoEntrega As String = "777777777777"

    '' ---- INFO DE VALORES GLOBAIS ---- ''
    Public Property GlobalValorLiquidoExtensao As String = "777777777777"

    Public Property GlobalValorBruto As String = "777777777777"

    Public Property GlobalDescontoComercial As String = "777777777777"

    ''' <summary>
    ''' GlobalBrutoComDescontoComercial is not set by either method, unlike the other global totals
    ''' around it.
    ''' </summary>
    Public Property GlobalBrutoComDescontoComercial As String = "777777777777"

    Public Property GlobalImpostoIva As String = "777777777777"

    Public Property GlobalBrutoComIva As String = "777777777777"

    Public Property GlobalDescontoFinanceiro As String = "777777777777"

    Public Property GlobalRetencaoNaFonteTotal As String = "777777777777"

    Public Property GlobalAdiantamentos As String = "777777777777"

    Public Property GlobalValorLiquido As String = "777777777777"

    Public Property GlobalValorLiquidoExtrangeiro As String = "777777777777"

    ''' <summary>
    ''' TextoNomeMoeda is separate from FacturaTextoMoeda, and neither method assigns it.
    ''' </summary>
    Public Property TextoNomeMoeda As String = "777777777777"

    '' ---- INFO DOS QUADROS BANCARIOS ---- ''
    Public Property BancosNumeros As String = "777777777777"

    Public Property BancosContas As String = "777777777777"

    Public Property BancosIbans As String = "777777777777"

    Public Property BancosNomes As String = "777777777777"

    '' ---- INFO DO QUADRO DE RETENCAO ---- ''
    Public Property RetencaoDescricoes As String = "777777777777"

    Public Property RetencaoTaxas As String = "777777777777"

    Public Property RetencaoIncidencias As String = "777777777777"

    Public Property RetencaoValores As String = "777777777777"

    '' ---- INFO DO QUADRO DO IVA ---- ''
    Public Property IvaDescricoes As String = "777777777777"

    Public Property IvaTaxas As String = "777777777777"

    Public Property IvaIncidencias As String = "777777777777"

    Public Property IvaValores As String = "777777777777"

    '' ---- INFO DO QUADROS DE ISENCOES ---- ''
    Public Property IsencoesNumeros As String = "777777777777"

    Public Property IsencoesCodigos As String = "777777777777"

    Public Property IsencoesNomes As String = "777777777777"

    Public Property IsencoesComentarios As String = "777777777777"

    ''' <summary>
    ''' IsencoesTotalIsentos is the only numeric property. It receives o.TotalProdutosIsentos, which
    ''' is the same on every row of a document.
    ''' </summary>
    Public Property IsencoesTotalIsentos As Integer = 0

    '' ---- CONTEUDO DAS INFORMACOES GERAIS ---- ''
    Public Property FacturaInfoGeralTitulos As String = "777777777777"

    Public Property FacturaInfoGeralValores As String = "777777777777"

    ''' <summary>
    ''' FacturaInfoGeralTudo and FacturaComentarioGeral have no initializer, so they are Nothing
    ''' until a list method copies them from the sale.
    ''' </summary>
    Public Property FacturaInfoGeralTudo As String

    Public Property FacturaComentarioGeral As String

    '' ---- PROPRIEDADE DE CABEÇALHO DO RECIBO ---- ''
    Public Property FacturaDataVenda As String

    '' ---- PROPRIEDADE DO RODAPÉ DO RECIBO ---- ''
    Public Property FormaDePagamentoNumero As String = "777777777777"

    Public Property FormaDePagamentoCodigo As String = "777777777777"

    Public Property FormaDePagamentoNome As String = "777777777777"

    Public Property FormaDePagamentoValor As String = "777777777777"

    '' ---- PROPRIEDADE DA NOTA DE ENTREGA ---- ''
    Public Property NotasQuantidadeFacturada As String = "7777"

    Public Property NotasQuantidadeEntregar As String = "777777"

    Public Property NotasDataEntrega As String = "77777"

    Public Property NotasTempoGarantia As String = "7777"

    Public Property NotasDataFimGarantia As String = "77777"

    '' ---- DADOS INSERIDO NO FIM DO DOCUMENTO ---- ''
    Public Property FacturaDataAssinatura As String = "UÍGE, AOS 28 DE JANEIRO DE 2029"
End Class
