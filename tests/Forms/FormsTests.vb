Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Every form and user control of the parts these tests reference is created, shown and
' closed without an exception (their resources and fonts load), on a database made from the shipped
' schema. The parts are found by reflection over the built assemblies beside the tests; a part the
' tests don't reference is not there.
<Collection("Ecras")>
Public Class FormsTests
    Private Shared ReadOnly Partes As String() = {"Eldatix", "Torvalor", "TorvalorJalviZa", "TorvalorACCESS", "FacturacaoElectronica",
        "TorvalorAGT", "ValteRix", "WeltaFen", "TorvalorRenletecRelatorios", "TorvalorClienteServidor", "TorvalorSoftwareEMPRESARIAL",
        "TorvalorEmpresaGERAL", "TorvalorUniversalForms", "TorvalorProdutoACCESS", "JalviZa", "RenletecFactura"}

    ' ModuloImprimirFactura's footer labels for the sale FR1 that the payment screen has just confirmed.
    Private Shared ReadOnly Impressao As String() = {"rodapeCodigoVendaJalnevan", "FR1", "rodapeCodigoVendaAGT", "FR FR7026S44427N/1", "rodapeCodigoTipoDocumento", "FR",
        "rodapeModelo", "A4-01", "rodapeCodigoTamanho", "A4", "rodapeCodigoCliente", "0", "rodapecaminhoPastaDados", "C:\Wimdows\System32\Dados", "rodapeUsername", "ana"}
    ' What the program's callers hand a screen in its hidden footer labels before it loads, beside the
    ' connection, and the rows that it then reads.
    Private Shared ReadOnly Chamadas As New Dictionary(Of String, String()) From {
        {"FrmMunicipios", {"rodapeCodigoProvinciaEmGestao", "Todas"}},
        {"FrmCambioDeSenha", {"rodaoeNomeDeUsuario", "ana", "rodapeEhRecuperacao", "False"}},
        {"FrmRecuperacaoSenha", {"rodapeUsername", "ana"}},
        {"FrmReciboAjustador", {"rodapeCodigorecibo", "R1", "rodapeReciboDetalhe", "D1"}},
        {"FrmDIreitosSeleccionados", {"textoNomedeUsuario", "ana"}},
        {"FrmAnoFiscal", {"rodapeAccao", "Novo"}},
        {"FrmCliente", {"rodapeCodigoCliente", "Novo"}},
        {"FrmFornecedor", {"rodapeCodigoCliente", "Novo"}},
        {"FrmDetalheDoEstado", {"rodapeCodigovenda", "V2"}},
        {"FrmInstalacaoMulti", {"rodapeConexao", JalviZa.Navegacao.BUSCAR_STRING_DE_CONEXAO_multi_empresas()}},
        {"FzLinhaDoCexto", {"rodapePrecoUnitario", "25", "rodapeQuantidade", "4"}},
        {"FrmAddEstoque", {"rodapeCodigoProduto", "P1", "rodapeusername", "ana"}},
        {"FrmEstoqueAdd", {"rodapeCodigoProduto", "P1"}},
        {"FrmInventarioREAL", {"rodapeCodigoInventario", "I1", "rodapeCodigoProduto", "P1"}},
        {"FrmConfigurarUtilizadorInicio", {"rodaoeNomeDeUsuario", "ana"}},
        {"FrmGerirNovasTabelas", {"rodapeStringDeConexao", Torvalor.JalviZa.Aplicacao.CRIAR_STRING_DE_CONEXAO_RAIZ()}},
        {"FrmTelaDeNC", {"rodapeActividade", "PS", "rodapeVendaOrigem", "PS1"}},
        {"FrmTelaVendaPagamento", {"rodapeCodigoVenda", "FR1", "rodapeCodigoTipoDocumento", "FR", "rodapeCodigoCliente", "0"}},
        {"FrmProdutoVDRG", {"rodapeCodigoProduto", "P1"}}, {"FrmProdutosPSRG", {"rodapeCodigoProduto", "Novo"}},
        {"FrmUniversalFacturaA4", {"rodapeCodigoVendaJalnevan", "V000001", "rodapeCodigoVendaAGT", "FT FT202601/1", "rodapeCodigoTipoDocumento", "FT", "rodapeModelo", "A4-01"}},
        {"FrmNCView2023", {"rodapeActividade", "GERAL", "rodapeCodigoFactura", "NC1"}},
        {"FrmFacturaA4", Impressao}, {"FrmFacturaAG", Impressao}, {"FrmNotasA4", Impressao}, {"FrmFacturaA4_TESTES", Impressao}}
    ' The rows that the screens read beyond those a company ships with (jalnevan-modelo.sql: the modules'
    ' rows, the signer, the categories GERAL, the unit, the taxes, the currencies...).
    Private Const Registos = "INSERT INTO tb03VendasMercadoria (CodigoVenda, AgtEstadoAgtNaFE, AgtDescricaoMotivoEstado) VALUES ('V2', 'R', 'customerTaxID: é obrigatório');" &
        "INSERT INTO tb03MicroCategoriaProdutos (CodigoMicroCategoriaProduto, CodigoCategoriaProduto, Designacao, Comentario, Expira, Numeracao) VALUES ('MC1', '0', 'Cereais', '', 0, 1);" &
        "INSERT INTO tb03Produtos (CodigoMicroCategoriaProduto, CodigoProduto, Designacao, CodigoUnidadeProduto, QuantidadeGrossista, StockMinimo, StockMaximo, Comentario, " &
        "PrecoDeVenda, LimitePreventivo, CodigoDeBarras, MetodoCusteio, CriterioDoPreco, CodigoCriterioDoPreco, TaxaDeLucro, CaracterizacaoAduaneira, NumeroOnu, " &
        "PrecoFixoDeCompra, DataRegisto, DescontoDePromocao, DescontoDePromocaoUnidade, CodigoDoImposto, CodigoDoImpostoAGT, CodigoMotivo, TaxaDoImposto, DesignacaoDoMotivo, " &
        "TempoDeGarantia, NomeDoImposto, CodigoCategoriaImpostoAGT, CodigoProdutoExterno, EstoqueActual, NomeDaCategoria, NomeDaUnidade, ApelidoDaUnidade, DataExpiracao, " &
        "CodigoModulo, CodigoTipoRetencao, TaxaRetencaoNaFonte, NomeRetencaoNaFonte, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT) VALUES ('MC1', 'P1', 'Arroz', '0', 1, 1, 100, " &
        "'', 1000, 5, '', 'FIFO', 'Fixo', 'Fixo', 25, '', 0, 500, '2026-01-05 08:00:00', 0, '%', 'NOR', 'NOR', 'M00', 14, 'Regime geral', 0, 'IVA 14%', 'IVA', 'P1', 10, " &
        "'Cereais', 'Unidade', 'Un', '2027-01-05 00:00:00', 'VD', 'Padrao', 0, 'Sem retenção', '', '');" &
        "INSERT INTO tb03ProdutosDoInventario (CodigoInventario, CodigoProduto, CodigoItemInventario, NomeProduto, EstoqueAnterior, QuantidadeAlterada, " &
        "EstoqueActual, Confirmado, DataHoraConfirmacao, UsernameConfirmacao, PrecoDeCompra, DataExpiracao) VALUES ('I1', 'P1', 'IT1', 'Arroz', 10, 0, 10, 0, " &
        "'2026-01-05 08:00:00', 'ana', 500, '2027-01-05 00:00:00');" &
        "INSERT INTO Tb00TiposDeUtilizadores (CodigoTipoUtilizador, Designacao, Excluido) VALUES ('T1', 'Caixa', 0);" &
        "INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Conectado, Estado, LastLoginDate, " &
        "TentativasRestantes, NextUpDateDate, EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto, Excluido) VALUES " &
        "('T1', 'ana', '123', 'Ana Silva', 'F', 0, 'Normal', '2026-01-05 08:00:00', 4, '2026-06-05 08:00:00', '', '', 'Ana', '', 'Vazio', 0);" &
        "INSERT INTO tb08KilapiDado (CodigoKilapiDado, ValorKilapi, ValorResidual) VALUES ('K1', 100, 60);" &
        "INSERT INTO tb100RecibosDePagamentoDetalhes (CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata, IdInvoiceDeOrigemAGT, DataDocOrigem, " &
        "DescricaoDaLinha, DescontoFinanceiro, ValorDaDivida, Debito, Credito, TaxaDeImposto, CodigoTipoImposto, IdPaisDoImposto, CodigoTaxaImposto, " &
        "PercentagemDaTaxa, MontanteDoImposto, MotivoDeIsencao, CodigoMotivoIsencao, DataRegistoDiario, CodigoDaVendaOuPS, CodigoTipoDocumento, " &
        "NumeroDaPrestacao, CodigoDoKilapiDado, ValorPagoDestaVez) VALUES ('D1', 'R1', '', 'FT A/1', '2026-01-05 08:00:00', 'Arroz', 0, 100, '40', '0', " &
        "14, 'IVA', 'AO', 'NOR', 14, 0, '', '', '2026-01-05 08:00:00', 'V1', 'RC', 1, 'K1', 40);" & vbLf & Base001.CLIENTES & vbLf &
        Base001.DOCUMENTOS &
        "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoCliente, NomeCliente, PrazoEmDias, Username, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes, EstadoDoDocumento, " &
        "ValorAdiantado, TipoDeEmissao, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador, QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento, " &
        "DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, CodigoMoeda, TaxaDeCambio, AcordosXML, CodigoActividadeEconomicaAGT, LocalDeEntregaDosprodutos, " &
        "CodigoDaPreFactura, CodigoDaPreFacturaAGT, Observaca1, Observaca2, GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA, " &
        "GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte, GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, " &
        "GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar, GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, GlobalValorResidual, AgtFoiSubmetidoNaFE, " &
        "AgtCodigoRequisicaoNaFE, AgtNumeroFacturaNaFE, QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON, DataRegistoDiario, ValorCliente, " &
        "ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro, AgtEstadoJalnevanNaFE, AgtEstadoAgtNaFE, CodigoKilapiDado, FoiEfectivadaPP, FoiRectificada, TipoDeNotaDeCredito) VALUES " &
        "('FR1', '0', 'Consumidor Final', 0, 'ana', 1140, 0, 0, 'N', 0, 'FR', '999999999', '', 'FR FR7026S44427N/1', 'Ana Silva', 'Dg8y', '2026-01-05 08:00:00', 'Vazio', " &
        "'2026-01-05 08:00:00', 'Vazio', 'Vazio', 'Vazio', 'AOA', 1, 'Vazio', '47420', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 1000, 0, 1000, 140, 0, 140, 1140, 0, 0, 0, 0, " &
        "1140, 1140, 0, 0, '0', 'Vazio', 'Vazio', '[{""DescricaoIva"":""IVA 14%"",""TaxaIva"":""14"",""IncidenciaIva"":""1000"",""ValorIva"":""140""}]', " &
        "'[{""DescricaoIpu"":""Sem retenção"",""TaxaIpu"":""0"",""IncidenciaIpu"":""0"",""ValorIpu"":""0""}]', " &
        "'[{""Numeros"":""1"",""CodigosMotivo"":""0"",""NomesMotivo"":""Nenhum"",""ComentariosMotivo"":""Nenhum""}]', " &
        "'[{""Numeracao"":""1"",""CodigoFormaPagamento"":""NU"",""NomeForma"":""Numerário"",""Valor"":""1140""}]', '2026-01-05 08:00:00', 0, 1140, 0, 0, 0, 'Pendente', 'P', 'Vazio', 0, 0, 'Vazio');" &
        "INSERT INTO tb03DetalheVendaMercadorias (CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario, Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto, " &
        "ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial, TempoDeGarantia, TaxaDoDesconto, TaxaRetencao, ValorUnitarioRetencao) VALUES " &
        "('IV1', 'FR1', 'P1', 1000, 1, 140, 14, 'Arroz', 0, 'Unidade', 'Nenhum', '0', 0, 0, 0, 0, 0);" &
        "INSERT INTO tb011VendasServicos (CodigoVenda, CodigoVendaServico, DataRegistoDiario, DescontoFinanceiro, ValorAdiantado, AcordosXML, DescontoComercial, ValorVenda, ImpostoDeConsumo) VALUES ('PS1', 'PS1', '2026-01-05 08:00:00', 0, 0, 'Vazio', 0, 1000, 140);" &
        "INSERT INTO tb011Servicos (CodigoServico, Designacao) VALUES ('S1', 'Montagem');" &
        "INSERT INTO tb011DetalheServicosRealizados (CodigoItemVenda, CodigoVendaServico, CodigoServico, PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, " &
        "DescontoComercial, MarcadoParaNc) VALUES ('IS1', 'PS1', 'S1', 1000, 1, 0, 140, 14, 0, 0);" &
        "INSERT INTO tb03ContraVendasMercadoria (CodigoContraVenda, NomeCliente, ValorVenda, ValorTributaval, DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa, " &
        "ValorBanco, DescontoComercial, DescontoFinanceiro, ValorLiquidoEntregue, NumeroDePrestacoes, ImpostoDeConsumo, Hora, Minuto, EstadoDoDocumento, ValorAdiantado, " &
        "DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, Segundo, TipoDeEmissao, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, " &
        "NomeCompletoDoUtilizador, MotivoDaIsencao, QuatroDigitosDoHash, DataDaEntrega, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoVendaOrigemAGT, " &
        "MotivoDaEmissao, TipoDeNota, DataDocumentoOrigem, FormasDePagamento) VALUES ('NC1', 'Consumidor Final', 1000, 1000, '2026-01-06 08:00:00', 0, 'ana', 0, 1140, 0, 0, 0, " &
        "1140, 0, 140, '8', '0', 'N', 0, '2026-01-06 08:00:00', 'Vazio', 'ana', '0', 'NC', '999999999', '', 'NC NC7026S44427N/1', 'Ana Silva', 'Nenhum', 'Ab3d', " &
        "'2026-01-06 08:00:00', 'Vazio', 'P', 'AOA', 1, 'FR FR7026S44427N/1', 'Arroz devolvido', 'Total', '2026-01-05 08:00:00', 'Vazio');" &
        "INSERT INTO tb03DetalheContraVendaMercadorias (CodigoContraVenda, CodigoProduto, PrecoUnitario, Quantidade, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto, " &
        "DescontoComercial, TempoDeGarantia, MotivoDaIsensao, CodigoMotivo, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, CodigoVendaOrigem, TaxaDoDesconto, ValorDesconto) " &
        "VALUES ('NC1', 'P1', 1000, 1, 140, 14, 'Arroz', 0, '0', 'Nenhum', '0', 'NOR', 'IVA 14%', 'IVA', 'FR1', 0, 0);" &
        "UPDATE tb100Moedas SET TaxaDeCambio = 900 WHERE CodigoMoeda = 'USD';"

    ' Screens that are only created, not shown, because their Load needs a licence (none may be made):
    ' FrmActivaLicenca, FrmRegistoMAIS and FrmRegistoDeLicenca decrypt in Load the licence that their caller hands them
    ' with the RSA private key that they hold (in resources that are not in this tree, or "Vazio"): with no
    ' licence and no key they throw, and their callers open them only for a licence found.
    Private Shared ReadOnly SoCriados As New HashSet(Of String) From {
        "JalviZa.FrmActivaLicenca", "Torvalor.UniversalForms.FrmRegistoMAIS", "Torvalor.UniversalForms.FrmRegistoDeLicenca"}

    ' Screens that end the program when they close (Application.Exit in FormClosing / FormClosed):
    ' that closes every open form and ends the message loop, so the dialogs of the screens shown
    ' after one would no longer open. They are shown, then disposed without a close. The sales
    ' monitor starts the program's HTTP server on load; its own test covers it.
    Private Shared ReadOnly TerminamOPrograma As String() = {"FrmRecuperacaoSenha", "FrmErroDeLicenca", "FrmLOGIN", "FrmRecSenhaPre"}

    Private Shared Function Ecras() As IEnumerable(Of Type)
        Dim pasta = Path.GetDirectoryName(GetType(FormsTests).Assembly.Location)
        Return From parte In Partes
               From ficheiro In {Path.Combine(pasta, parte & ".dll"), Path.Combine(pasta, parte & ".exe")}
               Where File.Exists(ficheiro)
               From tipo In Assembly.LoadFrom(ficheiro).GetTypes()
               Where (GetType(Form).IsAssignableFrom(tipo) OrElse GetType(UserControl).IsAssignableFrom(tipo)) AndAlso
                     tipo.Name <> "FrmMonitorFACTURACAO" AndAlso Not tipo.IsAbstract AndAlso Not tipo.ContainsGenericParameters AndAlso tipo.GetConstructor(Type.EmptyTypes) IsNot Nothing
               Select tipo
    End Function

    <Fact>
    Public Sub CadaEcraAbreEFecha()
        ' 001's screens read the session that the login loads, from the company list C:\Wimdows/agconfig.accdb
        ' and the company's database C:\Wimdows\System32\Dados\Bancos/jalnevan.accdb in the folder the
        ' program starts from, as the build lays them out in its run folder.
        Dim pastaAnterior = Environment.CurrentDirectory
        Dim lista = CRIAR_BASE_DE_DADOS("", "agconfig.sql").Split("'"c)(3)
        Environment.CurrentDirectory = Path.GetDirectoryName(lista)
        Directory.CreateDirectory("C:\Wimdows")
        Directory.CreateDirectory("C:\Wimdows\System32\Dados\Bancos")
        File.Move(lista, "C:\Wimdows/agconfig.accdb")
        File.Move(CRIAR_BASE_DE_DADOS(BaseDaEmpresa.DADOS & Registos).Split("'"c)(3), "C:\Wimdows\System32\Dados\Bancos/jalnevan.accdb")
        ' 014's screens read the program's catalogue beside the running program, as 001's build lays it out.
        Dim catalogo = Path.Combine(Application.StartupPath, "TorvalorSystem.accdb")
        File.Copy(CRIAR_BASE_DE_DADOS("", "TorvalorSystem.sql").Split("'"c)(3), catalogo, True)
        ' The session's key (Chave) takes the AGT stand-in's address when the login loads; the vendor's
        ' API is the stand-in's.
        Environment.SetEnvironmentVariable("AGT_URL_BASE", "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("AGT_FE_PORTA"), "8381"))
        JalviZa.My.MySettings.Default.ServidorAngogestao = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("VENDOR_API_PORTA"), "8382")
        JalviZa.Caminhos.DEFINIR_SERVIDOR_ANGOGESTAO()
        ' The licence server is the local MariaDB of stubs/services.sh; Inicializacao reads the settings again.
        JalviZa.My.MySettings.Default.ServidorMySqlLicencas = "127.0.0.1"
        JalviZa.My.MySettings.Default.UtilizadorMySqlLicencas = "root"
        JalviZa.My.MySettings.Default.SenhaMySqlLicencas = ""
        JalviZa.Inicializacao.InicializaConexaoMySQL1(False)
        JalviZa.Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR("System32")
        JalviZa.Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(False, "admin", "System32")
        Dim conexao = JalviZa.Navegacao.BUSCAR_STRING_DE_CONEXAO()
        ' The company's e-invoicing key that FrmAdrirFE keeps (FrmSerieDocsAgtOnline signs with it).
        Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(conexao, "ClientePrivFE", EM_PEM(NOVO_PAR_DE_CHAVES().Private))
        Dim culturaAnterior = CulturaDoPrograma()
        Dim falhas As New List(Of String)
        Dim erroNoCiclo As Exception = Nothing
        Dim apanhar As Threading.ThreadExceptionEventHandler = Sub(s, e) erroNoCiclo = e.Exception
        AddHandler Application.ThreadException, apanhar
        ' A dialog that a screen opens while it loads is closed, so that its modal loop returns; the close
        ' is posted, so a dialog that closing opens (a question) gets its own turn of the timer.
        Dim abertas As New HashSet(Of Form)
        Using vigia As New Timer With {.Interval = 300}
            AddHandler vigia.Tick, Sub()
                                       For Each outra In Application.OpenForms.Cast(Of Form).Where(Function(f) Not abertas.Contains(f)).ToList()
                                           outra.BeginInvoke(New Action(AddressOf outra.Close))
                                       Next
                                   End Sub
            vigia.Start()
            For Each tipo In Ecras()
                erroNoCiclo = Nothing
                Try
                    Using ecra = CType(Activator.CreateInstance(tipo), Control)
                        Dim rotulos As New List(Of String) From {"rodapeConexao", conexao, "rodapeStringDeConexao", conexao, "rodapeCaminho", conexao,
                            "rodapeEstamosEmTeste", "False", "rodapeCodigoCategoria", "Novo", "rodapeCodigoInventario", "Novo",
                            "rodapeCodigoMicroCategoria", "Novo", "rodapeCodigoCategoriaFuncionario", "Novo", "rodapeNomeDeUsuario", "ana"}
                        ' 001's screens take the company's folder name (the session's) where the parts take the connection.
                        If tipo.Namespace = "JalviZa" Then rotulos.AddRange({"rodapeCaminho", "System32", "rodapeStringConexao", conexao})
                        If tipo.Namespace = "JalviZa" Then rotulos.AddRange({"rodapeConexaoPrincipal", conexao, "rodapeStringDeConexaoPrincipal", conexao})
                        If Chamadas.ContainsKey(tipo.Name) Then rotulos.AddRange(Chamadas(tipo.Name))
                        For i = 0 To rotulos.Count - 1 Step 2
                            Dim rotulo = tipo.GetProperty(rotulos(i), BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                            If rotulo IsNot Nothing Then rotulo.PropertyType.GetProperty("Text").SetValue(rotulo.GetValue(ecra), rotulos(i + 1))
                        Next
                        If SoCriados.Contains(tipo.FullName) Then Continue For
                        Dim janela = TryCast(ecra, Form)
                        If janela Is Nothing Then
                            janela = New Form()
                            janela.Controls.Add(ecra)
                        End If
                        abertas.Add(janela)
                        janela.Show()
                        Application.DoEvents()
                        ' A screen's background work ends (its dialogs closed by the timer) before the next one opens.
                        Dim fim = Now.AddSeconds(60)
                        While Now < fim AndAlso tipo.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Any(
                            Function(c) GetType(System.ComponentModel.BackgroundWorker).IsAssignableFrom(c.FieldType) AndAlso CType(c.GetValue(ecra), System.ComponentModel.BackgroundWorker)?.IsBusy)
                            Application.DoEvents()
                            Threading.Thread.Sleep(20)
                        End While
                        ' The program's HTTP server that FrmMonitorFACTURACAO starts outlives the screen: its "Parar" stops it.
                        Dim parar = tipo.GetProperty("botaoPararServidor1", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                        If parar IsNot Nothing Then GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(parar.GetValue(ecra), {EventArgs.Empty})
                        If Not TerminamOPrograma.Contains(tipo.Name) Then janela.Close()
                        abertas.Remove(janela)
                        janela.Dispose()
                        ' libgdiplus is not thread-safe: the screen's fonts and images are finalized here, while the
                        ' UI thread waits, not on the finalizer thread during the next screen (a native double free).
                        GC.Collect()
                        GC.WaitForPendingFinalizers()
                    End Using
                Catch ex As Exception
                    erroNoCiclo = If(TryCast(ex, TargetInvocationException)?.InnerException, ex)
                End Try
                If erroNoCiclo IsNot Nothing Then falhas.Add(tipo.FullName & ": " & erroNoCiclo.GetType().Name & " " & erroNoCiclo.Message)
            Next
        End Using
        RemoveHandler Application.ThreadException, apanhar
        Environment.CurrentDirectory = pastaAnterior
        File.Delete(catalogo)
        Environment.SetEnvironmentVariable("AGT_URL_BASE", Nothing)
        Threading.Thread.CurrentThread.CurrentCulture = culturaAnterior
        Assert.True(falhas.Count = 0, String.Join(Environment.NewLine, falhas))
    End Sub
End Class
