Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' 001: master data and stock, through the classes that the clients, suppliers, product and stock
' screens call, on a database made from the shipped schema.
<Collection("Sessao001")>
Public Class CadastrosTests
    Implements IDisposable

    Public Sub New()
        Base001.PORTUGUES()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Base001.REPOR_CULTURA()
    End Sub

    <Fact>
    Public Sub GravaEListaUmClienteEUmFornecedor()
        Dim St = Base001.INICIAR(Base001.CLIENTES)
        ' FrmCliente: a new client (code "Novo") in the default territory.
        Dim Cliente As New ClienteDaqui With {.Codigo_Cliente = "Novo", .Nome_Cliente = "Ana Lda", .Codigo_Categoria = "0", .NIF = "5000123456",
            .Telefone1 = "923000000", .CodigoPais = "AO", .CodigoProvincia = "LDA", .CodigoMunicipio = "01", .NomeCidade = "Luanda", .LimiteDeCredito = "0", .TipoContabilidade = "O"}
        Dim Codigo = ClienteDaqui.ADICIONAR(St, Cliente)
        Assert.StartsWith("AAM", Codigo)
        ' An edit goes to the same row.
        Cliente.Codigo_Cliente = Codigo
        Cliente.Telefone1 = "924000000"
        Assert.Equal(Codigo, ClienteDaqui.ADICIONAR(St, Cliente))

        ' FzMenuClientes: filtered by name; the consumer "0" stays out of the list.
        Dim Lista = ClienteParaMenu.LISTAR_TODOS_CLIENTES(St, New TextBox With {.Text = "Ana"}, New ComboBox)
        Assert.Equal("5000123456", Lista.Single.NIF)
        Assert.Equal("924000000", Lista.Single.Telefone)
        Assert.Equal(1, ClienteParaMenu.LISTAR_TODOS_CLIENTES(St, New TextBox, New ComboBox).Count)
        Assert.True(cLIENTErESUMOsELECCAODaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(Codigo).TemRetencao)
        ' FrmCategoriaCLIENTE: a new category may not take the name of the existing "Geral".
        Assert.True(ClienteCategoria.EXISTE_JA_UMA_CATEGORIA_ALEM_DESTA(St, "Novo", "Geral"))
        ' FrmBancos: a bank sent to the bin stays out of the search by name.
        Dim Bancos As New Banco(St)
        Bancos.ADICIONAR("Banco Solar", "BSO")
        Bancos.EXCLUIR(Bancos.ADICIONAR("Banco Sol", "BSOL"))
        Assert.Equal("Banco Solar", Bancos.Listar_Todos_Bnacos_Por_Nome_Aproximado("Sol").Single.Designacao1)

        Dim Fornecedor As New FornecedorDaqui With {.Codigo_Cliente = "Novo", .Nome_Cliente = "Grossista SA", .Codigo_Categoria = "0", .NIF = "5400999999",
            .CodigoPais = "AO", .CodigoProvincia = "LDA", .CodigoMunicipio = "01", .LimiteDeCredito = "0", .TipoContabilidade = "O"}
        Dim CodigoFornecedor = FornecedorDaqui.ADICIONAR(St, Fornecedor)
        Assert.NotEqual("Vazio", CodigoFornecedor)
        Assert.Equal("Grossista SA", FornecedorParaMenu.LISTAR_TODOS_FORNECEDORES(St, New TextBox With {.Text = "Gross"}, New ComboBox).Single.NomeCliente)
    End Sub

    <Fact>
    Public Sub AsContasBancariasListamSeUmBancoNaoTemLinha()
        ' FzContasBancarias on load: an account whose bank has no row is left out, not a crash.
        Dim St = Base001.INICIAR("INSERT INTO tb12Bancos (CodigoDoBanco, Designacao, Abreviatura, Numeracao) VALUES ('b01', 'Banco Sol', 'BSOL', 1);" & vbLf &
            "INSERT INTO tb12ContasBancarias (Numeracao, CodigoContaBancaria, CodigoDoBanco, NumeroDeConta, Iban) VALUES (1, '1', 'b09', '111', 'AO06 1');" & vbLf &
            "INSERT INTO tb12ContasBancarias (Numeracao, CodigoContaBancaria, CodigoDoBanco, NumeroDeConta, Iban) VALUES (2, '2', 'b01', '222', 'AO06 2');")
        Dim Contas As New ContaBancaria(St)
        Assert.Equal("Banco Sol", Contas.LISTAR_TODAS_CONTAS_DESTA_EMPRESA().Single.Nome_do_banco)
        Assert.Null(Contas.BUSCAR_UMA_CONTA_BANCARIA_POR_CODIGO_CONTA("7"))
    End Sub

    <Fact>
    Public Sub UmClienteSemCategoriaNaoEhEncontrado()
        ' Rui Lda's category 9 has no row: the look-up finds nothing, and the list of clients leaves him out.
        Dim St = Base001.INICIAR(Base001.CLIENTES)
        Dim Cliente As New ClienteDaqui With {.Codigo_Cliente = "Novo", .Nome_Cliente = "Ana Lda", .Codigo_Categoria = "0", .NIF = "5000123456",
            .Telefone1 = "923000000", .CodigoPais = "AO", .CodigoProvincia = "LDA", .CodigoMunicipio = "01", .NomeCidade = "Luanda", .LimiteDeCredito = "0", .TipoContabilidade = "O"}
        ClienteDaqui.ADICIONAR(St, Cliente)
        Cliente.Codigo_Cliente = "Novo" : Cliente.Nome_Cliente = "Rui Lda" : Cliente.Codigo_Categoria = "9"
        Assert.Null(ClienteDaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(St, ClienteDaqui.ADICIONAR(St, Cliente)))
        Assert.Equal("Ana Lda", ClienteDaqui.LISTAR_CLINTES(St).Single.Nome_Cliente)
    End Sub

    <Fact>
    Public Sub UmaCategoriaSemSuperCategoriaNaoEhEncontrada()
        ' The product category look-up: Bebidas's super category 9 has no row, and code 8 has none at all; nor has a category named Doces, which so does not expire.
        Dim St = Base001.INICIAR("INSERT INTO tb03CategoriaProdutos (CodigoCategoriaProduto, CodigoSuperCategoriaProduto, Designacao, Comentario, Excluido, Expira, Numeracao) VALUES ('7', '9', 'Bebidas', '', 0, 0, 2);")
        Dim Categorias As New CategoriaProdutos27(St)
        Assert.Null(Categorias.Busca_uma_Categoria("7"))
        Assert.Null(Categorias.Busca_uma_Categoria("8"))
        Assert.Null(Categorias.BUSCAR_NOME_DE_CATEGORIA("8"))
        Assert.False(Categorias.ESTE_TIPO_DE_PRODUTO_EXPIRA("Doces"))
    End Sub

    <Fact>
    Public Sub OEcraDoClienteVerificaONIF()
        Base001.INICIAR(Base001.CLIENTES & vbLf & "INSERT INTO tb01CategoriaClientes (CodigoCategoriaCliente, Designacao, Comentario, Excluido, Numeracao) VALUES ('1', 'Empresas', '', 0, 2);")
        ' The NIF service, user and password that the menus hand FzMenuClientes (Navegacao.cyvatix), on stubs/AgtFE.
        EnvioFETests.LIGAR_AO_PORTAL()
        Dim Chave = Navegacao.cyvatix
        For Each Caso In {({"12AB", "O NIF não é válido!"}), ({"5000000099", "O NIF não foi encontrado na AGT!"}), ({"5000000001", ""})}
            Using Ecra As New FrmCliente
                Ecra.rodapeCodigoCliente.Text = "Novo"
                Ecra.rodapeaPInif.Text = Chave.Caminho_ConsultaDeNIF
                Ecra.rodapeUsernamePortal.Text = Chave.User80
                Ecra.rodapeSenha.Text = Chave.Senha80
                Ecra.Show()
                Ecra.textoNome.Text = "Ana Lda"
                Ecra.comboCategoria.Text = "Empresas"
                Ecra.textoNIF.Text = Caso(0)
                Ecras.CLICAR(Ecra, "botaoGravar")
                Assert.Equal(Caso(1), Ecra.legendaValidacao.Text)
            End Using
        Next
        Assert.Equal("5000000001", Base001.CONSULTAR("SELECT Contribuinte FROM tb01Clientes WHERE CodigoCliente <> '0'"))
    End Sub

    ''' <summary>
    ''' FrmProdutoVDRG "Salvar": the product, then its first batch with the initial stock.
    ''' </summary>
    Private Shared Function GRAVAR_PRODUTO_COM_ESTOQUE(St50 As String, Quantidade50 As Integer) As String
        Dim Dados As New ProdutoCadastro27 With {.TipoDeItem = "Produto", .CodigoProduto = "Novo", .Designacao = "Oleo 1L", .Codigocategoria = "0", .PrecoDeVendaBruto = 1500,
            .CodigoDoImposto = "NOR", .CodigoMotivo = "IVA", .CodigoTipoRetencao = "Padrao", .DescontoDePromocao = "150", .DescontoDePromocaoUnidade = "AOA", .TempoDeGarantia = "0",
            .CodigoUnidadeProduto = "0", .CodigoModulo = "PS"}
        Dim Particular = ProdutoParticular27.Criar_Produto_Particular_para_PS("Novo")
        Particular.PrecoFixoDeCompra = 1000
        Dim Codigo = ProdutoCadastro27.GRAVAR_DADOS(St50, Dados, Particular)
        Assert.NotEqual("VAZIO", UCase(Codigo))
        Dim Lote = New CustosAdicionaisDoLote27(St50).INICIALIZAR_ESTOQUE(Codigo, "admin", "admin")
        Assert.True(Torvalor.EmpresaGERAL.LoteEstoque27.ACTUALIZAR_DADOS_DO_LOTE11(St50, Codigo, Lote, "1000", New Date(2026, 1, 10), New Date(2027, 6, 30),
                                                                                  Quantidade50, "Sem comentário", "0", 1000 * Quantidade50, 0, 0, "000000", 0, 0))
        Return Codigo
    End Function

    ' The product's category "0" (its tax, unit, withholding type and the category GERAL ship with the company).
    Private Const TABELAS_DO_PRODUTO As String =
        "INSERT INTO tb03MicroCategoriaProdutos (CodigoMicroCategoriaProduto, CodigoCategoriaProduto, Designacao, Comentario, Excluido, Expira, Numeracao) VALUES ('0', '0', 'Geral', '', 0, 1, 1);"

    <Fact>
    Public Sub OEcraDoProdutoGravaEReabreUmProduto()
        Dim St = Base001.INICIAR(TABELAS_DO_PRODUTO)
        ' FrmProdutoVDRG as FzMenuProdutoVDRG opens it: "Novo" with IVA 14%, then the saved product made exempt, then reviewed.
        For Each Passo In {"Novo", "Isentar", "Rever"}
            Using Ecra As New FrmProdutoVDRG
                Dim Rodape = Function(Nome As String) CType(GetType(FrmProdutoVDRG).GetProperty(Nome).GetValue(Ecra), ToolStripItem)
                Rodape("rodapeCodigoProduto").Text = If(Passo = "Novo", "Novo", "AAM0000001")
                Rodape("rodapeStringDeConexaoPrincipal").Text = St
                Ecra.Show()
                Dim Campo = Function(Nome As String) Ecra.Controls.Find(Nome, True).Single()
                If Passo = "Novo" Then
                    Campo("textoDesignacao").Text = "Oleo 1L"
                    Campo("comboMicroCategoria").Text = "Geral"
                    Campo("comboImposto").Text = "IVA 14%"
                    Campo("comboMetordoCusteio").Text = "FIFO"
                    ' Typed as in the margin mode that the screen starts in: the sale price follows.
                    Campo("textoPrecoCompra").Text = "1000"
                    ' The margin box cleared before its new value is typed.
                    Campo("textoTaxaLucro").Text = ""
                    Campo("textoTaxaLucro").Text = "50"
                    Assert.Equal("1500", Campo("textoPrecoDeVenda").Text)
                Else
                    ' An edit comes back with the discount unit, the costing method and the exemption reason that were saved.
                    Assert.Equal("AOA", Campo("comboUnidadeDesconto").Text)
                    Assert.Equal("FIFO", Campo("comboMetordoCusteio").Text)
                    If Passo = "Isentar" Then
                        Campo("comboImposto").Text = "IVA Isento"
                        Campo("comboMotivoDeIsencao").Text = "IVA - Regime de não sujeição"
                    Else
                        Assert.Equal("IVA - Regime de não sujeição", Campo("comboMotivoDeIsencao").Text)
                    End If
                End If
                ' "Salvar" saves (a taxed product needs no exemption reason) and closes the screen.
                Ecras.CLICAR(Ecra, "botaoGravar")
                Assert.True(Ecra.IsDisposed)
            End Using
        Next
        Assert.Equal("ISE|M04|AOA|1", Base001.CONSULTAR("SELECT CodigoDoImposto || '|' || CodigoMotivo || '|' || DescontoDePromocaoUnidade || '|' || COUNT(*) FROM tb03Produtos"))
    End Sub

    <Fact>
    Public Sub GravaUmProdutoEDaEntradaDeEstoque()
        Dim St = Base001.INICIAR(TABELAS_DO_PRODUTO & vbLf & "INSERT INTO tb01Fornecedores (CodigoFornecedor, Designacao, Excluido, Numeracao) VALUES ('F1', 'Grossista SA', 0, 1);")
        Dim Codigo = GRAVAR_PRODUTO_COM_ESTOQUE(St, 12)
        Assert.Equal("Oleo 1L", Produto27.BUSCAR_UM_PRODUTO_POR_CODIGO(St, Codigo).Designacao)
        ' FzMenuProdutoVDRG's list: 150 off 1500 is 10%, and IVA 14% on the 1350 left, as the product form shows.
        Dim Linha = ServicoParaMenu27.LISTAR_TODOS_PRODUTOS(St, "P", New TextBox, New ComboBox).Single
        Assert.Equal("10,00%", Linha.TaxaDescontoTexto.Replace(" ", ""))
        Assert.Equal(1539.0, CDbl(Linha.PrecoLiquidoTexto))
        ' The batch keeps its own fabrication and expiry dates.
        Assert.StartsWith("2027-06-30", Base001.CONSULTAR("SELECT DataExpiracao FROM tb03LoteProdutos WHERE CodigoProduto = '" & Codigo & "'"))
        ' FrmAddEstoque "Gravar": a second batch, 20 at 900 from a supplier, counted in the product's stock.
        Using Ecra As New FrmAddEstoque
            Ecra.rodapeCodigoProduto.Text = Codigo
            Ecra.rodapeStringConexao.Text = St
            Ecra.rodapeusername.Text = "admin"
            Ecra.Show()
            Dim Campo = Function(Nome As String) Ecra.Controls.Find(Nome, True).Single()
            Campo("comboFornecedor").Text = "Grossista SA"
            Campo("textoQuantidade").Text = "20"
            Campo("textoPrecoCompra").Text = "900"
            CType(Campo("textoDataExpiracao"), DateTimePicker).Value = Now.Date.AddYears(1)
            Ecras.CLICAR(Ecra, "botaoGravar")
            Assert.True(Ecra.IsDisposed)
        End Using
        Assert.Equal(18000.0, Base001.NUMERO("SELECT PrecoCompraTotal FROM tb03LoteProdutos WHERE CodigoFornecedor = 'F1'"))
        Assert.Equal(32.0, Base001.NUMERO("SELECT EstoqueActual FROM tb03Produtos WHERE CodigoProduto = '" & Codigo & "'"))
        ' A product that was never sold leaves for good; sent to recycling, it only hides.
        Assert.True(Produto27.EXCLUIR_PARA_RECICLAGEM_UM_PRODUTO(St, Codigo))
        Assert.Equal("1", Base001.CONSULTAR("SELECT Excluido FROM tb03Produtos WHERE CodigoProduto = '" & Codigo & "'"))
        Assert.True(Produto27.EXCLUIR_DEFINITIVAMENTE_UM_PRODUTO(St, Codigo))
        Assert.Equal("0", Base001.CONSULTAR("SELECT COUNT(*) FROM tb03LoteProdutos WHERE CodigoProduto = '" & Codigo & "'"))
    End Sub

    <Fact>
    Public Sub AEntradaDeEstoqueGuardaOFornecedorEscolhido()
        ' FrmEstoqueAdd "Gravar": the new batch keeps the supplier picked in its list.
        Dim St = Base001.INICIAR(TABELAS_DO_PRODUTO & vbLf & "INSERT INTO tb01Fornecedores (CodigoFornecedor, Designacao, Excluido, Numeracao) VALUES ('F1', 'Grossista SA', 0, 1);")
        Dim Codigo = GRAVAR_PRODUTO_COM_ESTOQUE(St, 12)
        Using Ecra As New FrmEstoqueAdd
            Ecra.rodapeCodigoProduto.Text = Codigo
            Ecra.Show()
            Dim Campo = Function(Nome As String) Ecra.Controls.Find(Nome, True).Single()
            Campo("comboFornecedor").Text = "Grossista SA"
            Campo("textoQuantidade").Text = "5"
            Campo("textoPrecoCompra").Text = "400"
            CType(Campo("textoDataExpiracao"), DateTimePicker).Value = Now.Date.AddYears(1)
            Ecras.CLICAR(Ecra, "botaoGravar")
            Assert.True(Ecra.IsDisposed)
        End Using
        Assert.Equal("0|F1", Base001.CONSULTAR("SELECT group_concat(CodigoFornecedor, '|') FROM (SELECT CodigoFornecedor FROM tb03LoteProdutos ORDER BY Numeracao)"))
    End Sub

    <Fact>
    Public Sub OEcraDeVendaDeProdutosSoListaProdutosEmEstoque()
        ' FrmTelaVenda of a sale of goods ("P"): Feijao, out of stock, stays out of its list.
        Base001.INICIAR(Base001.PRODUTO(1, "P1", "Arroz", 1000, 10) & vbLf & Base001.PRODUTO(2, "P2", "Feijao", 1000, 0))
        Assert.Equal("P1", ProdutodatelaDeVenda.LISTAR_TODOS_PRODUTOS("P", "").Single.Codigoproduto)
    End Sub

    <Fact>
    Public Sub ACorreccaoDosImpostosPassaPorUmProdutoSemImposto()
        ' FrmPainelCONTROLO's maintenance of documents: Feijao has no tax code, and Arroz is still corrected.
        Dim St = Base001.INICIAR(Base001.PRODUTO(1, "P1", "Arroz", 1000, 10) & vbLf & Base001.PRODUTO(2, "P2", "Feijao", 1000, 10) & vbLf &
            "UPDATE tb03Produtos SET CodigoDoImposto = NULL WHERE CodigoProduto = 'P2';")
        Assert.Equal(1, ProdutosInconsistentes.CORRIGIR_TODO_IMPOSTOS(St))
    End Sub

    <Fact>
    Public Sub ACorreccaoDosImpostosPassaPorUmImpostoSemLinha()
        ' The same maintenance: Feijao's tax code OLD has no row in the taxes, so its category stays, and Arroz is still corrected.
        Dim St = Base001.INICIAR(Base001.PRODUTO(1, "P1", "Arroz", 1000, 10) & vbLf & Base001.PRODUTO(2, "P2", "Feijao", 1000, 10) & vbLf &
            "UPDATE tb03Produtos SET CodigoDoImposto = 'OLD' WHERE CodigoProduto = 'P2';")
        Assert.Equal(1, ProdutosInconsistentes.CORRIGIR_TODO_IMPOSTOS(St))
        Assert.Equal("IVA", Base001.CONSULTAR("SELECT CodigoCategoriaImpostoAGT FROM tb03Produtos WHERE CodigoProduto = 'P2'"))
    End Sub

    <Fact>
    Public Sub UmImpostoDeNomeSemLinhaNaoEhEncontrado()
        ' The look-up of a tax by a name that no row carries.
        Dim St = Base001.INICIAR("")
        Assert.Null(New Imposto(St).BUSCAR_UM_IMPOSTO_POR_NOME("IVA 7%"))
        Assert.Null(New Imposto27(St).BUSCAR_UM_IMPOSTO_POR_NOME("IVA 7%"))
    End Sub

    <Fact>
    Public Sub UmaOrigemSemSeriePadraoNaoTemNomeDeSerie()
        ' Origin M (manual documents) has no default series in a new company.
        Assert.Null(New SerieDeDocumento(Base001.INICIAR("")).BUSCAR_NOME_DASERIE_PADRAO23("M"))
    End Sub

    <Fact>
    Public Sub OMapaDeProdutosAExpirarSemGestorQueAssine()
        ' Frm02MapaDeProdutosEXP: Leite expires within the alert days; the company has no manager (GST) to sign.
        Base001.INICIAR(Base001.PRODUTO(1, "P1", "Leite", 500, 10) & vbLf &
            "UPDATE tb03Produtos SET EssaCategoriaExpira = 1, DataExpiracao = '" & Now.Date.AddDays(5).ToString("yyyy-MM-dd") & "', CodigoProdutoExterno = '';")
        Dim Linha = New MapaProdutosExpRELATORIO().LISTAR_PRODUTOS_QUASE_A_EXPIRAR(30, False).Single
        Assert.Equal("Leite", Linha.NomeDoProduto)
        Assert.Equal(5, Linha.Diasrestantes)
    End Sub

    <Fact>
    Public Sub OsLotesAExpirarGuardamOPrecoComCentimos()
        ' F03ProdutosExpirados, opened from FrmMenuExpiracao: Arroz's batch cost 250,5 plus 0,25 of added cost.
        Dim St = Base001.INICIAR(Base001.PRODUTO(1, "P1", "Arroz", 1000, 10) & vbLf & "UPDATE tb03LoteProdutos SET PrecoCompraUnitario = 250.5, CustoAdicionalUnitario = 0.25;")
        Assert.Equal(250.75, New LoteExpiracao(St).LISTAR("P1").Single.Preco_Compra)
    End Sub
End Class
