Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' 001 FzMenuVendasGestaoFE "Enviar todos documentos pendentes": each sale the portal has not received
' goes alone, signed with the keys the program keeps, to the tax authority stand-in (stubs/AgtFE on
' 127.0.0.1, port AGT_FE_PORTA or 8381), and keeps the request it answers with and the state the
' portal gives for it (FrmMonoEnvioCompleto, closed once shown).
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
    ''' The producer's and the company's private keys, as the program keeps them.
    ''' </summary>
    Friend Shared Function CHAVES() As String
        Return "UPDATE tbConfVariaveisStringRich SET Valor = '" & BaseDeTeste.EM_PEM(BaseDeTeste.NOVO_PAR_DE_CHAVES().Private) & "' WHERE Nome = 'MinhaFE';" & vbLf &
               "UPDATE tbConfVariaveisStringRich SET Valor = '" & BaseDeTeste.EM_PEM(BaseDeTeste.NOVO_PAR_DE_CHAVES().Private) & "' WHERE Nome = 'ClientePrivFE';" & vbLf
    End Function

    ''' <summary>
    ''' The company's NIF and the portal's settings in the session, the portal being the stand-in
    ''' (or what listens on Porta50).
    ''' </summary>
    Friend Shared Sub LIGAR_AO_PORTAL(Optional Porta50 As String = Nothing)
        Base001.DEFINIR("NifDaEmpresa", "5000000001")
        Environment.SetEnvironmentVariable("AGT_URL_BASE", "http://127.0.0.1:" & If(Porta50, If(Environment.GetEnvironmentVariable("AGT_FE_PORTA"), "8381")))
        Base001.DEFINIR("cyvatix", New FacturacaoElectronica.Chave(True, True))
        Environment.SetEnvironmentVariable("AGT_URL_BASE", Nothing)
    End Sub

    ''' <summary>
    ''' A sale not yet sent (V01), one the portal validated (V02) and one it rejected (V03), with the
    ''' keys and the portal settings.
    ''' </summary>
    Private Shared Sub PREPARAR()
        Base001.INICIAR(Base001.CLIENTES & vbLf & CHAVES() & VENDA("V01", "FT 2026A/1", "False", "") & VENDA("V02", "FT 2026A/2", "True", "V") & VENDA("V03", "FT 2026A/3", "True", "E"))
        LIGAR_AO_PORTAL()
    End Sub

    ''' <summary>
    ''' Accao50 on FzMenuVendasGestaoFE in a window; each dialog it opens is closed once shown.
    ''' </summary>
    Private Shared Sub NA_GESTAO(Accao50 As Action(Of FzMenuVendasGestaoFE))
        Dim Tela As New FzMenuVendasGestaoFE, Janela As New Form
        Janela.Controls.Add(Tela)
        Try
            Janela.Show()
            Ecras.FECHAR_DIALOGOS(Sub() Accao50(Tela))
        Finally
            Janela.Close()
        End Try
    End Sub

    ' FrmEnviaDocumentoNaFE's own button on a row ("Reenviar" for the rejected sale) sends that sale alone.
    <Fact>
    Public Sub OBotaoDaLinhaReenviaASuaVenda()
        PREPARAR()
        Dim Tela As New FrmEnviaDocumentoNaFE
        Try
            Tela.Show()
            Dim Linha = Tela.tabelaClientes.Rows.Cast(Of DataGridViewRow).Single(Function(L) CStr(L.Cells(1).Value) = "V03")
            Assert.Equal("Reenviar", Linha.Cells(5).Value)
            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela.tabelaClientes, {New DataGridViewCellEventArgs(5, Linha.Index)})
        Finally
            Tela.Close()
        End Try

        Assert.Matches("^\d{10,17}$", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V03'"))
        Assert.Equal("", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
        ' The new request waits to be asked: the row offers "Consultar Estado", no longer "Reenviar".
        Assert.Equal("CONSULTAR", VendaSoftwareEnvio.LISTAR_VENDAS_PARA_REENVIO().Single(Function(V) V.CodigoVendaSige = "V03").AccaoNecessaaria)
    End Sub

    ' FzMenuVendasGestaoFE "Enviar todos documentos pendentes": each one goes alone, and the state the
    ' portal gives for its request (FrmMonoEnvioCompleto, closed once shown) lands on the sale.
    <Fact>
    Public Sub GestaoEnviaTodosOsPendentes()
        PREPARAR()
        NA_GESTAO(Sub(Tela) Tela.EnviarTodosDocumentosPendentesToolStripMenuItem.PerformClick())

        Assert.Matches("^\d{10,17}$", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
        ' The validated sale is not sent again.
        Assert.Equal("", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V02'"))
        ' The portal's verdict on it (rejected: its series was never granted) is kept on the sale.
        Assert.Matches("^E.*E08", Base001.CONSULTAR("SELECT AgtEstadoAgtNaFE || replace(AgtDescricaoMotivoEstado, char(10), char(32)) FROM tb03VendasMercadoria WHERE CodigoVenda = 'V01'"))
    End Sub

    ' FzMenuVendasGestaoFE "Corrigir Documento" on the sale the portal rejected: the sale takes its
    ' client's data again (CorrecaoFe.RecriarTUDO) and goes to the portal anew, under a new request.
    <Fact>
    Public Sub GestaoCorrigeEReenviaUmRejeitado()
        PREPARAR()
        NA_GESTAO(Sub(Tela)
                      Tela.tabelaVendas.Rows.Cast(Of DataGridViewRow).Single(Function(L) CStr(L.Cells(1).Value) = "V03").Selected = True
                      Tela.CorrigirDocumentoToolStripMenuItem.PerformClick()
                  End Sub)

        Assert.Equal("999999999", Base001.CONSULTAR("SELECT NifDoCliente FROM tb03VendasMercadoria WHERE CodigoVenda = 'V03'"))
        Assert.Matches("^\d{10,17}$", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V03'"))
        ' The resend's verdict is read back and kept (the series is still not granted).
        Assert.Equal("E", Base001.CONSULTAR("SELECT AgtEstadoAgtNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = 'V03'"))
    End Sub
End Class
