Imports System.IO
Imports System.Net
Imports System.Threading.Tasks
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports Xunit
Imports JalviZa

' 001 FrmMonitorFACTURACAO: the program's own sales server on port 8080, answering from the session's
' database; the counter (016 SalesScreen) starts a sale on it, fills its lists from it, adds an item,
' puts a client on the sale and concludes it.
<Collection("Ecras")>
Public Class MonitorFACTURACAOTests

    ''' <summary>
    ''' POSTs Json50 to the monitor's route while the screen's thread keeps its messages going.
    ''' </summary>
    Private Shared Function PEDIR(Rota50 As String, Json50 As String) As String
        Dim Pedido = Task.Run(Function()
                                  Using Cliente As New WebClient With {.Encoding = Text.Encoding.UTF8}
                                      Return Cliente.UploadString("http://127.0.0.1:8080/" & Rota50, Json50)
                                  End Using
                              End Function)
        Dim Limite = Now.AddSeconds(30)
        While Not Pedido.IsCompleted AndAlso Now < Limite
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Assert.True(Pedido.IsCompleted, "O servidor não respondeu a " & Rota50)
        Return Pedido.Result
    End Function

    ''' <summary>
    ''' Keeps the screens' messages going until the condition holds (at most 30 seconds).
    ''' </summary>
    Private Shared Sub ESPERAR(Condicao50 As Func(Of Boolean))
        Dim Limite = Now.AddSeconds(30)
        While Not Condicao50() AndAlso Now < Limite
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    <Fact>
    Public Sub VendaPeloBalcaoNoServidorDoPrograma()
        VendasTests.PREPARAR_CHAVE()
        Base001.INICIAR(Base001.CLIENTES & vbLf & Base001.DOCUMENTOS & vbLf & Base001.PRODUTO(1, "P1", "Arroz", 1000, 10) & vbLf & Base001.PRODUTO(2, "P2", "Cimento", 20000, 10) & vbLf &
            "UPDATE tb03Produtos SET TaxaRetencaoNaFonte = 6.5 WHERE CodigoProduto = 'P2';" & vbLf & "UPDATE tb03LoteProdutos SET CustoAdicionalUnitario = 0;" & vbLf &
            "UPDATE tb03Produtos SET PrecoFixoDeCompra = 500, QuantidadeGrossista = 0, DescontoDePromocao = 0, DescontoDePromocaoUnidade = 0, DesignacaoDoMotivo = '', TempoDeGarantia = 0, CodigoCategoriaImpostoAGT = 'NOR', NomeDaUnidade = 'Unidade', ApelidoDaUnidade = 'UN';" & vbLf &
            "UPDATE tb03Produtos SET DescontoDePromocao = 10 WHERE CodigoProduto = 'P2';" & vbLf &
            "UPDATE tb100FormasDePgmto SET Comentario = '', TaxaDesconto = 0;" & vbLf &
            "UPDATE tb01Clientes SET Endereco = 'Luanda', Telefone2 = '', Email = '', Site = '', Comentario = '', CodigoDeContas = '', NomeCidade = 'Luanda', CodigoPostal = '', NumeroDoFax = '', " &
            "IdAutoFacturacao = '', EnderecoDeExpedicao = '', EnderecoDeFacturacao = '', NomeDaRua = '', NumeroDaPorta = '', NomeDeContactoNaEmpresa = '', LimiteDeCredito = 0, CompanyName = '', " &
            "EnderecoPadraoXML = '', NumeroComprasDeProduto = 0, NumeroComprasDeServicos = 0, VolumeDeCompras = 0, DataDaPrimeiraCompra = '2026-01-01 00:00:00', DataDaUltimaCompra = '2026-01-01 00:00:00', SaldoContacorrente = 0, CanalDeNotificacao = '';")
        Assert.True(Diario.ADICIONAR_DIARIO_INCLUIR_CAIXA_GERAL1("admin", Now.Date, False))
        CaixaIndividual.ADICIONAR1("admin", Now.Date, "1000")

        Dim Monitor As New FrmMonitorFACTURACAO, Balcao As New Torvalor.ClienteServidor.SalesScreen
        Monitor.Show()
        Try
            Assert.True(CBool(JObject.Parse(PEDIR("ping", ""))("online")))
            Dim Erro = Assert.Throws(Of AggregateException)(Function() PEDIR("nada", "")).InnerException
            Assert.Contains("Rota não encontrada", New StreamReader(CType(Erro, WebException).Response.GetResponseStream).ReadToEnd())

            Balcao.rodapeConexao.Text = "API"
            Balcao.rodapeUsername.Text = "admin"
            Balcao.rodapeCodigoCliente.Text = "0"
            CType(Balcao.Controls.Find("StatusStrip1", True)(0), StatusStrip).Items("rodapeCodigoTipoDocumento").Text = "FR"
            Balcao.Show()
            Dim Clientes = CType(Balcao.Controls.Find("comboClientes", True)(0), ComboBox)
            Dim Formas = CType(Balcao.Controls.Find("comboFormaPagamento", True)(0), ComboBox)
            Dim Produtos = CType(Balcao.Controls.Find("tabelaPRODUTOS", True)(0), DataGridView)
            Dim Cesto = CType(Balcao.Controls.Find("tabelaPRODUTOSDOCEXTO", True)(0), DataGridView)
            ESPERAR(Function() Clientes.Items.Count > 0 AndAlso Formas.Items.Count > 0 AndAlso Produtos.Rows.Count > 0 AndAlso Balcao.rodapeCodigoVenda.Text <> "Vazio")
            Assert.Equal({"Consumidor Final"}, Clientes.Items.Cast(Of String))
            Assert.Equal({"Numerário"}, Formas.Items.Cast(Of String))
            Assert.Equal("Arroz", Produtos.Rows(0).Cells(2).Value)
            Dim CodigoVenda = Balcao.rodapeCodigoVenda.Text
            Assert.Equal("admin", Base001.CONSULTAR("SELECT Username FROM tb03VendasMercadoria WHERE CodigoVenda = '" & CodigoVenda & "'"))

            ' The counter's "Adicionar" with Arroz selected: one unit taken from stock into the sale.
            Produtos.Rows(0).Selected = True
            Ecras.CLICAR(Balcao, "Button1")
            ESPERAR(Function() Cesto.Rows.Count > 0)
            Assert.Equal("Arroz", Cesto.Rows(0).Cells(2).Value)
            Assert.Equal("1.0", Base001.CONSULTAR("SELECT Quantidade FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = '" & CodigoVenda & "'"))
            Assert.Equal("9", Base001.CONSULTAR("SELECT Existencia FROM tb03LoteProdutos WHERE CodigoProduto = 'P1'"))
            Assert.Equal("9.0", Base001.CONSULTAR("SELECT EstoqueActual FROM tb03Produtos WHERE CodigoProduto = 'P1'"))
            ' The panel's TOTAL À PAGAR follows the basket.
            Assert.Equal("1.140,00", Balcao.Controls.Find("legendaTotalPorPagar", True)(0).Text)
            ' Cimento, 10% off, withholds 6.5%: 18000 + IVA; above 20000 the withholding (1170) leaves the total to pay.
            Produtos.ClearSelection()
            Produtos.Rows(1).Selected = True
            Ecras.CLICAR(Balcao, "Button1")
            ESPERAR(Function() Cesto.Rows.Count > 1)
            Assert.Equal("20.490,00", Balcao.Controls.Find("legendaTotalPorPagar", True)(0).Text)

            ' The client that FrmEscolherCliente puts on the sale: a known one, then an unknown one, which fails.
            For Each Cliente In {"0|Sucesso", "C99|Falha"}
                Dim Pedido = Torvalor.ClienteServidor.EnvioPadrao.CRIAR_RESPOSTA_JSON(Cliente.Split("|"c)(0), "", CodigoVenda)
                Assert.Equal(Cliente.Split("|"c)(1), JObject.Parse(PEDIR("actualizarclientenavenda", Pedido))("Resposta").ToString)
            Next

            ' CONCLUIR paid "Numerário": the counter shows the document (its message closed) and closes.
            Formas.SelectedItem = "Numerário"
            Ecras.FECHAR_DIALOGOS(Sub()
                                      Ecras.CLICAR(Balcao, "botaoConcluir")
                                      ESPERAR(Function() Balcao.IsDisposed)
                                  End Sub)
            Assert.True(Balcao.IsDisposed)
            ' The sale is confirmed under its signed SAF-T document, with its tax table, and the client's movement is kept.
            Dim Documento = Base001.CONSULTAR("SELECT CodigoDoDocumentoNoSaft FROM tb03VendasMercadoria WHERE CodigoVenda = '" & CodigoVenda & "' AND Confirmada")
            Assert.Equal("FR FR7026S44427N/1", Documento)
            Assert.Contains("""IncidenciaIva"":""18000"",""ValorIva"":""2520""", Base001.CONSULTAR("SELECT QuadroDeImpostosJSON FROM tb03VendasMercadoria WHERE CodigoVenda = '" & CodigoVenda & "'"))
            ' Its withholding table: Cimento's discounted base and the 1170 withheld on it.
            Assert.Contains("""IncidenciaIpu"":""18000"",""ValorIpu"":""1170""", Base001.CONSULTAR("SELECT QuadroDeRetencoesJSON FROM tb03VendasMercadoria WHERE CodigoVenda = '" & CodigoVenda & "'"))
            Assert.NotEqual("", Base001.CONSULTAR("SELECT AssinaturaDigital FROM tb100DocumentosSaft WHERE CodigoDocumento = '" & Documento & "' AND GrossTotalNoHash = '21660.00'"))
            Assert.Equal("21660.0", Base001.CONSULTAR("SELECT ValorMovimento FROM tb01MovimentosDoCliente WHERE CodigoDoDocumento = '" & Documento & "'"))
            ' The 20490 handed over in cash is what the FR was paid.
            Assert.Equal("20490|20490", Base001.CONSULTAR("SELECT CAST(ValorCaixa AS INT) || '|' || CAST(GlobalValorLiquidadoNaFactura AS INT) FROM tb03VendasMercadoria WHERE CodigoVenda = '" & CodigoVenda & "'"))
        Finally
            ' The screen's "Parar" button stops the server; closing the screen leaves it running.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Monitor.botaoPararServidor1, {EventArgs.Empty})
            Balcao.Close()
            Monitor.Close()
        End Try
    End Sub
End Class
