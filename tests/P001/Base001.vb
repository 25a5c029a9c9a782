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

    ' The territory that the first-run setup (FrmTeritorioPadrao) keeps; the final consumer, the
    ' categories "0" and the municipalities ship with the company (jalnevan-modelo.sql).
    Public Const CLIENTES As String =
        "UPDATE tbConfVariaveisstring SET Valor = 'Angola' WHERE Nome = 'NomePaisPadrao';" & vbLf &
        "UPDATE tbConfVariaveisstring SET Valor = 'Luanda' WHERE Nome = 'NomeProvinciaPadrao';"

    ' The series of the e-invoicing join on the shipped document types (their taxes and payment
    ' methods ship with the company).
    Public Const DOCUMENTOS As String =
        "UPDATE tb100TiposDocAGT SET CodigoSerieAplicacao = CodigoTipoDocumento || '7026S44427N' WHERE CodigoTipoDocumento IN ('FR', 'FT', 'NC', 'RC');"

    ''' <summary>
    ''' A product with a batch of Quantidade50 units, as the sale screen finds it.
    ''' </summary>
    Public Function PRODUTO(Numero50 As Integer, Codigo50 As String, Nome50 As String, Preco50 As Double, Quantidade50 As Integer) As String
        Return "INSERT INTO tb03Produtos (Numeracao, CodigoProduto, Designacao, PrecoDeVenda, CodigoDoImposto, CodigoDoImpostoAGT, NomeDoImposto, TaxaDoImposto, ValeIVA, EhServico, " &
               "EstoqueActual, EstoqueVirtual, Excluido, MetodoCusteio, CodigoMicroCategoriaProduto, CodigoUnidadeProduto, CodigoMotivo, CodigoTipoRetencao, TaxaRetencaoNaFonte, EssaCategoriaExpira, DataExpiracao, " &
               "QuantidadeGrossista, PrecoFixoDeCompra, DescontoDePromocao, DescontoDePromocaoUnidade, DesignacaoDoMotivo, TempoDeGarantia, CodigoCategoriaImpostoAGT, NomeDaUnidade, ApelidoDaUnidade, " &
               "NomeRetencaoNaFonte, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT, TaxaDeLucro) " &
               "VALUES (" & Numero50 & ", '" & Codigo50 & "', '" & Nome50 & "', " & Preco50 & ", 'NOR', 'NOR', 'IVA 14%', 14, 1, 0, " & Quantidade50 & ", " & Quantidade50 &
               ", 0, 'FIFO', '0', '0', 'IVA', 'Padrao', 0, 0, '2030-01-01', 1, " & Preco50 / 2 & ", 0, '%', 'Sem isenção (sujeito a IVA)', 0, 'IVA', 'Unidade', 'Un', 'Sem retenção', 'NS', 'Sem retenção', '100');" & vbLf &
               "INSERT INTO tb03LoteProdutos (Numeracao, CodigoLote, NomeLote, CodigoProduto, PrecoCompra, PrecoCompraUnitario, QuantidadeInicial, Existencia, DataCompra, DataExpiracao, DataFabricacao, " &
               "DataRegistoDiario, LotePadrao, CodigoFornecedor, CustoAdicionalUnitario, CustoAdicionalTotal, CustosGeraisTotal, CustosDeArmazemTotal) VALUES (" & Numero50 & ", 'Lt" & Codigo50 & "', 'Lt" & Codigo50 & "', '" & Codigo50 & "', " & Preco50 / 2 & ", " & Preco50 / 2 & ", " &
               Quantidade50 & ", " & Quantidade50 & ", '2026-01-01', '2030-01-01', '2026-01-01', '2026-01-01', 'N', '0', 0, 0, 0, 0);"
    End Function
End Module
