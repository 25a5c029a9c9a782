Imports System.IO

' Helpers of the 001 tests: the program's session (module Navegacao, Friend in 001) pointed at a
' database made from the shipped schema, and plain reads of that database through sqlite3.
Public Module Base001
    Private ReadOnly Navegacao As Type = GetType(JalviZa.Venda).Assembly.GetType("JalviZa.Navegacao")

    Public Ficheiro As String
    Private CulturaAnterior As Globalization.CultureInfo

    ''' <summary>
    ''' A new database with Dados50, opened by the program as the session of user "admin".
    ''' </summary>
    Public Function INICIAR(Dados50 As String) As String
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Dados50)
        Ficheiro = St.Split("'"c)(3)
        Dim Pasta = Path.GetDirectoryName(Ficheiro)
        DEFINIR("CaminhoLocal80", Pasta)
        DEFINIR("PastaDeDados80", Pasta)
        DEFINIR("UsernameLogado", "admin")
        Return St
    End Function

    ''' <summary>
    ''' A machine set to Portuguese, as the program's dates and amounts expect; REPOR_CULTURA gives
    ''' the other tests back the culture they run with.
    ''' </summary>
    Public Sub PORTUGUES()
        CulturaAnterior = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-PT")
    End Sub

    Public Sub REPOR_CULTURA()
        If CulturaAnterior IsNot Nothing Then Threading.Thread.CurrentThread.CurrentCulture = CulturaAnterior
        CulturaAnterior = Nothing
    End Sub

    Public Sub DEFINIR(Campo50 As String, Valor50 As Object)
        Navegacao.GetField(Campo50).SetValue(Nothing, Valor50)
    End Sub

    Public Function LER(Campo50 As String) As Object
        Return Navegacao.GetField(Campo50).GetValue(Nothing)
    End Function

    ''' <summary>
    ''' The first column of the first row, as sqlite3 prints it ("" when there is none).
    ''' </summary>
    Public Function CONSULTAR(Sql50 As String) As String
        Dim Processo = Process.Start(New ProcessStartInfo("sqlite3", """" & Ficheiro & """ """ & Sql50 & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Saida = Processo.StandardOutput.ReadToEnd
        Processo.WaitForExit()
        Return Saida.Split(ChrW(10))(0).Trim
    End Function

    ''' <summary>
    ''' A number that sqlite3 printed.
    ''' </summary>
    Public Function NUMERO(Sql50 As String) As Double
        Return Double.Parse(CONSULTAR(Sql50), Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Const CLIENTES As String =
        "INSERT INTO tb01CategoriaClientes (CodigoCategoriaCliente, Designacao, Excluido, Numeracao) VALUES ('0', 'Geral', 0, 1);" & vbLf &
        "INSERT INTO tb01CategoriaFornecedores (CodigoCategoriaFornecedor, Designacao, Excluido, Numeracao) VALUES ('0', 'Geral', 0, 1);" & vbLf &
        "INSERT INTO Tb00Paises (CodigoPais, CodigoISO, Designacao, Excluido, Numeracao) VALUES ('AO', 'AO', 'Angola', 0, 1);" & vbLf &
        "INSERT INTO Tb00Provincias (CodigoPais, CodigoProvincia, Designacao, Excluido, Numeracao) VALUES ('AO', 'LDA', 'Luanda', 0, 1);" & vbLf &
        "INSERT INTO Tb00Municipios (CodigoProvincia, CodigoMunicipio, Designacao, Excluido, Numeracao) VALUES ('LDA', 'LDA01', 'Luanda', 0, 1);" & vbLf &
        "INSERT INTO tbConfVariaveisstring (Nome, Valor) VALUES ('NomePaisPadrao', 'Angola');" & vbLf &
        "INSERT INTO tbConfVariaveisstring (Nome, Valor) VALUES ('NomeProvinciaPadrao', 'Luanda');" & vbLf &
        "INSERT INTO tb01Clientes (Numeracao, CodigoCliente, Designacao, CodigoCategoriaCliente, Endereco, Telefone1, Telefone2, Email, Site, Contribuinte, Comentario, Excluido, " &
        "CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax, IdAutoFacturacao, EnderecoDeExpedicao, EnderecoDeFacturacao, CodigoProvincia, CodigoMunicipio, CodigoPais, " &
        "NomeDaRua, NumeroDaPorta, NomeDeContactoNaEmpresa, LimiteDeCredito, CompanyName, EnderecoPadraoXML, NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras, " &
        "DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao, DataRegisto, GeneroDoCliente, TipoDeContabilidade, FoiValidadoAGT) " &
        "VALUES (1, '0', 'Consumidor Final', '0', 'Luanda', '', '', '', '', '999999999', '', 0, '', 'Luanda', '', '', '', 'Luanda', 'Luanda', 'LDA', 'LDA01', 'AO', " &
        "'', '', '', 0, 'Consumidor Final', '', 0, 0, 0, '2026-01-01', '2026-01-01', 0, 'Email', '2026-01-01', 'Empresa', 'N', 0);"

    Public Const IMPOSTOS As String =
        "INSERT INTO tb100CategoriaImpostos (CodigoCategoriaImposto, Designacao) VALUES ('NOR', 'Normal');" & vbLf &
        "INSERT INTO tb100Impostos (CodigoImposto, CodigoImpostoAGT, CodigoCategoriaImposto, PaisDoImposto, DescricaoDoImposto, DataDeFimDeVigencia, TaxaDoImposto, EhEstatico, MontanteDoImposto, Estado, Excluido) " &
        "VALUES ('IVA14', 'IVA', 'NOR', 'AO', 'IVA 14%', '2099-12-31', 14, 0, 0, 'Activo', 0);"

    Public Const DOCUMENTOS As String =
        "INSERT INTO tb100TiposDocAGT (CodigoTipoDocumento, CodigoSerieAplicacao, Designacao, Excluido) VALUES ('FR', 'FR7026S44427N', 'Factura-Recibo', 0);" & vbLf &
        "INSERT INTO tb100TiposDocAGT (CodigoTipoDocumento, CodigoSerieAplicacao, Designacao, Excluido) VALUES ('FT', 'FT7026S44427N', 'Factura', 0);" & vbLf &
        "INSERT INTO tb100TiposDocAGT (CodigoTipoDocumento, CodigoSerieAplicacao, Designacao, Excluido) VALUES ('NC', 'NC7026S44427N', 'Nota de Crédito', 0);" & vbLf &
        "INSERT INTO tb100TiposDocAGT (CodigoTipoDocumento, CodigoSerieAplicacao, Designacao, Excluido) VALUES ('RC', 'RC7026S44427N', 'Recibo', 0);" & vbLf &
        "INSERT INTO tb100FormasDePgmto (CodigoForma, Designacao, Comentario, Conta, EhPadrao, VamosUsar, TaxaDesconto, Numeracao) VALUES ('NU', 'Numerário', '', 'Caixa', 1, 1, 0, 1);" & vbLf &
        IMPOSTOS

    ''' <summary>
    ''' A product with a batch of Quantidade50 units, as the sale screen finds it.
    ''' </summary>
    Public Function PRODUTO(Numero50 As Integer, Codigo50 As String, Nome50 As String, Preco50 As Double, Quantidade50 As Integer) As String
        Return "INSERT INTO tb03Produtos (Numeracao, CodigoProduto, Designacao, PrecoDeVenda, CodigoDoImposto, CodigoDoImpostoAGT, NomeDoImposto, TaxaDoImposto, ValeIVA, EhServico, " &
               "EstoqueActual, EstoqueVirtual, Excluido, MetodoCusteio, CodigoMicroCategoriaProduto, CodigoUnidadeProduto, CodigoMotivo, CodigoTipoRetencao, TaxaRetencaoNaFonte, EssaCategoriaExpira, DataExpiracao, " &
               "QuantidadeGrossista, PrecoFixoDeCompra, DescontoDePromocao, DescontoDePromocaoUnidade, DesignacaoDoMotivo, TempoDeGarantia, CodigoCategoriaImpostoAGT, NomeDaUnidade, ApelidoDaUnidade, " &
               "NomeRetencaoNaFonte, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT, TaxaDeLucro) " &
               "VALUES (" & Numero50 & ", '" & Codigo50 & "', '" & Nome50 & "', " & Preco50 & ", 'IVA14', 'IVA', 'IVA 14%', 14, 1, 0, " & Quantidade50 & ", " & Quantidade50 &
               ", 0, 'FIFO', '0', '0', '0', 'Padrao', 0, 0, '2030-01-01', 1, " & Preco50 / 2 & ", 0, '%', 'Nenhum', 0, 'NOR', 'Unidade', 'Un', 'Sem retenção', 'NA', 'Sem retenção', '100');" & vbLf &
               "INSERT INTO tb03LoteProdutos (Numeracao, CodigoLote, NomeLote, CodigoProduto, PrecoCompra, PrecoCompraUnitario, QuantidadeInicial, Existencia, DataCompra, DataExpiracao, DataFabricacao, " &
               "DataRegistoDiario, LotePadrao, CodigoFornecedor, CustoAdicionalUnitario, CustoAdicionalTotal, CustosGeraisTotal, CustosDeArmazemTotal) VALUES (" & Numero50 & ", 'Lt" & Codigo50 & "', 'Lt" & Codigo50 & "', '" & Codigo50 & "', " & Preco50 / 2 & ", " & Preco50 / 2 & ", " &
               Quantidade50 & ", " & Quantidade50 & ", '2026-01-01', '2030-01-01', '2026-01-01', '2026-01-01', 'N', '0', 0, 0, 0, 0);"
    End Function
End Module
