' Builds one payment receipt for a report from an OleDb database, given a connection string, a
' company object and a receipt code. The constructor reads the receipt header by column position
' and derives the net total and the formatted money texts. It then unpacks the stored
' payment-table JSON and pulls header, footer and general-info strings from the company object and
' report helpers. Last, it calls LISTAR_FACTURAS_DESTE_RECIBO to load the receipt's detail lines.
' Each query opens its own connection, and that connection is closed in a Finally block.
Imports System.Data.OleDb
Public Class MeuRecibo
    Property CodigoRecibo                   As String
    Property CodigoReciboAGT               As String
    Property CodigoFacturaPrincipal        As String
    Property CodigoFacturaAGT           As String
    Property CodigoCliente                 As String
    Property NomeCliente                   As String
    Property Username                      As String
    Property GlobalTotalBruto              As Double
    Property GlobalTotalBrutoTexto         As String
    Property GlobalTotalDesconto           As Double
    Property GlobalTotalDescontoTexto      As String
    Property GlobalTotalLiquido            As Double
    Property GlobalTotalLiquidoTexto       As String
    Property ValorPagoBanco                As Double
    Property ValorPagoCaixa                As Double
    Property TipoDeEmissao                 As String
    Property NifDoCliente                  As String
    Property TelefoneDoCliente             As String
    Property CodigoDoDocumentoNoSaft       As String
    Property NomeCompletoDoUtilizador      As String
    Property ClienteCabecalho              As String
    Property RelatorioPublicidadeRelatario As String
    Property RelatorioInfoCertificado      As String
    Property FacturaInfoGeralTitulos       As String
    Property FacturaInfoGeralValores       As String
    Property FacturaInfoGeralTudo          As String
    ''' <summary>
    ''' Filled at the end of the constructor by LISTAR_FACTURAS_DESTE_RECIBO, with one entry per
    ''' detail row of the receipt.
    ''' </summary>
    Property Lista_de_Itens                As List(Of DetalheReciboParaRelatorio)
    Property QuadroFormaPagamentoNumero    As String
    Property QuadroFormaPagamentoCodigo    As String
    Property QuadroFormaPagamentoNome      As String
    Property QuadroFormaPagamentoValor     As String
    Property DataRegistoDiario             As Date
    Property DataHoraEmissao               As String
    Property CodigoANoFiscal               As String
    Property Estado                        As String
    Property CodigoMoeda                 As String
    Property TaxaDecambio               As String
    Property QuadroDePagamentosJSON        As String

    ''' <summary>
    ''' Everything is loaded eagerly here, so a finished object needs two database round trips. The
    ''' second one starts only after the first connection has been closed.
    ''' </summary>
    Sub New(St50 As String, Empresa50 As Factura, CodigoRecibo50 As String)
        Dim conn As OleDbConnection : conn = New OleDbConnection
        Dim cmd  As OleDbCommand    : cmd  = New OleDbCommand

        conn.ConnectionString = St50
        conn.Open()

        Dim Ds As OleDbDataReader

        ' Each fragment except the last ends with a comma, so plain concatenation gives a valid
        ' column list. The fragment order also fixes the reader ordinals used below, so adding or
        ' moving a column means renumbering every Ds(n) after it.
        Dim CamposBase      As String = "CodigoCliente, CodigoRecibo, CodigoTipoDocumento, ValorRecibo,"
        Dim CamposCaixaBnc  As String = "ValorCaixa, ValorBanco, DataRegistoDiario, Username,"
        Dim CamposAnoFiscal As String = "AnoFiscal, EstadoDoDocumento, DataHoraEstadoDoc, FormasDePagamento,"

        ' Os seguintes dois campos podem vir com NADA
        Dim CamposFT        As String = "EmitidoMesmo, CodigoDocAGT, CodigoVendaOuPs,"
        Dim CamposClienteInf As String = "NomeDoCliente, NifDoCliente, TelefoneCliente,"
        Dim CamposCambio    As String = "CodigoMoeda, TaxaDeCambio, DescontoFinanceiro,"
        Dim CamposQuadro    As String = "QuadroDePagamentosJSON"

        Dim CamposExtra As String = ""

        ' CamposExtra is empty, so the list ends with QuadroDePagamentosJSON at ordinal 21.
        Dim Campos As String = CamposBase & CamposCaixaBnc & CamposAnoFiscal & CamposFT & CamposClienteInf & CamposCambio & CamposQuadro & CamposExtra

        ' OleDb binds "?" placeholders by position, not by name, so the single added parameter
        ' fills this one placeholder.
        Dim Where   As String = " WHERE CodigoRecibo = ?"

        Dim cmdText As String = "SELECT " & Campos & " FROM tb100RecibosDePagamento" & Where

        With cmd
            .CommandText = cmdText
            .CommandType = CommandType.Text
            .Connection = conn
            .Parameters.AddWithValue("@CodigoRecibo", CodigoRecibo50)

            Try
            Ds = .ExecuteReader()
            ' Only one row is read, and every property below comes from that row.
            Ds.Read()

            ' Some targets have a different name from their column. CodigoTipoDocumento goes to
            ' TipoDeEmissao, ValorRecibo to GlobalTotalBruto, DataHoraEstadoDoc to
            ' DataHoraEmissao, CodigoDocAGT to CodigoReciboAGT, CodigoVendaOuPs to
            ' CodigoFacturaPrincipal, and DescontoFinanceiro (ordinal 20) to GlobalTotalDesconto.
            CodigoCliente                 = Ds(0)
            CodigoRecibo                  = Ds(1)
            TipoDeEmissao                     = Ds(2)
            GlobalTotalBruto                        = Ds(3)
            ValorPagoCaixa                = Ds(4)
            ValorPagoBanco                = Ds(5)
            DataRegistoDiario             = Ds(6)
            Username                      = Ds(7)
            CodigoANoFiscal               = Ds(8)
            Estado                        = Ds(9)
            DataHoraEmissao               = Ds(10)
            Dim QuadroPagamento As String = Ds(11)
            Dim FoiEmitidoMesmo As Boolean = Ds(12)
            CodigoReciboAGT               = Ds(13)
            CodigoFacturaPrincipal        = Ds(14)
            NomeCliente                   = Ds(15)
            NifDoCliente                  = Ds(16)
            TelefoneDoCliente             = Ds(17)
            CodigoMoeda                 = Ds(18)
            TaxaDecambio               = Ds(19)
            GlobalTotalDesconto           = Ds(20)

            QuadroDePagamentosJSON        = Ds(21)

            Finally
                ' The connection is closed whether the read and the assignments succeed or throw,
                ' so an exception still reaches the caller.
                conn.Close()
            End Try
        End With

        ' The net amount is gross minus the financial discount. For example, a receipt value of
        ' 10000 with a discount of 500 gives 9500.
        GlobalTotalLiquido = GlobalTotalBruto - GlobalTotalDesconto

        ' All three totals go through the same client-format converter with the "AOA" currency
        ' code and the same flag and digit arguments, so they appear consistently on the report.
        GlobalTotalBrutoTexto   = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalBruto, False, "AOA", 4)
        GlobalTotalDescontoTexto    = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalDesconto, False, "AOA", 4)
        GlobalTotalLiquidoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(GlobalTotalLiquido, False, "AOA", 4)

        ' The payment table is rebuilt from the JSON just read. Its four parts are copied as
        ' strings into the Quadro properties for the report layout.
        Dim Pagamentos As New FacturaPagamentosDepreciado(QuadroDePagamentosJSON)

        QuadroFormaPagamentoNumero = Pagamentos.Numeracao
        QuadroFormaPagamentoCodigo = Pagamentos.CodigoFormaPagamento
        QuadroFormaPagamentoNome   = Pagamentos.NomeForma
        QuadroFormaPagamentoValor  = Pagamentos.Valor

        ' The client header comes from the company object passed in, while the advertising footer
        ' and certificate text come from shared report helpers.
        ClienteCabecalho              = Empresa50.CabecalhoDoCliente
        RelatorioPublicidadeRelatario = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_PUBLICIDADE()
        RelatorioInfoCertificado      = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()

        ' The separate title and value strings are left empty. All general information goes into
        ' FacturaInfoGeralTudo, which receives DataRegistoDiario for both of its date arguments.
        FacturaInfoGeralTitulos = ""
        FacturaInfoGeralValores = ""
        FacturaInfoGeralTudo    = AjudaRelatorio.CRIAR_INFORMACAO_GERAL(TipoDeEmissao, DataRegistoDiario, DataRegistoDiario, "AOA", Empresa50.NomeFuncionario, "Vazio")

        ' This reuses the caller's connection string and receipt code rather than the code read
        ' back from the row.
        Lista_de_Itens = LISTAR_FACTURAS_DESTE_RECIBO(St50, CodigoRecibo50)

    End Sub

    ''' <summary>
    ''' Runs a query on the detail table filtered by receipt code, turns each row into a
    ''' DetalheReciboParaRelatorio, and computes the residual debt and formatted texts for each
    ''' line.
    ''' </summary>
    Function LISTAR_FACTURAS_DESTE_RECIBO(St50 As String, CodigoRecibo50 As String) As List(Of DetalheReciboParaRelatorio)
        Dim conn As OleDbConnection : conn = New OleDbConnection
        Dim cmd  As OleDbCommand    : cmd  = New OleDbCommand

        conn.ConnectionString = St50
        conn.Open()

        Dim Ds As OleDbDataReader

        ' As in the header query, the fragment order fixes the ordinals 0 to 12 read inside the
        ' loop. DataDocOrigem is stored into DataFacturaOrigem.
        Dim CamposDaTabela1 As String = "CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata,"
        Dim CamposDaTabela2 As String = "IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, DescontoFinanceiro,"
        Dim CamposDaTabela3 As String = "ValorDaDivida, ValorPagoDestaVez, DataRegistoDiario, CodigoDaVendaOuPS,"
        Dim CamposDaTabela4 As String = "CodigoTipoDocumento, NumeroDaPrestacao"

        Dim CamposExtra As String = ""

        Dim Campos As String = CamposDaTabela1 & CamposDaTabela2 & CamposDaTabela3 & CamposDaTabela4 & CamposExtra

        Dim Where   As String = " WHERE CodigoRecibo = ?"

        Dim cmdText As String = "SELECT " & Campos & " FROM tb100RecibosDePagamentoDetalhes" & Where

        With cmd
            .CommandText = cmdText
            .CommandType = CommandType.Text
            .Connection = conn
            .Parameters.AddWithValue("@CodigoRecibo", CodigoRecibo50)

            Try
            Ds = .ExecuteReader()

            ' The list starts empty, so a receipt with no detail rows yields an empty list rather
            ' than Nothing.
            Dim Lista_de_Itens As New List(Of DetalheReciboParaRelatorio)

            Do While Ds.Read()
                Dim Item As New DetalheReciboParaRelatorio

                Item.CodigoReciboDetalhe = Ds(0)
                Item.CodigoRecibo        = Ds(1)
                Item.CodigoCaeNata       = Ds(2)

                Item.IdInvoiceDeOrigemAGT = Ds(3)
                Item.DataFacturaOrigem    = Ds(4)
                Item.DescricaoDaLinha     = Ds(5)

                ' Ordinals 6 to 8 hold the discount, the debt and the amount paid, and they feed
                ' the residual calculation below.
                Item.DescontoFinanceiro   = Ds(6)
                Item.ValorDaDivida        = Ds(7)
                Item.ValorPagoDestaVez    = Ds(8)

                Item.DataRegistoDiario = Ds(9)
                Item.CodigoDaVendaOuPS = Ds(10)

                Item.CodigoTipoDocumento = Ds(11)
                Item.NumeroDaPrestacao   = Ds(12)

                ' Calculos.

                Dim ValorPago As Double =  Item.ValorPagoDestaVez  +  Item.DescontoFinanceiro

                ' The residual is the debt minus the payment and the discount. For example, a debt
                ' of 10000 with 6000 paid and a discount of 500 gives ValorPago 6500 and a
                ' residual of 3500.
                Item.ValorResidual = Item.ValorDaDivida - ValorPago

                ' Each line's four amounts are formatted with the same converter arguments as the
                ' receipt totals, so the columns match the header figures.
                Item.ValorDaDividaTexto      = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Item.ValorDaDivida, False, "AOA", 4)
                Item.DescontoFinanceiroTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Item.DescontoFinanceiro, False, "AOA", 4)
                Item.ValorPagoDestaVezTexto  = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Item.ValorPagoDestaVez, False, "AOA", 4)
                Item.ValorResidualTexto      = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Item.ValorResidual, False, "AOA", 4)

                Lista_de_Itens.Add(Item)
            Loop

            ' The Return runs inside Try, so the Finally block closes the connection before the
            ' caller receives the list.
            Return Lista_de_Itens
            Finally
                conn.Close()
            End Try
        End With
    End Function

End Class
