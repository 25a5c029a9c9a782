' Builds the rows that describe one sale document for printing: each instance is one row, and the
' function at the end turns a sale into a list of them. The constructor gives most properties a
' fixed starting text. LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA11 loads the sale once through
' MinhaVenda, resolves the QR and logo image paths once, and then creates one new instance per
' sale item. Each row gets its own item columns plus a copy of the same sale-wide header, totals,
' tax, exemption, bank and payment values, so the returned list is a flat table in which the
' document-level data repeats on every line. Almost every value is already formatted text; only
' the exemption count is an integer.
Imports Newtonsoft.Json

''' <summary>
''' Instances only store values. The listing function reads nothing from the instance it is called
''' on and builds every row as a fresh instance, so rows share no state with each other or with the
''' caller's instance.
''' </summary>
Public Class ImprimirFactura

    ''' <summary>
    ''' Gives most properties a fixed, non-empty starting text whose length differs from field to
    ''' field, and sets the exemption count to zero. ClienteNome, ClienteCabecalho,
    ''' FacturaInfoGeralTudo and FacturaComentarioGeral are not assigned here, so on a fresh
    ''' instance they are Nothing and code reading them must allow for that.
    ''' </summary>
    Sub New()
        EmpresaNome = "777777777777"
        EmpresaCabecalho = "777777777777"
        FacturaTitulo = "777777777777"
        FacturaPublicidadeAG = "777777777777"
        FacturaInfoCertificadoAGT = "777777777777"
        RelatorioCaminhoLogoEmpresa = "777777777777"
        RelatorioCaminhoLogoQR = "777777777777"
        FacturaNomeOperador = "777777777777"
        FacturaCodigoVendaSige = "777777777777"
        FacturaCodigoVendaAGT = "777777777777"
        ' The listing function never assigns FacturaCodigoRequisicaoFE or FacturaCodigoVendaFE, so
        ' every row it returns keeps these two constructor values.
        FacturaCodigoRequisicaoFE = "777777777777"
        FacturaCodigoVendaFE = "777777777777"
        FacturaInfoOriginalidade = "777777777777"
        ' The per-item starting values are shorter than the header ones. The listing function
        ' overwrites all eight item columns for each row, so these texts only remain on an
        ' instance that is never filled.
        ProdutoNumeroOrdem = "777"
        ProdutoNome = "7777777777777777777777777"
        ProdutoQuantidade = "777"
        ProdutoPrecoUnitario = "7777777"
        ProdutoTaxaDesconto = "77"
        ProdutoTaxaImposto = "77"
        ProdutoTotal = "777777777777"
        ProdutoValorDesconto = "777"
        ' The listing function does not assign any property from FacturaDataHoraVenda through
        ' FacturaNarracaoEntrega, so rows it returns carry these constructor texts unchanged.
        FacturaDataHoraVenda = "777777777777"
        FacturaDataVencimento = "777777777777"
        FacturaNomeMoeda = "777777777777"
        FacturaCodigoMoeda = "777777777777"
        FacturaCambioMoeda = "777777777777"
        FacturaRegimeIVA = "777777777777"
        FacturaNarracaoEntrega = "777777777777"
        GlobalValorLiquidoExtensao = "777777777777"
        GlobalValorBruto = "777777777777"
        GlobalDescontoComercial = "777777777777"
        ' GlobalBrutoComDescontoComercial is the one total that the listing function does not
        ' assign, so returned rows keep this starting text for it.
        GlobalBrutoComDescontoComercial = "777777777777"
        GlobalImpostoIva = "777777777777"
        GlobalBrutoComIva = "777777777777"
        GlobalDescontoFinanceiro = "777777777777"
        GlobalRetencaoNaFonteTotal = "777777777777"
        GlobalAdiantamentos = "777777777777"
        GlobalValorLiquido = "777777777777"
        BancosNumeros = "777777777777"
        BancosContas = "777777777777"
        BancosIbans = "777777777777"
        BancosNomes = "777777777777"
        RetencaoDescricoes = "777777777777"
        RetencaoTaxas = "777777777777"
        RetencaoIncidencias = "777777777777"
        RetencaoValores = "777777777777"
        IvaDescricoes = "777777777777"
        IvaTaxas = "777777777777"
        IvaIncidencias = "777777777777"
        IvaValores = "777777777777"
        IsencoesNumeros = "777777777777"
        IsencoesCodigos = "777777777777"
        IsencoesNomes = "777777777777"
        IsencoesComentarios = "777777777777"
        ' The exemption count is the only numeric value; zero here matches the Int32 default. The
        ' listing function replaces it with the sale's count of exempt products.
        IsencoesTotalIsentos = 0
        FacturaInfoGeralTitulos = "777777777777"
        FacturaInfoGeralValores = "777777777777"
        ' The four payment-method properties are auto-implemented, so they have no explicit
        ' backing field below. They are seeded here and replaced on each row from the sale's
        ' payment table.
        FormaDePagamentoNumero = "777777777777"
        FormaDePagamentoCodigo = "777777777777"
        FormaDePagamentoNome = "777777777777"
        FormaDePagamentoValor = "777777777777"
    End Sub

    ''' <summary>
    ''' Backing fields for the document header: company identity, titles, footer and certificate
    ''' texts, image paths, the operator and several codes of the sale. Each is exposed unchanged by
    ''' the property of the same name, with no validation.
    ''' </summary>
    Private _EmpresaNome As String
    Private _EmpresaCabecalho As String
    Private _FacturaTitulo As String
    Private _FacturaPublicidadeAG As String
    Private _FacturaInfoCertificadoAGT As String
    Private _RelatorioCaminhoLogoEmpresa As String
    Private _RelatorioCaminhoLogoQR As String
    Private _FacturaNomeOperador As String
    Private _FacturaCodigoVendaSige As String
    Private _FacturaCodigoVendaAGT As String
    Private _FacturaCodigoRequisicaoFE As String
    Private _FacturaCodigoVendaFE As String
    Private _FacturaInfoOriginalidade As String

    ''' <summary>
    ''' Per-item columns. These are the only values that differ between rows built for one sale, and
    ''' all of them arrive as text already formatted by the sale item, so this class does no number
    ''' formatting.
    ''' </summary>
    Private _ProdutoNumeroOrdem As String
    Private _ProdutoNome As String
    Private _ProdutoQuantidade As String
    Private _ProdutoPrecoUnitario As String
    Private _ProdutoTaxaDesconto As String
    Private _ProdutoTaxaImposto As String
    Private _ProdutoTotal As String
    Private _ProdutoValorDesconto As String

    ''' <summary>
    ''' The customer fields get no value in the constructor. They stay Nothing until the listing
    ''' function copies the sale's customer name and header block into them.
    ''' </summary>
    Private _ClienteNome As String
    Private _ClienteCabecalho As String

    Private _FacturaDataHoraVenda As String
    Private _FacturaDataVencimento As String
    Private _FacturaNomeMoeda As String
    Private _FacturaCodigoMoeda As String
    Private _FacturaCambioMoeda As String
    Private _FacturaRegimeIVA As String
    Private _FacturaNarracaoEntrega As String

    ''' <summary>
    ''' The payable amount written out in words, filled from the sale next to the numeric payable
    ''' total.
    ''' </summary>
    Private _GlobalValorLiquidoExtensao As String

    ''' <summary>
    ''' Totals in the order listed: gross, commercial discount, gross after that discount, VAT,
    ''' gross with VAT, financial discount, withholding, advances and the payable amount. All are
    ''' text, so the class does no arithmetic between them and cannot check that they agree.
    ''' </summary>
    Private _GlobalValorBruto As String
    Private _GlobalDescontoComercial As String
    Private _GlobalBrutoComDescontoComercial As String
    Private _GlobalImpostoIva As String
    Private _GlobalBrutoComIva As String
    Private _GlobalDescontoFinanceiro As String
    Private _GlobalRetencaoNaFonteTotal As String
    Private _GlobalAdiantamentos As String
    Private _GlobalValorLiquido As String ' A pagar

    ''' <summary>
    ''' The bank, withholding, VAT and exemption groups are each four strings copied from the
    ''' matching table of the sale, and they are kept exactly as the sale supplies them.
    ''' </summary>
    Private _BancosNumeros As String
    Private _BancosContas As String
    Private _BancosIbans As String
    Private _BancosNomes As String

    Private _RetencaoDescricoes As String
    Private _RetencaoTaxas As String
    Private _RetencaoIncidencias As String
    Private _RetencaoValores As String

    Private _IvaDescricoes As String
    Private _IvaTaxas As String
    Private _IvaIncidencias As String
    Private _IvaValores As String

    Private _IsencoesNumeros As String
    Private _IsencoesCodigos As String
    Private _IsencoesNomes As String
    Private _IsencoesComentarios As String

    ''' <summary>
    ''' As an Int32 this defaults to zero even without the explicit assignment in the constructor.
    ''' </summary>
    Private _IsencoesTotalIsentos As Int32

    ''' <summary>
    ''' The listing function fills these from the sale's certificate and advertising texts, not from
    ''' sale properties with matching names, so a report that reads these fields shows those texts.
    ''' </summary>
    Private _FacturaInfoGeralTitulos As String
    Private _FacturaInfoGeralValores As String

    Public Property EmpresaNome As String
        Get
            Return _EmpresaNome
        End Get
        Set(value As String)
            _EmpresaNome = value
        End Set
    End Property

    Public Property EmpresaCabecalho As String
        Get
            Return _EmpresaCabecalho
        End Get
        Set(value As String)
            _EmpresaCabecalho = value
        End Set
    End Property

    Public Property FacturaTitulo As String
        Get
            Return _FacturaTitulo
        End Get
        Set(value As String)
            _FacturaTitulo = value
        End Set
    End Property

    Public Property FacturaPublicidadeAG As String
        Get
            Return _FacturaPublicidadeAG
        End Get
        Set(value As String)
            _FacturaPublicidadeAG = value
        End Set
    End Property

    Public Property FacturaInfoCertificadoAGT As String
        Get
            Return _FacturaInfoCertificadoAGT
        End Get
        Set(value As String)
            _FacturaInfoCertificadoAGT = value
        End Set
    End Property

    Public Property RelatorioCaminhoLogoEmpresa As String
        Get
            Return _RelatorioCaminhoLogoEmpresa
        End Get
        Set(value As String)
            _RelatorioCaminhoLogoEmpresa = value
        End Set
    End Property

    Public Property RelatorioCaminhoLogoQR As String
        Get
            Return _RelatorioCaminhoLogoQR
        End Get
        Set(value As String)
            _RelatorioCaminhoLogoQR = value
        End Set
    End Property

    Public Property FacturaNomeOperador As String
        Get
            Return _FacturaNomeOperador
        End Get
        Set(value As String)
            _FacturaNomeOperador = value
        End Set
    End Property

    Public Property FacturaCodigoVendaSige As String
        Get
            Return _FacturaCodigoVendaSige
        End Get
        Set(value As String)
            _FacturaCodigoVendaSige = value
        End Set
    End Property

    Public Property FacturaCodigoVendaAGT As String
        Get
            Return _FacturaCodigoVendaAGT
        End Get
        Set(value As String)
            _FacturaCodigoVendaAGT = value
        End Set
    End Property

    Public Property FacturaCodigoRequisicaoFE As String
        Get
            Return _FacturaCodigoRequisicaoFE
        End Get
        Set(value As String)
            _FacturaCodigoRequisicaoFE = value
        End Set
    End Property

    Public Property FacturaCodigoVendaFE As String
        Get
            Return _FacturaCodigoVendaFE
        End Get
        Set(value As String)
            _FacturaCodigoVendaFE = value
        End Set
    End Property

    Public Property FacturaInfoOriginalidade As String
        Get
            Return _FacturaInfoOriginalidade
        End Get
        Set(value As String)
            _FacturaInfoOriginalidade = value
        End Set
    End Property

    Public Property ProdutoNumeroOrdem As String
        Get
            Return _ProdutoNumeroOrdem
        End Get
        Set(value As String)
            _ProdutoNumeroOrdem = value
        End Set
    End Property

    Public Property ProdutoNome As String
        Get
            Return _ProdutoNome
        End Get
        Set(value As String)
            _ProdutoNome = value
        End Set
    End Property

    Public Property ProdutoQuantidade As String
        Get
            Return _ProdutoQuantidade
        End Get
        Set(value As String)
            _ProdutoQuantidade = value
        End Set
    End Property

    Public Property ProdutoPrecoUnitario As String
        Get
            Return _ProdutoPrecoUnitario
        End Get
        Set(value As String)
            _ProdutoPrecoUnitario = value
        End Set
    End Property

    Public Property ProdutoTaxaDesconto As String
        Get
            Return _ProdutoTaxaDesconto
        End Get
        Set(value As String)
            _ProdutoTaxaDesconto = value
        End Set
    End Property

    Public Property ProdutoTaxaImposto As String
        Get
            Return _ProdutoTaxaImposto
        End Get
        Set(value As String)
            _ProdutoTaxaImposto = value
        End Set
    End Property

    Public Property ProdutoTotal As String
        Get
            Return _ProdutoTotal
        End Get
        Set(value As String)
            _ProdutoTotal = value
        End Set
    End Property

    Public Property ProdutoValorDesconto As String
        Get
            Return _ProdutoValorDesconto
        End Get
        Set(value As String)
            _ProdutoValorDesconto = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike most properties, this one has no constructor value, so reading it on a fresh instance
    ''' returns Nothing.
    ''' </summary>
    Public Property ClienteNome As String
        Get
            Return _ClienteNome
        End Get
        Set(value As String)
            _ClienteNome = value
        End Set
    End Property

    Public Property ClienteCabecalho As String
        Get
            Return _ClienteCabecalho
        End Get
        Set(value As String)
            _ClienteCabecalho = value
        End Set
    End Property

    Public Property FacturaDataHoraVenda As String
        Get
            Return _FacturaDataHoraVenda
        End Get
        Set(value As String)
            _FacturaDataHoraVenda = value
        End Set
    End Property

    Public Property FacturaDataVencimento As String
        Get
            Return _FacturaDataVencimento
        End Get
        Set(value As String)
            _FacturaDataVencimento = value
        End Set
    End Property

    Public Property FacturaNomeMoeda As String
        Get
            Return _FacturaNomeMoeda
        End Get
        Set(value As String)
            _FacturaNomeMoeda = value
        End Set
    End Property

    Public Property FacturaCodigoMoeda As String
        Get
            Return _FacturaCodigoMoeda
        End Get
        Set(value As String)
            _FacturaCodigoMoeda = value
        End Set
    End Property

    Public Property FacturaCambioMoeda As String
        Get
            Return _FacturaCambioMoeda
        End Get
        Set(value As String)
            _FacturaCambioMoeda = value
        End Set
    End Property

    Public Property FacturaRegimeIVA As String
        Get
            Return _FacturaRegimeIVA
        End Get
        Set(value As String)
            _FacturaRegimeIVA = value
        End Set
    End Property

    Public Property FacturaNarracaoEntrega As String
        Get
            Return _FacturaNarracaoEntrega
        End Get
        Set(value As String)
            _FacturaNarracaoEntrega = value
        End Set
    End Property

    Public Property GlobalValorLiquidoExtensao As String
        Get
            Return _GlobalValorLiquidoExtensao
        End Get
        Set(value As String)
            _GlobalValorLiquidoExtensao = value
        End Set
    End Property

    Public Property GlobalValorBruto As String
        Get
            Return _GlobalValorBruto
        End Get
        Set(value As String)
            _GlobalValorBruto = value
        End Set
    End Property

    Public Property GlobalDescontoComercial As String
        Get
            Return _GlobalDescontoComercial
        End Get
        Set(value As String)
            _GlobalDescontoComercial = value
        End Set
    End Property

    Public Property GlobalBrutoComDescontoComercial As String
        Get
            Return _GlobalBrutoComDescontoComercial
        End Get
        Set(value As String)
            _GlobalBrutoComDescontoComercial = value
        End Set
    End Property

    Public Property GlobalImpostoIva As String
        Get
            Return _GlobalImpostoIva
        End Get
        Set(value As String)
            _GlobalImpostoIva = value
        End Set
    End Property

    Public Property GlobalBrutoComIva As String
        Get
            Return _GlobalBrutoComIva
        End Get
        Set(value As String)
            _GlobalBrutoComIva = value
        End Set
    End Property

    Public Property GlobalDescontoFinanceiro As String
        Get
            Return _GlobalDescontoFinanceiro
        End Get
        Set(value As String)
            _GlobalDescontoFinanceiro = value
        End Set
    End Property

    Public Property GlobalRetencaoNaFonteTotal As String
        Get
            Return _GlobalRetencaoNaFonteTotal
        End Get
        Set(value As String)
            _GlobalRetencaoNaFonteTotal = value
        End Set
    End Property

    Public Property GlobalAdiantamentos As String
        Get
            Return _GlobalAdiantamentos
        End Get
        Set(value As String)
            _GlobalAdiantamentos = value
        End Set
    End Property

    Public Property GlobalValorLiquido As String
        Get
            Return _GlobalValorLiquido
        End Get
        Set(value As String)
            _GlobalValorLiquido = value
        End Set
    End Property

    Public Property BancosNumeros As String
        Get
            Return _BancosNumeros
        End Get
        Set(value As String)
            _BancosNumeros = value
        End Set
    End Property

    Public Property BancosContas As String
        Get
            Return _BancosContas
        End Get
        Set(value As String)
            _BancosContas = value
        End Set
    End Property

    Public Property BancosIbans As String
        Get
            Return _BancosIbans
        End Get
        Set(value As String)
            _BancosIbans = value
        End Set
    End Property

    Public Property BancosNomes As String
        Get
            Return _BancosNomes
        End Get
        Set(value As String)
            _BancosNomes = value
        End Set
    End Property

    Public Property RetencaoDescricoes As String
        Get
            Return _RetencaoDescricoes
        End Get
        Set(value As String)
            _RetencaoDescricoes = value
        End Set
    End Property

    Public Property RetencaoTaxas As String
        Get
            Return _RetencaoTaxas
        End Get
        Set(value As String)
            _RetencaoTaxas = value
        End Set
    End Property

    Public Property RetencaoIncidencias As String
        Get
            Return _RetencaoIncidencias
        End Get
        Set(value As String)
            _RetencaoIncidencias = value
        End Set
    End Property

    Public Property RetencaoValores As String
        Get
            Return _RetencaoValores
        End Get
        Set(value As String)
            _RetencaoValores = value
        End Set
    End Property

    Public Property IvaDescricoes As String
        Get
            Return _IvaDescricoes
        End Get
        Set(value As String)
            _IvaDescricoes = value
        End Set
    End Property

    Public Property IvaTaxas As String
        Get
            Return _IvaTaxas
        End Get
        Set(value As String)
            _IvaTaxas = value
        End Set
    End Property

    Public Property IvaIncidencias As String
        Get
            Return _IvaIncidencias
        End Get
        Set(value As String)
            _IvaIncidencias = value
        End Set
    End Property

    Public Property IvaValores As String
        Get
            Return _IvaValores
        End Get
        Set(value As String)
            _IvaValores = value
        End Set
    End Property

    Public Property IsencoesNumeros As String
        Get
            Return _IsencoesNumeros
        End Get
        Set(value As String)
            _IsencoesNumeros = value
        End Set
    End Property

    Public Property IsencoesCodigos As String
        Get
            Return _IsencoesCodigos
        End Get
        Set(value As String)
            _IsencoesCodigos = value
        End Set
    End Property

    Public Property IsencoesNomes As String
        Get
            Return _IsencoesNomes
        End Get
        Set(value As String)
            _IsencoesNomes = value
        End Set
    End Property

    Public Property IsencoesComentarios As String
        Get
            Return _IsencoesComentarios
        End Get
        Set(value As String)
            _IsencoesComentarios = value
        End Set
    End Property

    ''' <summary>
    ''' This is the only property that is not a string. A report expression that joins it with text
    ''' has to convert it first.
    ''' </summary>
    Public Property IsencoesTotalIsentos As Int32
        Get
            Return _IsencoesTotalIsentos
        End Get
        Set(value As Int32)
            _IsencoesTotalIsentos = value
        End Set
    End Property


    Public Property FacturaInfoGeralTitulos As String
        Get
            Return _FacturaInfoGeralTitulos
        End Get
        Set(value As String)
            _FacturaInfoGeralTitulos = value
        End Set
    End Property

    Public Property FacturaInfoGeralValores As String
        Get
            Return _FacturaInfoGeralValores
        End Get
        Set(value As String)
            _FacturaInfoGeralValores = value
        End Set
    End Property

    ''' <summary>
    ''' FacturaInfoGeralTudo and FacturaComentarioGeral are auto-properties with no constructor
    ''' value. They stay Nothing until the listing function copies the sale's combined info text and
    ''' observation text into them.
    ''' </summary>
    Public Property FacturaInfoGeralTudo As String
    Public Property FacturaComentarioGeral As String
    Public Property FormaDePagamentoNumero As String
    Public Property FormaDePagamentoCodigo As String
    Public Property FormaDePagamentoNome As String
    Public Property FormaDePagamentoValor As String

    ''' <summary>
    ''' Builds one row per item of the sale identified by IdVenda50, reading every value through a
    ''' MinhaVenda built from St50, Empresa50 and IdVenda50. For example, a sale with three items
    ''' yields three rows numbered 1 to 3, each carrying the same header and totals. Each call
    ''' returns a new list, and a sale with no items gives an empty list.
    ''' </summary>
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA11(St50 As String, Empresa50 As Factura, IdVenda50 As String, Via50 As String, Numero_da_via50 As Integer) As List(Of ImprimirFactura)

        ' Built once, so every row reads the same sale state. Its item list drives the loop, and
        ' its properties supply every sale-level value, so how it handles an unknown IdVenda50
        ' decides what this function returns.
        Dim MinhaVendaAtual As New MinhaVenda(St50, Empresa50, IdVenda50)
        Dim ListaItens As New List(Of DetalheVendaParaRelatorio)

        ' The empty list created on the line above is replaced by the sale's own list. If that
        ' property returned Nothing, the For Each below would raise a NullReferenceException.
        ListaItens = MinhaVendaAtual.Lista_de_Itens
        ' Resolved once before the loop from the company data folder, the sale's emission type and
        ' its code. Every row then carries the same QR image path, and the lookup is not repeated
        ' for each item.
        Dim CaminhoCodigoQR As String = AjudaRelatorio.BUSCAR_CAMINHO_DO_CODIGO_QR(Empresa50.CaminhoPastaDados80, MinhaVendaAtual.TipoDeEmissao, MinhaVendaAtual.CodigoVenda)
        ' The logo path depends only on the company data folder, so it too is looked up once and
        ' shared by all rows.
        Dim CaminhoLogoEmpresa As String = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(Empresa50.CaminhoPastaDados80)

        Dim ListaDeVendas As New List(Of ImprimirFactura)

        ' Line counter for the order number. It is incremented before use, so the first item gets
        ' 1 and the last gets the item count.
        Dim ContagemItem As Integer = 0
        For Each MeuItemAtual As DetalheVendaParaRelatorio In ListaItens
            Dim DetalheItemAtual As New ImprimirFactura
            ContagemItem = ContagemItem + 1
            ' For the seventh item the helper receives 7 with length 3; the width and padding of
            ' the resulting text are decided by the helper, not here.
            DetalheItemAtual.ProdutoNumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ContagemItem, 3)
            DetalheItemAtual.FacturaCodigoVendaSige = MinhaVendaAtual.CodigoVenda

            ' The company name comes from the sale, while the header block comes from Empresa50,
            ' so the two are read from different objects.
            DetalheItemAtual.EmpresaNome = MinhaVendaAtual.GeralNomeEmpresa
            DetalheItemAtual.EmpresaCabecalho = Empresa50.CabecalhoDaEmpresa

            ' Item columns are copied as the item's preformatted text, so changes to number or
            ' currency formatting belong in DetalheVendaParaRelatorio, not here.
            DetalheItemAtual.ProdutoNome = MeuItemAtual.DesignacaoDoProduto
            DetalheItemAtual.ProdutoQuantidade = MeuItemAtual.QuantidadeTexto
            DetalheItemAtual.ProdutoPrecoUnitario = MeuItemAtual.PrecoUnitarioTexto
            DetalheItemAtual.ProdutoValorDesconto = MeuItemAtual.DescontoComercialTexto
            DetalheItemAtual.ProdutoTaxaDesconto = MeuItemAtual.TaxaDoDescontoTexto
            DetalheItemAtual.ProdutoTaxaImposto = MeuItemAtual.TaxaDoImpostoDeConsumoTexto
            DetalheItemAtual.ProdutoTotal = MeuItemAtual.PrecoTotalTexto

            ' Sale-wide totals are repeated on every row. With three items, the same payable text
            ' appears three times, so a report should read these values from any one row rather
            ' than combine them across rows.
            DetalheItemAtual.GlobalValorBruto = MinhaVendaAtual.GlobalValorVendaBrutaTexto
            DetalheItemAtual.GlobalDescontoComercial = MinhaVendaAtual.GlobalValorDescontoComercialTexto
            DetalheItemAtual.GlobalImpostoIva = MinhaVendaAtual.GlobalValorImpostoIvaTexto
            DetalheItemAtual.GlobalBrutoComIva = MinhaVendaAtual.GlobalValorLiquidoComImpostoTexto
            DetalheItemAtual.GlobalDescontoFinanceiro = MinhaVendaAtual.GlobalValorDescontoFinanceiroTexto
            DetalheItemAtual.GlobalAdiantamentos = MinhaVendaAtual.ValorAdiantadoTexto
            DetalheItemAtual.GlobalRetencaoNaFonteTotal = MinhaVendaAtual.GlobalValorRetencaoTotalTexto
            DetalheItemAtual.GlobalValorLiquido = MinhaVendaAtual.GlobalValorLiquidoPorPagarTexto
            DetalheItemAtual.GlobalValorLiquidoExtensao = MinhaVendaAtual.GlobalValorLiquidoPorPagarExtenso

            ' The copy label and the title are fixed literals, so every row of every call shows
            ' Original and the listing title, whatever the sale.
            DetalheItemAtual.FacturaInfoOriginalidade = "Original"
            ' The sale's document code as used in the SAF-T export, taken from the sale.
            DetalheItemAtual.FacturaCodigoVendaAGT = MinhaVendaAtual.CodigoDoDocumentoNoSaft
            DetalheItemAtual.FacturaTitulo = "Listagem de Documentos Emitidos"

            ' The operator name comes from Empresa50, not from the sale, so it reflects whatever
            ' Empresa50 holds at call time.
            DetalheItemAtual.FacturaNomeOperador = Empresa50.NomeFuncionario

            ' These two helper results are overwritten further down by the sale's advertising and
            ' certificate texts, so the later assignments decide what reaches the report. Removing
            ' those later lines would leave these helper texts on the row instead.
            DetalheItemAtual.FacturaPublicidadeAG = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO

            DetalheItemAtual.FacturaInfoCertificadoAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()

            ' Both image paths are the values resolved before the loop, identical on every row.
            DetalheItemAtual.RelatorioCaminhoLogoEmpresa = CaminhoLogoEmpresa

            DetalheItemAtual.RelatorioCaminhoLogoQR = CaminhoCodigoQR


            ' Customer name and header block from the sale. These are the first values ever given
            ' to the customer fields, which the constructor leaves as Nothing.
            DetalheItemAtual.ClienteNome = MinhaVendaAtual.NomeCliente
            DetalheItemAtual.ClienteCabecalho = MinhaVendaAtual.ClienteCabecalho

            ' These replace the helper values set above for the same two properties; within the
            ' loop body the last assignment to a property is the one kept.
            DetalheItemAtual.FacturaInfoCertificadoAGT = MinhaVendaAtual.RelatorioInfoCertificado
            DetalheItemAtual.FacturaPublicidadeAG = MinhaVendaAtual.RelatorioPublicidadeRelatario

            ' The general-info titles and values reuse the same two sale texts just assigned to
            ' the certificate and advertising properties.
            DetalheItemAtual.FacturaInfoGeralTitulos = MinhaVendaAtual.RelatorioInfoCertificado
            DetalheItemAtual.FacturaInfoGeralValores = MinhaVendaAtual.RelatorioPublicidadeRelatario
            ' Combined info text and the sale's total observation text; before this point both
            ' properties are Nothing on the new row.
            DetalheItemAtual.FacturaInfoGeralTudo = MinhaVendaAtual.FacturaInfoGeralTudo
            DetalheItemAtual.FacturaComentarioGeral = MinhaVendaAtual.ObservacaTotal

            ' The four VAT table columns, each copied as one string from the sale's VAT table.
            DetalheItemAtual.IvaDescricoes = MinhaVendaAtual.QuadroIvaDescricoes
            DetalheItemAtual.IvaTaxas = MinhaVendaAtual.QuadroIvaTaxas
            DetalheItemAtual.IvaIncidencias = MinhaVendaAtual.QuadroIvaIncidencias
            DetalheItemAtual.IvaValores = MinhaVendaAtual.QuadroIvaValores

            ' Withholding columns are taken from the sale's IPU table fields, one string per
            ' column.
            DetalheItemAtual.RetencaoDescricoes = MinhaVendaAtual.QuadroIpuDescricoes
            DetalheItemAtual.RetencaoTaxas = MinhaVendaAtual.QuadroIpuTaxas
            DetalheItemAtual.RetencaoIncidencias = MinhaVendaAtual.QuadroIpuIncidencias
            DetalheItemAtual.RetencaoValores = MinhaVendaAtual.QuadroIpuValores

            ' Exemption columns are filled from the sale's exemption fields in this order:
            ' descriptions go to numbers, rates to codes, incidences to names and values to
            ' comments.
            DetalheItemAtual.IsencoesNumeros = MinhaVendaAtual.QuadroIsencaoDescricoes
            DetalheItemAtual.IsencoesCodigos = MinhaVendaAtual.QuadroIsencaoTaxas
            DetalheItemAtual.IsencoesNomes = MinhaVendaAtual.QuadroIsencaoIncidencias
            DetalheItemAtual.IsencoesComentarios = MinhaVendaAtual.QuadroIsencaoValores

            ' Integer count of exempt products. It replaces the constructor's zero and is the only
            ' non-text value copied.
            DetalheItemAtual.IsencoesTotalIsentos = MinhaVendaAtual.TotalProdutosIsentos

            ' Bank numbering, names, accounts and IBANs from the sale's bank table, repeated on
            ' every row.
            DetalheItemAtual.BancosNumeros = MinhaVendaAtual.QuadroBancosNumeracao
            DetalheItemAtual.BancosNomes = MinhaVendaAtual.QuadroBancosNomes
            DetalheItemAtual.BancosContas = MinhaVendaAtual.QuadroBancosContas
            DetalheItemAtual.BancosIbans = MinhaVendaAtual.QuadroBancosIbans

            REM Formas de Pagamento
            DetalheItemAtual.FormaDePagamentoNumero = MinhaVendaAtual.QuadroFormaPagamentoNumero
            ' The remaining payment-method columns are copied from the sale's payment table, just
            ' like the number on the line above.
            DetalheItemAtual.FormaDePagamentoCodigo = MinhaVendaAtual.QuadroFormaPagamentoCodigo
            DetalheItemAtual.FormaDePagamentoNome = MinhaVendaAtual.QuadroFormaPagamentoNome
            DetalheItemAtual.FormaDePagamentoValor = MinhaVendaAtual.QuadroFormaPagamentoValor

            ' Final assignment of the certificate text. It uses the same sale property as the
            ' earlier assignment, so the row ends with the sale's text.
            DetalheItemAtual.FacturaInfoCertificadoAGT = MinhaVendaAtual.RelatorioInfoCertificado
            ' Each row is a separate instance added in item order, so the list order follows the
            ' sale's item list and matches the order numbers set above.
            ListaDeVendas.Add(DetalheItemAtual)
        Next

        ' One entry per item in ListaItens, in the same order; an empty item list returns an
        ' empty, non-null list.
        Return ListaDeVendas

    End Function

End Class
