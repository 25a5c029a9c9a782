Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' 001 FrmEnviaDocumentoNaFE "Enviar múltiplos documentos (até 20)": each sale the portal has not
' received goes, signed with the keys the program keeps, to the tax authority stand-in (stubs/AgtFE
' on 127.0.0.1, port AGT_FE_PORTA or 8381) and keeps the request it answers with.
<Collection("Ecras")>
Public Class EnvioFETests

    Private Shared Function VENDA(Codigo50 As String, Documento50 As String, Submetido50 As String, Estado50 As String) As String
        Return "INSERT INTO tb03VendasMercadoria (CodigoVenda, CodigoDoDocumentoNoSaft, TipoDeEmissao, DataRegistoDiario, CodigoCliente, NomeCliente, PrazoEmDias, Username, ValorCliente, ValorCaixa, ValorBanco, " &
               "DescontoComercial, DescontoFinanceiro, EstadoDoDocumento, AgtFoiSubmetidoNaFE, AgtEstadoAgtNaFE, GlobalValorLiquidoComImposto) " &
               "VALUES ('" & Codigo50 & "', '" & Documento50 & "', 'FT', date('now'), '0', 'Consumidor Final', 0, 'admin', 0, 1140, 0, 0, 0, 'N', '" & Submetido50 & "', '" & Estado50 & "', 1140);" & vbLf &
               "INSERT INTO tb03DetalheVendaMercadorias (CodigoVenda, CodigoProduto, PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto, ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, TaxaDoDesconto, TaxaRetencao, ValorUnitarioRetencao, NomeRetencao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT) " &
               "VALUES ('" & Codigo50 & "', 'P1', 1000, 1, 500, 140, 14, 'Arroz', 0, 'UN', '', '', 0, 'NOR', 'IVA', 'IVA', 0, 0, 0, '', 'NS', '');" & vbLf
    End Function

    ''' <summary>
    ''' A sale not yet sent (V01) and one the portal validated (V02), with the keys and the portal settings.
    ''' </summary>
    Private Shared Sub PREPARAR()
        Dim Chaves = "UPDATE tbConfVariaveisStringRich SET Valor = '" & BaseDeTeste.EM_PEM(BaseDeTeste.NOVO_PAR_DE_CHAVES().Private) & "' WHERE Nome = 'MinhaFE';" & vbLf &
                     "UPDATE tbConfVariaveisStringRich SET Valor = '" & BaseDeTeste.EM_PEM(BaseDeTeste.NOVO_PAR_DE_CHAVES().Private) & "' WHERE Nome = 'ClientePrivFE';" & vbLf
        Base001.INICIAR(Base001.CLIENTES & vbLf & Chaves & VENDA("V01", "FT 2026A/1", "False", "") & VENDA("V02", "FT 2026A/2", "True", "V"))
        Base001.DEFINIR("NifDaEmpresa", "5000000001")
        Environment.SetEnvironmentVariable("AGT_URL_BASE", "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("AGT_FE_PORTA"), "8381"))
        Base001.DEFINIR("cyvatix", New FacturacaoElectronica.Chave(True, True))
        Environment.SetEnvironmentVariable("AGT_URL_BASE", Nothing)
    End Sub

    <Fact>
    Public Sub EnviaOsDocumentosPendentes()
        PREPARAR()
        Dim Tela As New FrmEnviaDocumentoNaFE
        Try
            Tela.Show()
            Tela.botaoNotaDeCredito2.PerformClick()
        Finally
            Tela.Close()
        End Try

        Assert.Equal("True", Base001.CONSULTAR("SELECT AgtFoiSubmetidoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
        Assert.Matches("^[0-9a-f-]{36}$", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
        ' The validated sale is not sent again.
        Assert.Equal("", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V02'"))
    End Sub

    ' FzMenuVendasGestaoFE "Enviar todos documentos pendentes": each one goes alone, and the state the
    ' portal gives for its request (FrmMonoEnvioCompleto, closed once shown) lands on the sale.
    <Fact>
    Public Sub GestaoEnviaTodosOsPendentes()
        PREPARAR()
        Dim Tela As New FzMenuVendasGestaoFE, Janela As New Form
        Janela.Controls.Add(Tela)
        Using Vigia As New Timer With {.Interval = 300}
            AddHandler Vigia.Tick, Sub()
                                       For Each Outra In Application.OpenForms.Cast(Of Form).Where(Function(F) F IsNot Janela).ToList()
                                           Outra.Close()
                                       Next
                                   End Sub
            Try
                Janela.Show()
                Vigia.Start()
                Tela.EnviarTodosDocumentosPendentesToolStripMenuItem.PerformClick()
            Finally
                Janela.Close()
            End Try
        End Using

        Assert.Matches("^[0-9a-f-]{36}$", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
        Assert.Equal("", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V02'"))
        ' The portal's verdict on it (here: its series was never granted) is kept on the sale.
        Assert.Matches("^I.*E08", Base001.CONSULTAR("SELECT AgtEstadoAgtNaFE || replace(AgtDescricaoMotivoEstado, char(10), char(32)) FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
    End Sub
End Class
