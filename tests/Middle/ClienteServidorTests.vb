Imports System.IO
Imports System.Net
Imports System.Threading
Imports Newtonsoft.Json.Linq
Imports Torvalor.ClienteServidor
Imports Xunit

' 016: the counter (SalesScreen) asks the program's HTTP server for its lists in JSON, and the
' server answers from the database through CriaJson, as FrmMonitorFACTURACAO does. Mono's Windows
' Forms wants one thread at a time, so the tests that show screens share one collection.
<Collection("Ecras")>
Public Class ClienteServidorTests
    Private Const Dados As String =
        "INSERT INTO tb01Clientes (CodigoCliente, Designacao, Contribuinte, Telefone1, Endereco, TipoDeContabilidade, Excluido) VALUES ('C01', 'Ana', '5417000001', '923000001', 'Rua 1', 'G', 0);" & vbLf &
        "INSERT INTO tb01Clientes (CodigoCliente, Designacao, Contribuinte, Telefone1, Endereco, TipoDeContabilidade, Excluido) VALUES ('C02', 'Bruno', '5417000002', '923000002', 'Rua 2', 'G', 0);" & vbLf &
        "INSERT INTO tb01Clientes (CodigoCliente, Designacao, Excluido) VALUES ('C03', 'Antigo', 1);" & vbLf &
        "INSERT INTO tb03Produtos (CodigoProduto, Designacao, EstoqueActual, EhServico, PrecoDeVenda, TaxaRetencaoNaFonte, TaxaDoImposto, Excluido) VALUES ('P01', 'Caderno', 10, 0, 500, 0, 14, 0);" & vbLf &
        "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoCliente, NomeCliente) VALUES ('V01', 'C01', 'Ana');" & vbLf &
        "INSERT INTO tb03DetalheVendaMercadorias (CodigoItemVenda, CodigoVenda, CodigoProduto, DesignacaoDoProduto, Quantidade, PrecoUnitario, Numeracao) VALUES ('I01', 'V01', 'P01', 'Caderno', 2, 500, 1);"

    ''' <summary>
    ''' Answers the counter's routes on localhost:8080 from the database, and keeps each request
    ''' body by route.
    ''' </summary>
    Private Shared Function SERVIDOR(St As String, Pedidos As Concurrent.ConcurrentDictionary(Of String, String)) As HttpListener
        Dim Ouvinte As New HttpListener
        Ouvinte.Prefixes.Add("http://localhost:8080/")
        Ouvinte.Start()
        Dim Fio As New Thread(
            Sub()
                While Ouvinte.IsListening
                    Dim Contexto As HttpListenerContext
                    Try
                        Contexto = Ouvinte.GetContext()
                    Catch ex As Exception
                        Exit While
                    End Try
                    Dim Json = New StreamReader(Contexto.Request.InputStream).ReadToEnd()
                    Dim Rota = Contexto.Request.Url.AbsolutePath.Trim("/"c)
                    Pedidos(Rota) = Json
                    Dim Resposta As String = "{}"
                    Select Case Rota
                        Case "inicializarvenda" : Resposta = Torvalor.ClienteServidor.Resposta.CRIAR_RESPOSTA_JSON("Sucesso", "V01")
                        Case "listarnomesdeclientes" : Resposta = CriaJson.CRIAR_JSON_DE_LISTA_DE_NOMES_DE_CLIENTES(St)
                        Case "listarnomesdeformasdepagamento" : Resposta = CriaJson.CRIAR_JSON_DE_LISTA_DE_NOMES_DE_formas(St)
                        Case "listarprodutos" : Resposta = CriaJson.CRIAR_LISTA_DE_PRODUTOS(St)
                        Case "listarprodutosdavenda" : Resposta = CriaJson.CRIAR_LISTA_DE_DETALHES(St, DadosListarProdutosDoCexto.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json).CodigoVenda)
                    End Select
                    Dim Bytes = Text.Encoding.UTF8.GetBytes(Resposta)
                    Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
                    Contexto.Response.Close()
                End While
            End Sub) With {.IsBackground = True}
        Fio.Start()
        Return Ouvinte
    End Function

    <Fact>
    Public Sub BalcaoPedeAsListasAoServidor()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Dados)
        Dim Pedidos As New Concurrent.ConcurrentDictionary(Of String, String)
        Dim Ouvinte = SERVIDOR(St, Pedidos)
        Dim Tela As New SalesScreen
        Try
            Tela.rodapeConexao.Text = "API"
            Tela.rodapeUsername.Text = "admin"
            Tela.rodapeCodigoCliente.Text = "C01"
            Tela.Show()
            Dim Clientes = CType(Tela.Controls.Find("comboClientes", True)(0), ComboBox)
            Dim Formas = CType(Tela.Controls.Find("comboFormaPagamento", True)(0), ComboBox)
            Dim Produtos = CType(Tela.Controls.Find("tabelaPRODUTOS", True)(0), DataGridView)
            Dim Limite = Now.AddSeconds(20)
            While (Clientes.Items.Count = 0 OrElse Formas.Items.Count = 0 OrElse Produtos.Rows.Count = 0 OrElse Tela.rodapeCodigoVenda.Text <> "V01") AndAlso Now < Limite
                Application.DoEvents()
                Thread.Sleep(20)
            End While

            Dim Inicio = JObject.Parse(Pedidos("inicializarvenda"))
            Assert.Equal("admin", Inicio("Username").ToString)
            Assert.Equal("C01", Inicio("CodigoCliente").ToString)
            Assert.Equal("V01", Tela.rodapeCodigoVenda.Text)
            Assert.Equal({"Ana", "Bruno", "Consumidor Final"}, Clientes.Items.Cast(Of String))
            Assert.Equal({"Numerário"}, Formas.Items.Cast(Of String))
            Assert.Equal("Caderno", Produtos.Rows(0).Cells(2).Value)
        Finally
            Tela.Close()
            Ouvinte.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub EscolherOClienteDaVenda()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Dados)

        Dim Pedido = EnvioPadrao.CRIAR_RESPOSTA_JSON("C02", "Bruno", "V01")
        Assert.Equal("Sucesso", Resposta.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(CriaJson.ACTUALIZAR_CLIENTE_NA_VENDA(St, Pedido)).Resposta)
        Dim Cliente = FacturacaoElectronica.DadosDoCliente.CONVERTER_DE_JSON_PARA_CLASSE(CriaJson.BUSCAR_UM_CLIENTE(St, "V01"))
        Assert.Equal("C02", Cliente.CodigoCliente)
        Assert.Equal("923000002", Cliente.TelefoneCliente)

        ' An unknown client leaves the sale as it was.
        Dim Desconhecido = EnvioPadrao.CRIAR_RESPOSTA_JSON("C99", "", "V01")
        Assert.Equal("Falha", Resposta.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(CriaJson.ACTUALIZAR_CLIENTE_NA_VENDA(St, Desconhecido)).Resposta)
        Assert.Equal("Bruno", FacturacaoElectronica.DadosDoCliente.CONVERTER_DE_JSON_PARA_CLASSE(CriaJson.BUSCAR_UM_CLIENTE(St, "V01")).NomeCliente)
    End Sub
End Class
