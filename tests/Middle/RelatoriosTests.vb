Imports Microsoft.Reporting.WinForms
Imports Xunit

' 013: the sales-by-cashier and withholding reports list the sales of a period, newest first,
' with the company's header; 007: the sales menus' list of one document type. The screens share
' the one thread of Windows Forms with the other tests that show screens.
<Collection("Ecras")>
Public Class RelatoriosTests
    Private Const Empresa As String =
        "UPDATE tb00ParametrosEmpresa SET Designacao = 'Loja Teste', Contribuinte = '5000000000', Sede = 'Luanda', Gerente = 'Gerente', Endereco = 'Rua 1', Email = 'loja@teste.ao', " &
        "Site = '', Telefone1 = '923000000', Telefone2 = '', Provincia = 'Luanda', NumeroINSS = '', EnderecoDoFacebook = '';" & vbLf &
        "INSERT INTO Tb00Utilizadores (NomeDeUsuario, NomeCompleto, Genero, EmailDoUsuario, TelefoneDoUsuario) VALUES ('admin', 'Administrador', 'M', '', '');" & vbLf

    Private Shared Function Venda(Codigo As String, Data As String, Username As String, Valor As Double, Iva As Double, Retencao As Double) As String
        Return "INSERT INTO tb03VendasMercadoria (CodigoVenda, NomeCliente, ValorVenda, DataRegistoDiario, Username, ValorCliente, ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro, ImpostoDeConsumo, EstadoDoDocumento, ValorAdiantado, TipoDeEmissao, CodigoDoDocumentoNoSaft, FoiRectificada, " &
            "GlobalValorVendaBruta, GlobalValorLiquidoComImposto, GlobalValorRetencaoTotal, GlobalValorLiquidoPorPagar, NomeRetencaoNaFonte, DescricaoRetencaoAGT, AgtCodigoRequisicaoNaFE) " &
            "VALUES ('" & Codigo & "', 'Cliente', " & Valor & ", '" & Data & " 00:00:00', '" & Username & "', 0, " & Valor + Iva & ", 0, 0, 0, " & Iva & ", 'N', 0, 'FR', 'FR " & Codigo & "', 0, " &
            Valor & ", " & Valor + Iva & ", " & Retencao & ", " & Valor + Iva - Retencao & ", 'Serviços', 'IRT', '');" & vbLf
    End Function

    Private Shared ReadOnly Vendas As String = Empresa &
        Venda("V1", "2026-03-05", "admin", 1000, 140, 65) &
        Venda("V2", "2026-03-31", "caixa2", 2000, 280, 130) &
        Venda("V3", "2026-04-01", "admin", 5000, 700, 325)

    <Fact>
    Public Sub VendasDoCaixaDoPeriodo()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Vendas)

        Dim Todas = WeltaFen.ImprimirVendasDoCAIXA.CRIAR_LISTA(St, "admin", New Date(2026, 3, 1), New Date(2026, 3, 31), "logo.png", "Todos")
        Assert.Equal({"V2", "V1"}, Todas.Select(Function(L) L.CodigoVenda))
        Assert.Equal(2280.0, Todas(0).ValoreVendaComImposto)
        Assert.Equal(2280.0, Todas(0).ValorLiquidoDaVenda)
        Assert.Equal("LOJA TESTE", Todas(0).NomeEmpresa)
        Assert.Equal("Administrador", Todas(0).NomeOperador)

        ' With an operator named, only that operator's sales.
        Dim DoAdmin = WeltaFen.ImprimirVendasDoCAIXA.CRIAR_LISTA(St, "admin", New Date(2026, 3, 1), New Date(2026, 3, 31), "logo.png", "admin")
        Assert.Equal({"V1"}, DoAdmin.Select(Function(L) L.CodigoVenda))

    End Sub

    <Fact>
    Public Sub RetencaoNaFonteDoPeriodo()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Vendas)

        Dim Lista = WeltaFen.ImprimirRetencaoNaFONTE.CRIAR_LISTA(St, "admin", New Date(2026, 3, 1), New Date(2026, 4, 30), "logo.png")
        Assert.Equal({"FR V3", "FR V1"}, Lista.Select(Function(L) L.CodigovendaAGT))
        Assert.Equal(325.0, Lista(0).ValorRetencao)
        Assert.Equal(5375.0, Lista(0).ValorPago)
        Assert.Equal("001", Lista(0).NumeroOrdem)
    End Sub

    Private Const Movimento As String = "INSERT INTO tb01MovimentosDoCliente (CodigoMovimento, CodigoCliente, TipoEntidade, TipoMovimento, CodigoTipoDocumento, ValorMovimento, DataRegistoDiario, DataHoraRegisto, " &
        "NomeDeUsuario, SaldoInicial, SaldoFinal, CodigoDoDocumento, ValorDebito, ValorCredito, SaldoDoMovimento, EsteRegistoEhFiscal, Numeracao) VALUES "

    <Fact>
    Public Sub ExtratoDoClienteSoDoPeriodo()
        ' 010: FrtContaCorrenteCliente's statement of the default customer for March: an invoice in February, a receipt in March.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Empresa & Movimento &
            "('M1', '0', 'C', 'Factura', 'FT', 1140, '2026-02-10 00:00:00', '2026-02-10 10:00:00', 'admin', 0, -1140, 'FT 1', 1140, 0, -1140, 1, 1), " &
            "('M2', '0', 'C', 'Recibo', 'RC', 1000, '2026-03-05 00:00:00', '2026-03-05 10:00:00', 'admin', -1140, -140, 'RC 1', 0, 1000, 1000, 1, 2);")

        Dim Lista = Torvalor.EmpresaGERAL.ImprimirExtratoCLIENTE.LISTAR(St, "0", New Date(2026, 3, 1), New Date(2026, 3, 31), "admin", "Administrador", "logo.png", True)
        Assert.Equal({"M2"}, Lista.Select(Function(L) L.CodigoMovimento))
        Assert.Equal(-1140.0, Lista(0).GlobalSaldoAnterior)
        Assert.Equal(-140.0, Lista(0).GlobalSaldoFinal)
    End Sub

    <Fact>
    Public Sub ExtratoDoClienteNaOrdemDosMovimentos()
        ' The receipt (movement 2) lies in the table before the invoice (movement 1): the statement starts from the invoice.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Empresa & Movimento &
            "('M2', '0', 'C', 'Recibo', 'RC', 1000, '2026-03-05 00:00:00', '2026-03-05 10:00:00', 'admin', -1140, -140, 'RC 1', 0, 1000, 1000, 1, 2), " &
            "('M1', '0', 'C', 'Factura', 'FT', 1140, '2026-03-02 00:00:00', '2026-03-02 10:00:00', 'admin', 0, -1140, 'FT 1', 1140, 0, -1140, 1, 1);")

        Dim Lista = Torvalor.EmpresaGERAL.ImprimirExtratoCLIENTE.LISTAR(St, "0", New Date(2026, 3, 1), New Date(2026, 3, 31), "admin", "Administrador", "logo.png", True)
        Assert.Equal({"M1", "M2"}, Lista.Select(Function(L) L.CodigoMovimento))
        Assert.Equal(0.0, Lista(1).GlobalSaldoAnterior)
        Assert.Equal(-140.0, Lista(1).GlobalSaldoFinal)
    End Sub

    <Fact>
    Public Sub ServicoRecriadoNoExtratoLevaOImposto()
        ' FrtContaCorrenteCliente's "Revisar movimentos": a service invoice of 1000, discount 50, IVA 140, missing from the statement.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Empresa & "INSERT INTO tb011VendasServicos (CodigoVendaServico, CodigoCliente, ValorVenda, DataRegistoDiario, ImpostoDeConsumo, EstadoDoDocumento, ValorAdiantado, TipoDeEmissao, CodigoDoDocumentoNoSaft, DescontoComercial) " &
            "VALUES ('S1', '0', 1000, '2026-03-05 00:00:00', 140, 'N', 0, 'FT', 'FT S1', 50);")
        Ecras.FECHAR_DIALOGOS(Sub() Torvalor.EmpresaGERAL.MovimentoDoClienteUrgente.RECRIAR_MOVIMENTOS(St, "0", "admin"))
        Assert.Equal("1090", Ecras.LER(St, "SELECT CAST(ValorMovimento AS INT) FROM tb01MovimentosDoCliente"))
    End Sub

    ''' <summary>The rows that the report screen hands its viewer.</summary>
    Private Shared Function LINHAS(Of T)(Ecra As Form) As List(Of T)
        Return CType(CType(Ecra.Controls.Find("ReportViewer1", True)(0), ReportViewer).LocalReport.DataSources(0).Value, List(Of T))
    End Function

    <Fact>
    Public Sub ListagemDosMenusPorTipoDeDocumento()
        Dim Hoje = Now.ToString("yyyy-MM-dd")
        Base001.INICIAR(Empresa & Venda("V1", Hoje, "admin", 1000, 140, 0) & Venda("P1", Hoje, "admin", 2000, 280, 0).Replace("'FR'", "'PP'"))
        Dim Lista As List(Of Torvalor.RenletecRelatorios.ImprimirVendasDoCAIXA) = Nothing
        ' The sales menus' "Listagem de Pró-formas": the list opens as a dialog, read and closed here.
        Using Vigia As New Timer With {.Interval = 100}
            AddHandler Vigia.Tick, Sub()
                                       For Each Ecra In Application.OpenForms.OfType(Of Torvalor.RenletecRelatorios.FrmAdocVendasDoCAIXA).ToList()
                                           Lista = LINHAS(Of Torvalor.RenletecRelatorios.ImprimirVendasDoCAIXA)(Ecra)
                                           Ecra.Close()
                                       Next
                                   End Sub
            Vigia.Start()
            JalviZa.ModuloRelatorioVendas.PREVISUALIZAR_LISTA("admin", "PP")
        End Using
        Assert.Equal({"P1"}, Lista.Select(Function(L) L.CodigoVenda))
        Assert.Equal("LISTAGEM DE PRÓ-FORMAS/ORÇAMENTOS", Lista(0).TituloRelatorio)
        Assert.Equal(2280.0, Lista(0).ValorLiquidoDaVenda)
    End Sub

    <Fact>
    Public Sub RelatorioDeRetencaoNaFonte()
        ' The program's own sales leave the withholding names empty.
        Dim Hoje = Now.ToString("yyyy-MM-dd")
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS((Empresa & Venda("V1", Hoje, "admin", 1000, 140, 0) & Venda("V2", Hoje, "admin", 30000, 4200, 1950)).Replace("'Serviços', 'IRT'", "NULL, NULL"))
        ' As the control panel's RELATÓRIO › "Retenção na Fonte" opens it.
        Using Ecra As New WeltaFen.FrmAdocRetencaoNaFONTE
            Ecra.rodapeConexao.Text = St
            Ecra.rodapeUsername.Text = "admin"
            Ecra.rodapeCaminhoLogo.Text = "logo.png"
            Ecra.Show()
            Dim Lista = LINHAS(Of WeltaFen.ImprimirRetencaoNaFONTE)(Ecra)
            Ecra.Close()
            Assert.Equal(2, Lista.Count)
            Assert.All(Lista, Sub(L) Assert.Equal(35340.0, L.GlobalValorLiquido))
            Assert.All(Lista, Sub(L) Assert.Equal(1950.0, L.GlobalValorRetencao))
        End Using
    End Sub
End Class
