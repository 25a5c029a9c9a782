Imports Xunit

' 013: the sales-by-cashier and withholding reports list the sales of a period, newest first,
' with the company's header.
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
End Class
