' Builds a printable receipt model from an OLE DB database. The constructor reads one header row
' of tb100RecibosDePagamento for the given receipt code and maps its columns by position into
' properties. It then closes that connection and derives the net total. It formats amounts through
' Converter, fills the payment table from the stored JSON and takes header, footer and general
' text from AjudaRelatorioDepreciado. Last, it calls LISTAR_FACTURAS_DESTE_RECIBO, which opens its
' own connection to load the receipt's detail lines.
Imports Torvalor

Public Class MeuReciboDepreciado
    Public Property CodigoRecibo As String
    Public Property CodigoReciboAGT As String
    Public Property CodigoFacturaPrincipal As String
    Public Property CodigoFacturaAGT As String
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property Username As String

    ' Codigos GlOBAl Primeiro
    Public Property GlobalTotalBruto As Double
    Public Property GlobalTotalBrutoTexto As String
    Public Property GlobalTotalDesconto As Double
    Public Property GlobalTotalDescontoTexto As String
    ''' <summary>
    ''' GlobalTotalLiquido is not read from the database; the constructor sets it to
    ''' GlobalTotalBruto minus GlobalTotalDesconto after both are loaded.
    ''' </summary>
    Public Property GlobalTotalLiquido As Double
    Public Property GlobalTotalLiquidoTexto As String
    ''' <summary>
    ''' ValorPagoBanco comes from the ValorBanco column at index 5, and ValorPagoCaixa from
    ''' ValorCaixa at index 4.
    ''' </summary>
    Public Property ValorPagoBanco As Double 'banco
    Public Property ValorPagoCaixa As Double ' caixa 

    Public Property TipoDeEmissao As String 'cabecalho
    Public Property NifDoCliente As String 'cabecalho
    Public Property TelefoneDoCliente As String 'cabecalho
    Public Property CodigoDoDocumentoNoSaft As String 'cabecalho
    Public Property NomeCompletoDoUtilizador As String 'cabecalho
    Public Property ClienteCabecalho As String
    Public Property RelatorioPublicidadeRelatario As String
    Public Property RelatorioInfoCertificado As String

    'Quadro FactInformacaoGeralDeFacturas
    Public Property FacturaInfoGeralTitulos As String
    ''' <summary>
    ''' The constructor sets FacturaInfoGeralTitulos and FacturaInfoGeralValores to empty strings;
    ''' only FacturaInfoGeralTudo receives content.
    ''' </summary>
    Public Property FacturaInfoGeralValores As String
    Public Property FacturaInfoGeralTudo As String

    ' LISTA_DE_FACTURAS
    Public Property Lista_de_Itens As List(Of DetalheReciboParaRelatorio)

    ' QUADRO DE FORMA DE PAGAMENTO
    Public Property QuadroFormaPagamentoNumero As String
    Public Property QuadroFormaPagamentoCodigo As String
    Public Property QuadroFormaPagamentoNome As String
    Public Property QuadroFormaPagamentoValor As String
    ' Rodapé
    Public Property DataRegistoDiario As Date
    ''' <summary>
    ''' DataHoraEmissao is filled from the DataHoraEstadoDoc column at index 10.
    ''' </summary>
    Public Property DataHoraEmissao As String
    Public Property CodigoANoFiscal As String
    Public Property Estado As String

    ' Dados para o multimoeda
    Public Property CodigoMoeda As String
    ''' <summary>
    ''' TaxaDecambio is kept as text. Every amount in this class is formatted with "AOA", whatever
    ''' CodigoMoeda holds.
    ''' </summary>
    Public Property TaxaDecambio As String
    Public Property QuadroDePagamentosJSON As String
    ''' <summary>
    ''' A matching header row must exist, and each mapped column must be non-null. Read's result is
    ''' not checked, so with no match the first column access raises, and assigning DBNull to a
    ''' typed property raises an InvalidCastException. In both cases the Finally still closes the
    ''' connection.
    ''' </summary>
    Public Sub New(CodigoRecibo50 As String)

        Dim afc As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand

        afc.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ' Open is called before the Try, so if it fails, the Finally that closes the connection
        ' does not run.
        afc.Open()
        Try

        Dim leitor As OleDb.OleDbDataReader

        Dim Chunk1 As String = "CodigoCliente, CodigoRecibo, CodigoTipoDocumento, ValorRecibo,"
        Dim Chunk2 As String = "ValorCaixa, ValorBanco, DataRegistoDiario, Username,"
        Dim Chunk3 As String = "AnoFiscal, EstadoDoDocumento, DataHoraEstadoDoc, FormasDePagamento,"
        Dim Chunk4 As String = "EmitidoMesmo, CodigoDocAGT, CodigoVendaOuPs,"
        Dim Chunk5 As String = "NomeDoCliente, NifDoCliente, TelefoneCliente,"
        Dim Chunk6 As String = "CodigoMoeda, TaxaDeCambio, DescontoFinanceiro,"
        Dim Chunk7 As String = "QuadroDePagamentosJSON"

        Dim Chunk8 As String = ""

        ' Each chunk ends with a comma except Chunk7, so the joined list is valid SQL. The order
        ' of columns here fixes the leitor indices used below.
        Dim Chunk9 = (Chunk1 & Chunk2 & Chunk3 & Chunk4 & Chunk5 & Chunk6 & Chunk7 & Chunk8)

        Dim Chunk999 As String = " WHERE CodigoRecibo = ?"

        Dim QueryFinal As String = "SELECT " & Chunk9 & " FROM tb100RecibosDePagamento" & Chunk999 & ""

        comando.CommandText = QueryFinal
        comando.CommandType = CommandType.Text
        ' OLE DB binds "?" placeholders by position, so the parameter name does not matter. A
        ' Nothing code is sent as an empty string rather than as a null.
        comando.Parameters.AddWithValue("?", If(CodigoRecibo50, ""))

        comando.Connection = afc
        leitor = comando.ExecuteReader
        ' Only the first matching row is read; any further rows with the same CodigoRecibo are
        ' ignored.
        leitor.Read()

        ' CodigoCliente, CodigoRecibo, CodigoTipoDocumento, ValorRecibo,
        CodigoCliente = leitor(0)
        CodigoRecibo = leitor(1)
        TipoDeEmissao = leitor(2)

        ' ValorCaixa, ValorBanco, DataRegistoDiario, Username,
        GlobalTotalBruto = leitor(3)
        ValorPagoCaixa = leitor(4)
        ValorPagoBanco = leitor(5)

        DataRegistoDiario = leitor(6)
        Username = leitor(7)

        ' AnoFiscal, EstadoDoDocumento, DataHoraEstadoDoc, FormasDePagamento,
        CodigoANoFiscal = leitor(8)
        Estado = leitor(9)

        DataHoraEmissao = leitor(10)
        Dim FormasDePagamento As String = leitor(11)

        ' EmitidoMesmo, CodigoDocAGT, CodigoVendaOuPs,
        Dim EmitidoMesmo As Boolean = leitor(12)
        CodigoReciboAGT = leitor(13)
        ' CodigoFacturaPrincipal is taken from the CodigoVendaOuPs column at index 14.
        CodigoFacturaPrincipal = leitor(14)

        ' NomeDoCliente, NifDoCliente, TelefoneCliente,
        NomeCliente = leitor(15)
        NifDoCliente = leitor(16)
        TelefoneDoCliente = leitor(17)

        ' CodigoMoeda, TaxaDeCambio, DescontoFinanceiro,
        CodigoMoeda = leitor(18)
        TaxaDecambio = leitor(19)
        GlobalTotalDesconto = leitor(20)

        ' QuadroDePagamentosJSON
        QuadroDePagamentosJSON = leitor(21)

        Finally
            ' The connection is closed before the formatting and helper calls, so
            ' LISTAR_FACTURAS_DESTE_RECIBO later opens its own connection.
            afc.Close()
        End Try

        ' TOTAIS LIQUIDOS
        GlobalTotalLiquido = (GlobalTotalBruto - GlobalTotalDesconto)

        GlobalTotalBrutoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalBruto, False, "AOA", 4)
        GlobalTotalDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalDesconto, False, "AOA", 4)
        GlobalTotalLiquidoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalLiquido, False, "AOA", 4)

        ' ========== PREPARAR O TEXTO DO RELATORIO FINAL ======================================

        ' QUADRO_DE_FORMA_DE_PAGAMENTOS
        Dim QuadroP10 As New FacturaPagamentosDepreciado(QuadroDePagamentosJSON)
        QuadroFormaPagamentoNumero = QuadroP10.Numeracao
        QuadroFormaPagamentoCodigo = QuadroP10.CodigoFormaPagamento
        QuadroFormaPagamentoNome = QuadroP10.NomeForma
        QuadroFormaPagamentoValor = Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(QuadroP10.Valor), False, "AOA", 4)

        ' The client header uses the CodigoCliente read from the database, not the constructor's
        ' parameter.
        ClienteCabecalho = AjudaRelatorioDepreciado.Criar_Cabecalho_do_Cliente(CodigoCliente)
        RelatorioPublicidadeRelatario = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_RODAPE_PUBLICIDADE()
        RelatorioInfoCertificado = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_DO_CERTIFICADO()
        FacturaInfoGeralTitulos = ""
        FacturaInfoGeralValores = ""
        FacturaInfoGeralTudo = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_GERAL()

        ' LISTA_DE_FACTURAS
        Lista_de_Itens = LISTAR_FACTURAS_DESTE_RECIBO(CodigoRecibo50)
    End Sub
    ''' <summary>
    ''' Returns one DetalheReciboParaRelatorio for each detail row matching the receipt code. When
    ''' no rows match, the result is an empty list.
    ''' </summary>
    Public Function LISTAR_FACTURAS_DESTE_RECIBO(CodigoRecibo50 As String) As List(Of DetalheReciboParaRelatorio)

        Dim afc As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand

        afc.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        afc.Open()
        Try

        Dim leitor As OleDb.OleDbDataReader

        ' This column list fixes indices 0 to 12 in the loop; inserting a column shifts every
        ' later index.
        Dim Chunk1 As String = "CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata,"
        Dim Chunk2 As String = "IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, DescontoFinanceiro,"
        Dim Chunk3 As String = "ValorDaDivida, ValorPagoDestaVez, DataRegistoDiario, CodigoDaVendaOuPS,"
        Dim Chunk4 As String = "CodigoTipoDocumento, NumeroDaPrestacao"

        Dim Chunk5 As String = ""

        Dim Chunk6 = (Chunk1 & Chunk2 & Chunk3 & Chunk4 & Chunk5)

        Dim Chunk999 As String = " WHERE CodigoRecibo = ?"

        Dim QueryFinal As String = "SELECT " & Chunk6 & " FROM tb100RecibosDePagamentoDetalhes" & Chunk999 & ""

        comando.CommandText = QueryFinal
        comando.CommandType = CommandType.Text
        comando.Parameters.AddWithValue("?", If(CodigoRecibo50, ""))

        comando.Connection = afc
        leitor = comando.ExecuteReader

        ' The list is created before the loop, so a receipt with no detail rows yields an empty
        ' list rather than Nothing.
        Dim NDS As New List(Of DetalheReciboParaRelatorio)
        Dim ND As DetalheReciboParaRelatorio
        Do While leitor.Read
            ND = New DetalheReciboParaRelatorio
            ND.CodigoReciboDetalhe = leitor(0)
            ND.CodigoRecibo = leitor(1)
            ND.CodigoCaeNata = leitor(2)
            ND.IdInvoiceDeOrigemAGT = leitor(3)
            ND.DataFacturaOrigem = leitor(4)
            ND.DescricaoDaLinha = leitor(5)
            ND.DescontoFinanceiro = leitor(6)
            ND.ValorDaDivida = leitor(7)
            ND.ValorPagoDestaVez = leitor(8)
            ND.DataRegistoDiario = leitor(9)
            ND.CodigoDaVendaOuPS = leitor(10)

            ND.CodigoTipoDocumento = leitor(11)
            ND.NumeroDaPrestacao = leitor(12)

            ' The residual is the debt minus the payment and the discount. For example, debt 1000,
            ' paid 600, discount 50 gives 650 settled and residual 350.
            Dim Liquido As Double = ND.ValorPagoDestaVez + ND.DescontoFinanceiro
            ND.ValorResidual = ND.ValorDaDivida - Liquido

            ' Each amount gets a matching text property, so the report shows preformatted strings
            ' alongside the raw numbers.
            ND.ValorDaDividaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ND.ValorDaDivida, False, "AOA", 4)
            ND.DescontoFinanceiroTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(ND.DescontoFinanceiro), False, "AOA", 4)
            ND.ValorPagoDestaVezTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ND.ValorPagoDestaVez, False, "AOA", 4)
            ND.ValorResidualTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ND.ValorResidual, False, "AOA", 4)

            NDS.Add(ND)

        Loop

        ' The Return sits inside the Try, so the Finally closes the connection after the list is
        ' built and before control leaves the function.
        Return NDS
        Finally
            afc.Close()
        End Try
    End Function

End Class
