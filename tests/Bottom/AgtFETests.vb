Imports FacturacaoElectronica
Imports Newtonsoft.Json.Linq
Imports Xunit

' 002 against the tax authority stand-in (stubs/AgtFE, started by stubs/services.sh on
' 127.0.0.1, port AGT_FE_PORTA or 8381): a series is requested, a sale of that series is
' submitted, and its state is read back, each through the program's own request classes.
Public Class AgtFETests
    Private Shared ReadOnly Servidor As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("AGT_FE_PORTA"), "8381") & "/sigt/fe/v1/"

    <Fact>
    Public Sub SerieFacturaEEstado()
        Dim Programador = EM_PEM(NOVO_PAR_DE_CHAVES().Private)
        Dim Empresa = EM_PEM(NOVO_PAR_DE_CHAVES().Private)
        Dim Nif = "5000000001"

        Dim RespostaSerie = SolicitarSerie.SOLICITAR_SERIE_DESTE_TIPO_DE_DOCUMENTO1(True, Nif, 2026, "FT", "1", "N", Servidor & "solicitarSerie", "utilizador", "senha", Programador, Empresa, False)
        Dim Serie = ApiRespostaFE.CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN(RespostaSerie)
        Assert.Equal("1", Serie.CodigoResultado)

        Dim Documento = "FT " & Serie.CodigoSerie & "/1"
        Dim St = CRIAR_BASE_DE_DADOS(
            "INSERT INTO tb01Clientes (CodigoCliente, Designacao, Endereco, Contribuinte, CodigoPais, CodigoProvincia, CodigoMunicipio) VALUES ('C01', 'Cliente Um', 'Rua 1', '5417000001', 'AO', 'LDA', '01');" & vbLf &
            "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoDoDocumentoNoSaft, TipoDeEmissao, DataRegistoDiario, CodigoCliente, EstadoDoDocumento, GlobalValorLiquidoComImposto, FormasDePagamento) VALUES ('V01', '" & Documento & "', 'FT', '2026-03-04 10:00:00', 'C01', 'N', 1140, '<FormasdePagamento><Forma><Codigo>NU</Codigo><Nome>Numerário</Nome><Valor>1140</Valor></Forma></FormasdePagamento>');" & vbLf &
            "INSERT INTO tb03DetalheVendaMercadorias (CodigoVenda, CodigoProduto, PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto, ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, TaxaDoDesconto, TaxaRetencao, ValorUnitarioRetencao, NomeRetencao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT) " &
            "VALUES ('V01', 'P01', 1000, 1, 1000, 140, 14, 'Caderno', 0, 'UN', '', '', 0, 'NOR', 'IVA', 'IVA', 0, 0, 0, '', 'NS', '');")
        Dim Ficheiro = FicheiroFE.CRIAR_JSON_FICHEIRO1(True, St, Nif, New List(Of String) From {Documento}, Programador, Empresa, False, False)
        Dim Registo = JObject.Parse(SolicitarSerie.ENVIAR_FACTURAS_NA_AGT(Ficheiro, Servidor & "registarFactura", "utilizador", "senha"))
        Dim Pedido = CStr(Registo("requestID"))
        Assert.False(String.IsNullOrEmpty(Pedido), Registo.ToString())

        Dim RespostaEstado = ConsultarFactura27.OBTER_ESTADO1(True, "1.0", Guid.NewGuid().ToString(), Pedido, Nif, 2026, "FT", "1", "N", Servidor & "obterEstado", "utilizador", "senha", Programador, Empresa, False)
        Dim Estado = ConsultarFactura27.CONVERTER_DE_JSON_PARA_OBJETO(RespostaEstado)
        Assert.Equal(Documento, Estado.documentStatusList.Single().documentNo)
        Assert.Equal("V", Estado.documentStatusList.Single().documentStatus)
    End Sub
End Class
