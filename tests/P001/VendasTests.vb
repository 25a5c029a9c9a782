Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' 001: the selling side, through the classes that the sale, credit-note, receipt and shift screens
' call, on a database made from the shipped schema.
<Collection("Sessao001")>
Public Class VendasTests
    Implements IDisposable

    Public Sub New()
        Base001.PORTUGUES()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Base001.REPOR_CULTURA()
    End Sub

    ''' <summary>
    ''' The SAF-T signing key that the build ships beside the program, where Navegacao.BUSCAR_CHAVE_PRIVADA
    ''' reads it (the test runner's folder here).
    ''' </summary>
    Friend Shared Sub PREPARAR_CHAVE()
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Venda).Assembly.Location), "privada.txt"), Path.Combine(Application.StartupPath, "privada.txt"), True)
    End Sub

    Private Shared Function ABRIR_TURNO() As String
        Assert.True(Diario.ADICIONAR_DIARIO_INCLUIR_CAIXA_GERAL1("admin", Now.Date, False))
        Return CaixaIndividual.ADICIONAR1("admin", Now.Date, "1000")
    End Function

    <Fact>
    Public Sub UmValorInicialQueNaoEhNumeroNaoAbreOTurno()
        Base001.INICIAR("")
        Assert.True(Diario.ADICIONAR_DIARIO_INCLUIR_CAIXA_GERAL1("admin", Now.Date, False))
        ' FrmCaixaAbertura: "abc", then "Iniciar"; its message is closed and the screen stays open.
        Using Tela As New FrmCaixaAbertura
            Tela.Show()
            Tela.textoValorInicial.Text = "abc"
            Ecras.CLICAR(Tela, "botaoLancarPS")
            Assert.False(Tela.IsDisposed)
        End Using
        Assert.Equal("0", Base001.CONSULTAR("SELECT COUNT(*) FROM tb05CaixaIndividual"))
    End Sub

    <Fact>
    Public Sub AbreEFechaUmTurno()
        ' A cash sale of 2500 in the first shift of the day (codes are numbered from CI0000000001).
        Base001.INICIAR("INSERT INTO tb03VendasMercadoria (CodigoVenda, EstadoDoDocumento, TipoDeEmissao, CodigoCaixaIndividual, ValorCaixa, ValorBanco, ValorCliente) " &
                        "VALUES ('FR1', 'N', 'FR', 'CI0000000001', 2500, 0, 0);")
        Dim Codigo = ABRIR_TURNO()
        Assert.Equal("CI0000000001", Codigo)
        Assert.Equal("Aberto", Base001.LER("EstadoDaMinhaCaixaPT"))

        Assert.True(CaixaIndividualNovo.ENCERRAR_CAIXA_E_ACTUALIZAR_SALDO(Codigo))
        Dim Fechada = CaixaIndividual.BUSCAR_CAIXA_POR_CODIGO_CAIXA_INDIVIDUAL(Codigo)
        Assert.False(Fechada.EstaAberto)
        Assert.Equal(3500.0, Fechada.ValorFinal)
        Assert.Equal(2500.0, Caixa.BUSCAR_CAIXA_POR_CODIGO(Fechada.CodigoCaixa).Saldo_Final_na_Caixa)
        Assert.Equal("Fechado", Base001.LER("EstadoDaMinhaCaixaPT"))
        ' A closed shift is not closed twice.
        Assert.False(CaixaIndividualNovo.ENCERRAR_CAIXA_E_ACTUALIZAR_SALDO(Codigo))
    End Sub

    ''' <summary>
    ''' The sale screen's steps: the open sale, each product taken from stock into the basket, then
    ''' the payment screen's confirmation. Returns the sale's code.
    ''' </summary>
    Private Shared Function VENDER_DOIS_PRODUTOS(TipoDocumento50 As String, ValorPago50 As Double, Optional TipoItem50 As String = "P") As String
        Dim St = Navegacao_St()
        Dim Codigo = Venda.INICIALIZAR_VENDA1(TipoItem50, "47420", "0", "admin", Base001.LER("CodigocaixaGaeral"), Base001.LER("CodigocaixaIndividual"), TipoDocumento50, "Vazio", "Vazio")
        For Each CodigoProduto In {"P1", "P2"}
            Dim Lotes = New Torvalor.EmpresaGERAL.Estoque(St).REDUZIR_PRODUTOS_NO_STOCK(St, TipoItem50, TipoDocumento50, CodigoProduto, 1, "admin", "Durante a venda", True, True)
            DetalheDevenda.ADICIONAR1(Codigo, False, CodigoProduto, 1, New Torvalor.EmpresaGERAL.LoteamentoCALC(Lotes).CMV, Now.Date, Lotes)
        Next
        Dim Pagamento As New Pagamentos With {.Numeracao = "1", .CodigoFormaPagamento = "NU", .NomeForma = "Numerário", .Valor = CStr(ValorPago50)}
        Dim Concluir As New ConcluirVenda With {.CodigoVendaSIGE = Codigo, .CodigoTipoDocumento = TipoDocumento50, .FormaDepagamentoXML = "Vazio", .MoedaXML = "Vazio",
            .OrderReferencesXML50 = "Vazio", .AcordosXMLXML = "Vazio", .ReferencesXML50 = "Vazio", .LocalEntrega_Aqui_Ali = "Vazio", .Data_Envio = Now.Date,
            .ValorCaixa = ValorPago50, .ValorPagoAgoraDuranteAvenda = ValorPago50, .GlobalValorLiquidadoNaFactura = ValorPago50, .ValorEntreGueParaAferirtroco = ValorPago50,
            .ValorPrazo = If(TipoDocumento50 = "FT", 2280, 0), .CodigoMoeda = "AOA", .TaxaMoeda = 1, .DOcumentoJSON = "{}",
            .FormasDePagamentoJSON = Pagamentos.GERAR_JSON_PAGAMENTOS(New List(Of Pagamentos) From {Pagamento})}
        Dim Confirmacao = Venda.CONFIRMAR_VENDA_ACTUALIZANDO_A(Concluir, 0, False)
        Assert.True(Confirmacao.Sucesso)
        Assert.StartsWith(TipoDocumento50 & " ", Confirmacao.CodigoVendaAGT)
        Return Codigo
    End Function

    Private Shared Function Navegacao_St() As String
        Return "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & Base001.Ficheiro & "'"
    End Function

    Private Shared Sub INICIAR_VENDAS(Optional Dados50 As String = "")
        PREPARAR_CHAVE()
        Base001.INICIAR(Base001.CLIENTES & vbLf & Base001.DOCUMENTOS & vbLf & Base001.PRODUTO(1, "P1", "Arroz", 1000, 10) & vbLf & Base001.PRODUTO(2, "P2", "Feijao", 1000, 10) & vbLf & Dados50)
        ABRIR_TURNO()
    End Sub

    <Fact>
    Public Sub VendeDoisProdutosComValorPago()
        INICIAR_VENDAS()
        ' 2 x 1000 plus 14% VAT: 2280 paid in cash.
        Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
        Assert.Equal("2", Base001.CONSULTAR("SELECT COUNT(*) FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal("1", Base001.CONSULTAR("SELECT Confirmada FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal(2280.0, Base001.NUMERO("SELECT ValorCaixa FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal(2280.0, Base001.NUMERO("SELECT ValorLiquidoEntregue FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal(9.0, Base001.NUMERO("SELECT EstoqueActual FROM tb03Produtos WHERE CodigoProduto = 'P1'"))
        ' The sale's SAF-T document, numbered in its series.
        Assert.Equal("1", Base001.CONSULTAR("SELECT COUNT(*) FROM tb100DocumentosSaft WHERE CodigoTipoDocumento = 'FR'"))
        ' A confirmed sale is no longer the open one that the next sale resumes.
        Assert.Equal("Vazio", VendaAberta.BUSCAR_CODIGO_VENDA_ABERTA())
    End Sub

    <Fact>
    Public Sub QuatroVendasAoMesmoTempoTomamNumerosDiferentes()
        ' FR sales signed at the same time (the counter's, on the sales server's thread, and the screen's).
        INICIAR_VENDAS()
        Dim Chave = File.ReadAllText(Path.Combine(Application.StartupPath, "privada.txt"))
        Dim Emitir As Action = Sub() VendasAGT.REGISTAR_DOCUMENTO_SAFT("FR", "47420", "0", 1000, 0, 140, 0, 0, "Vazio", "admin", Chave)
        Threading.Tasks.Parallel.Invoke(Emitir, Emitir, Emitir, Emitir)
        Assert.Equal("4|4", Base001.CONSULTAR("SELECT COUNT(DISTINCT CodigoDocumento) || '|' || COUNT(DISTINCT AssinaturaDigital) FROM tb100DocumentosSaft"))
    End Sub

    ' A sale confirmed while the company is in e-invoicing (AderiuNaFE) goes at once to the portal
    ' (stubs/AgtFE), signed with the keys the program keeps, and keeps the request it answers with.
    <Fact>
    Public Sub UmaVendaNaFEESubmetidaAoConfirmar()
        INICIAR_VENDAS(EnvioFETests.CHAVES())
        EnvioFETests.LIGAR_AO_PORTAL()
        Base001.DEFINIR("EstamosNaFE", True)
        Try
            Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
            Assert.Equal("1", Base001.CONSULTAR("SELECT AgtFoiSubmetidoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
            Assert.Matches("^\d{10,17}$", Base001.CONSULTAR("SELECT AgtCodigoRequisicaoNaFE FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Finally
            Base001.DEFINIR("EstamosNaFE", False)
        End Try
    End Sub

    ' The portal unreachable (a closed port) when the sale is confirmed: the sale is confirmed under one
    ' document and not submitted, left for ENVIO - F. E (FrmEnviaDocumentoNaFE).
    <Fact>
    Public Sub UmaVendaNaFESemPortalFicaParaOEnvio()
        INICIAR_VENDAS(EnvioFETests.CHAVES())
        EnvioFETests.LIGAR_AO_PORTAL("1")
        Base001.DEFINIR("EstamosNaFE", True)
        Try
            Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
            Assert.Equal("1|0|1", Base001.CONSULTAR("SELECT Confirmada || '|' || AgtFoiSubmetidoNaFE || '|' || (SELECT COUNT(*) FROM tb100DocumentosSaft) FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Finally
            Base001.DEFINIR("EstamosNaFE", False)
        End Try
    End Sub

    <Fact>
    Public Sub ImprimeAVendaEmPdf()
        ' The company and the seller that the invoice's header reads.
        INICIAR_VENDAS(BaseDaEmpresa.DADOS)
        Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
        Dim Documento = Base001.CONSULTAR("SELECT CodigoDoDocumentoNoSaft FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'")
        ' FrmFacturaA4's "Exportar" writes the PDF under the Windows name C:\Temp\Factura.pdf, a file of the working folder here.
        Dim Pdf = Path.Combine(Environment.CurrentDirectory, "C:\Temp\Factura.pdf")
        File.Delete(Pdf)
        Dim Exportado = False, Linhas As List(Of ImprimirFactura) = Nothing
        Using Vigia As New Timer With {.Interval = 200}
            ' "Exportar" on the preview once it shows, then its message closed, then the preview.
            AddHandler Vigia.Tick, Sub()
                                       Dim Abertas = Application.OpenForms.Cast(Of Form).ToList()
                                       Dim Previa = Abertas.OfType(Of FrmFacturaA4).FirstOrDefault()
                                       If Previa Is Nothing Then Return
                                       If Abertas.Count > 1 Then
                                           Abertas.Where(Function(F) F IsNot Previa).ToList().ForEach(Sub(F) F.Close())
                                       ElseIf Not Exportado Then
                                           Exportado = True
                                           Previa.BeginInvoke(New Action(AddressOf Previa.Button3.PerformClick))
                                       Else
                                           Linhas = CType(Previa.ReportViewer1.LocalReport.DataSources(0).Value, List(Of ImprimirFactura))
                                           Previa.Close()
                                       End If
                                   End Sub
            Vigia.Start()
            ' FzMenuVendas "2ª Via": the sale's size and model come from the invoice settings (none: A4).
            ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(Navegacao_St(), Codigo, Documento, "0", Base001.LER("PastaDeDados80"), "FR", False, "admin")
        End Using
        ' The PDF holds the report's rows: one a line of the sale, under its document number.
        Assert.StartsWith("%PDF", File.ReadAllText(Pdf))
        Assert.Equal({"Arroz", "Feijao"}, Linhas.Select(Function(L) L.ProdutoNome))
        Assert.All(Linhas, Sub(L) Assert.Equal(Documento, L.FacturaCodigoVendaAGT))
    End Sub

    <Fact>
    Public Sub OCustoDoLoteVendidoGuardaOsCentimos()
        ' FrmTelaVenda takes one Arroz from its batch, bought at 250,75 a unit: the cost the line records keeps the cents.
        INICIAR_VENDAS("UPDATE tb03LoteProdutos SET PrecoCompraUnitario = 250.75 WHERE CodigoProduto = 'P1';")
        Dim St = Navegacao_St()
        Dim Lotes = New Torvalor.EmpresaGERAL.Estoque(St).REDUZIR_PRODUTOS_NO_STOCK(St, "P", "FR", "P1", 1, "admin", "Durante a venda", True, True)
        Assert.Equal(250.75, New Torvalor.EmpresaGERAL.LoteamentoCALC(Lotes).CMV)
    End Sub

    <Fact>
    Public Sub UmaLinhaExcluidaDoCextoDevolveSoOQueTirou()
        ' The rest of Arroz's record, as FrmProdutoVDRG saves it, that FrmEditaQuantidade reads.
        INICIAR_VENDAS("INSERT INTO tb03MicroCategoriaProdutos (CodigoMicroCategoriaProduto, CodigoCategoriaProduto, Designacao, Comentario, Expira, Numeracao) VALUES ('0', '0', 'Geral', '', 0, 1);" & vbLf &
            "UPDATE tb03Produtos SET StockMinimo = 0, StockMaximo = 0, Comentario = '', LimitePreventivo = 0, CodigoDeBarras = '', CriterioDoPreco = 'Fixo', CodigoCriterioDoPreco = 'Fixo', " &
            "CaracterizacaoAduaneira = '', NumeroOnu = 0, DataRegisto = '2026-01-01', CodigoProdutoExterno = CodigoProduto, NomeDaCategoria = 'Geral', CodigoModulo = 'VD';")
        Dim St = Navegacao_St()
        Dim Codigo = Venda.INICIALIZAR_VENDA1("P", "47420", "0", "admin", Base001.LER("CodigocaixaGaeral"), Base001.LER("CodigocaixaIndividual"), "FR", "Vazio", "Vazio")
        Dim Estoque = "SELECT P.EstoqueActual || '|' || L.Existencia FROM tb03Produtos AS P, tb03LoteProdutos AS L WHERE P.CodigoProduto = 'P1' AND L.CodigoProduto = 'P1'"
        ' FrmTelaVenda puts Arroz in the basket and FzLinhaDoCexto's "Excluir" takes the line out, twice (the second line gets
        ' the first one's code); then 2 put in, made 3 in FrmEditaQuantidade, and taken out.
        For Each Quantidade In {1, 1, 2}
            Dim Lotes = New Torvalor.EmpresaGERAL.Estoque(St).REDUZIR_PRODUTOS_NO_STOCK(St, "P", "FR", "P1", Quantidade, "admin", "Durante a venda", True, True)
            Dim Linha = DetalheDevenda.ADICIONAR1(Codigo, False, "P1", Quantidade, New Torvalor.EmpresaGERAL.LoteamentoCALC(Lotes).CMV, Now.Date, Lotes)
            If Quantidade = 2 Then
                Using Tela As New FrmEditaQuantidade
                    Tela.rodapeCodigoProduto.Text = "P1" : Tela.rodapeDetalheVenda.Text = Linha : Tela.rodapeVenda.Text = Codigo : Tela.rodapeQuantidadeAntiga.Text = "2"
                    Tela.rodapeTipoItem.Text = "P" : Tela.rodapeCodigoTipoDocumento.Text = "FR" : Tela.rodapeTemRetencao.Text = "False"
                    Tela.Show()
                    Tela.TextBox1.Text = "3"
                    Ecras.FECHAR_DIALOGOS(AddressOf Tela.Button3.PerformClick)
                End Using
                Assert.Equal("7.0|7", Base001.CONSULTAR(Estoque))
            End If
            Ecras.FECHAR_DIALOGOS(Sub() Call New VendasDetalhes(St).EXCLUIR_ITEM1("P", Codigo, "P1", Linha, "admin", True, "Devolução durante a venda nº: " & Codigo))
            Assert.Equal("10.0|10", Base001.CONSULTAR(Estoque))
        Next
    End Sub

    <Fact>
    Public Sub OLeitorDeBarrasVendeOProdutoLidoEOSeuEstoque()
        ' Arroz (barcode 5601) and Feijao (5602), with the rest of their records as FrmProdutoVDRG saves them; Feijao has no stock.
        INICIAR_VENDAS("INSERT INTO tb03MicroCategoriaProdutos (CodigoMicroCategoriaProduto, CodigoCategoriaProduto, Designacao, Comentario, Expira, Numeracao) VALUES ('0', '0', 'Geral', '', 0, 1);" & vbLf &
            "UPDATE tb03Produtos SET CodigoDeBarras = '560' || Numeracao, DataRegisto = '2026-01-01', CodigoProdutoExterno = CodigoProduto, NomeDaCategoria = 'Geral';" & vbLf &
            "UPDATE tb03Produtos SET EstoqueActual = 0 WHERE CodigoProduto = 'P2'; DELETE FROM tb03LoteProdutos WHERE CodigoProduto = 'P2';")
        Using Tela As New FrmTelaVenda
            Tela.rodapeCodigoVenda.Text = "Novo" : Tela.rodapeCodigoVendaAberta.Text = "Novo" : Tela.rodapeCodigoCliente.Text = "0"
            Tela.rodapeCodigoTipoDocumento.Text = "FR" : Tela.rodapeTipoItem.Text = "P"
            Tela.Show()
            ' Feijao read while Arroz's row is selected in the list; then Arroz read while a search leaves the list empty.
            For Each Leitura In {"", "Massa"}
                Tela.textoNomeProdutoPesquisa.Text = Leitura
                If Leitura = "" Then Tela.tabelaPRODUTOS.Rows(0).Selected = True
                Tela.textoPesquisaLeitor.Text = If(Leitura = "", "5602", "5601")
                Ecras.FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela.textoPesquisaLeitor, {New KeyPressEventArgs(ChrW(13))}))
            Next
        End Using
        Assert.Equal("P1", Base001.CONSULTAR("SELECT group_concat(CodigoProduto) FROM tb03DetalheVendaMercadorias"))
        Assert.Equal(9.0, Base001.NUMERO("SELECT EstoqueActual FROM tb03Produtos WHERE CodigoProduto = 'P1'"))
    End Sub

    <Fact>
    Public Sub ConverteUmaProformaEmFacturaRecibo()
        ' Feijao is a service, with no batch.
        INICIAR_VENDAS("UPDATE tb100TiposDocAGT SET CodigoSerieAplicacao = 'PP7026S44427N' WHERE CodigoTipoDocumento = 'PP';" & vbLf &
                       "UPDATE tb03Produtos SET EhServico = 1 WHERE CodigoProduto = 'P2'; DELETE FROM tb03LoteProdutos WHERE CodigoProduto = 'P2';")
        Dim Proforma = VENDER_DOIS_PRODUTOS("PP", 0)
        Dim SemEstoque = ""
        Using Janela As New Form, Menu As New FzMenuProformas With {.Dock = DockStyle.Fill}
            Menu.rodapeTipoItem.Text = "P"
            Janela.Controls.Add(Menu)
            Janela.Show()
            Assert.Equal(Proforma, Assert.Single(Menu.tabelaProformas.Rows.Cast(Of DataGridViewRow)).Cells(1).Value)
            Menu.tabelaProformas.Rows(0).Selected = True
            ' FrmTelaVendaCVT opens with the new invoice-receipt and its lines, and is closed; the payment is another test's.
            Ecras.FECHAR_DIALOGOS(AddressOf Menu.botaoConverterFR.PerformClick,
                Function(Dialogo)
                    If TypeOf Dialogo Is FrmTelaVendaCVT Then SemEstoque = CType(Dialogo, FrmTelaVendaCVT).rodapeTotalSemEstoque.Text
                    Return False
                End Function)
        End Using
        ' The service is not counted short, so CONTINUAR goes on to the payment.
        Assert.Equal("0", SemEstoque)
        Dim Factura = Base001.CONSULTAR("SELECT CodigoVenda FROM tb03VendasMercadoria WHERE TipoDeEmissao = 'FR' AND CodigoDaPreFactura = '" & Proforma & "'")
        Assert.NotEqual("", Factura)
        Assert.Equal("Arroz|1.0" & vbLf & "Feijao|1.0", Ecras.LER(Navegacao_St(), "SELECT DesignacaoDoProduto, Quantidade FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = '" & Factura & "' ORDER BY DesignacaoDoProduto"))
        ' The invoice-receipt took the pro-forma's product out of stock (10).
        Assert.Equal("9.0", Base001.CONSULTAR("SELECT EstoqueActual FROM tb03Produtos WHERE CodigoProduto = 'P1'"))
    End Sub

    <Fact>
    Public Sub AnulaUmaVendaPeloMenuDeVendas()
        INICIAR_VENDAS()
        Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
        ' FzMenuVendas: the sale's row, "Anular", then FrmAnularDOCUMENTO's reason and "Confirmar"; other dialogs are closed.
        Using Janela As New Form, Menu As New FzMenuVendas
            Janela.Controls.Add(Menu)
            Janela.Show()
            Dim Tabela = CType(Menu.Controls.Find("tabelaVendas", True).Single(), DataGridView)
            Tabela.ClearSelection()
            Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = Codigo).Selected = True
            Ecras.FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Menu.Controls.Find("notaoAnular", True).Single(), {EventArgs.Empty}),
                Function(Dialogo)
                    If Not TypeOf Dialogo Is FrmAnularDOCUMENTO Then Return False
                    If Dialogo.Controls.Find("textoMotivo", True).Single().Text = "" Then
                        Dialogo.Controls.Find("textoMotivo", True).Single().Text = "Cliente desistiu"
                        Dialogo.BeginInvoke(New Action(Sub() Ecras.CLICAR(Dialogo, "botaoCorrigir")))
                    End If
                    Return True
                End Function)
        End Using
        Assert.Equal("A|Cliente desistiu|admin", Base001.CONSULTAR("SELECT EstadoDoDocumento || '|' || MotivoDaAlteracaoDoEstado || '|' || UsernameDoModificador FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        ' Its SAF-T document too.
        Assert.Equal("A|admin", Base001.CONSULTAR("SELECT D.EstadoDoDocumento || '|' || D.UsernameUltimoModificador FROM tb100DocumentosSaft AS D, tb03VendasMercadoria AS V WHERE D.CodigoDocumento = V.CodigoDoDocumentoNoSaft AND V.CodigoVenda = '" & Codigo & "'"))
    End Sub

    <Fact>
    Public Sub EmiteUmaNotaDeCreditoContraAVenda()
        INICIAR_VENDAS()
        Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
        ' FrmTelaDeNotaDeCredito: a draft NC, one line marked, then its confirmation.
        Dim Nota = Venda.INICIALIZAR_VENDA1("P", "47420", "0", "admin", "Vazio", "Vazio", "NC", "Vazio", "Vazio")
        Dim Linha = DetalheVendaParaNC.LISTAR(Codigo)(0)
        Assert.True(DetalheVendaParaNC.ACTUALIZAR_COMO_MARCADO(Linha.CodigoItemVenda, Nota, Linha.Quantidade))
        DetalheDevenda.ADICIONAR_TODOS_DETALHES_DA_VENDA_PARA_NC(Codigo, Nota)
        Assert.True(Venda.ACTUALIZAR_QUE_FOI_RECTIFICADA(Codigo, Nota, "Rectificação", "P"))
        Dim Concluir As New ConcluirVenda With {.CodigoVendaSIGE = Nota, .CodigoTipoDocumento = "NC", .FormaDepagamentoXML = "Vazio", .MoedaXML = "Vazio",
            .OrderReferencesXML50 = "Vazio", .AcordosXMLXML = "Vazio", .ReferencesXML50 = "Vazio", .LocalEntrega_Aqui_Ali = "Vazio", .Data_Envio = Now.Date,
            .CodigoMoeda = "AOA", .TaxaMoeda = 1, .DOcumentoJSON = "{}", .FormasDePagamentoJSON = Pagamentos.GERAR_JSON_PAGAMENTOS(New List(Of Pagamentos))}
        Dim Confirmacao = Venda.CONFIRMAR_VENDA_ACTUALIZANDO_A(Concluir, 0, False)
        Assert.StartsWith("NC ", Confirmacao.CodigoVendaAGT)
        Assert.Equal("1", Base001.CONSULTAR("SELECT FoiRectificada FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal("1", Base001.CONSULTAR("SELECT COUNT(*) FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = '" & Nota & "'"))
    End Sub

    <Fact>
    Public Sub UmaNotaDeCreditoSemLinhasNaoSeConclui()
        INICIAR_VENDAS()
        Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280)
        ' FrmTelaDeNotaDeCredito for the sale: "Concluir" with no line moved to the note; its message is closed.
        Using Tela As New FrmTelaDeNotaDeCredito
            Tela.rodapeCodigoVenda.Text = Codigo : Tela.rodapeCodigoCliente.Text = "0" : Tela.rodapeTipoItem.Text = "P"
            Tela.Show()
            Ecras.CLICAR(Tela, "Button2")
        End Using
        Assert.Equal("0|0", Base001.CONSULTAR("SELECT FoiRectificada || '|' || (SELECT COUNT(*) FROM tb03VendasMercadoria WHERE TipoDeEmissao = 'NC' AND Confirmada = 1) FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
    End Sub

    <Fact>
    Public Sub CancelarANotaDeCreditoDesmarcaAsDuasLinhas()
        ' FrmTelaDeNotaDeCredito "Cancelar": both lines of FT1 marked for the note are unmarked, and that is a success.
        Dim St = Base001.INICIAR("INSERT INTO tb03DetalheVendaMercadorias (CodigoItemVenda, CodigoVenda, MarcadoParaNc, UsadoNaNc, CodigoContraVenda) VALUES ('I1', 'FT1', 1, 1, 'NC1'), ('I2', 'FT1', 1, 1, 'NC1');")
        Assert.True(New VendasDetalhes(St).DESMARCAR_TODOS_ITENS("FT1"))
        Assert.Equal("0", Base001.CONSULTAR("SELECT COUNT(*) FROM tb03DetalheVendaMercadorias WHERE MarcadoParaNc <> 0"))
    End Sub

    <Fact>
    Public Sub AMoedaTrocadaNaoPoeAFacturaReciboEmDivida()
        INICIAR_VENDAS("UPDATE tb100Moedas SET Activo = 1, TaxaDeCambio = 900 WHERE CodigoMoeda = 'USD';")
        Dim St = Navegacao_St()
        Dim Codigo = Venda.INICIALIZAR_VENDA1("P", "47420", "0", "admin", Base001.LER("CodigocaixaGaeral"), Base001.LER("CodigocaixaIndividual"), "FR", "Vazio", "Vazio")
        Dim Lotes = New Torvalor.EmpresaGERAL.Estoque(St).REDUZIR_PRODUTOS_NO_STOCK(St, "P", "FR", "P1", 1, "admin", "Durante a venda", True, True)
        DetalheDevenda.ADICIONAR1(Codigo, False, "P1", 1, New Torvalor.EmpresaGERAL.LoteamentoCALC(Lotes).CMV, Now.Date, Lotes)
        ' FrmTelaVendaPagamento of the FR (1140 received in cash), then USD picked: the sale is still paid, with nothing deferred.
        Using Tela As New FrmTelaVendaPagamento
            Tela.rodapeCodigoVenda.Text = Codigo : Tela.rodapeCodigoTipoDocumento.Text = "FR" : Tela.rodapeCodigoCliente.Text = "0"
            Tela.Show()
            Tela.comboMoeda.SelectedItem = "USD"
            Assert.Equal("1140|0", Tela.rodapeValorCaixa.Text & "|" & Tela.rodapeValorDivida.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NotaDeCreditoDeUmaFacturaDeServicosPeloMenu()
        ' Two services with 10% withheld sold from the SERVIÇOS menu's sale screen (item type "S"), kept with the
        ' products' sales: Arroz at 1000, Feijao at 20000.
        INICIAR_VENDAS(BaseDaEmpresa.DADOS & vbLf & "UPDATE tb03Produtos SET EhServico = 1, TaxaRetencaoNaFonte = 10;" & vbLf &
                       "UPDATE tb03Produtos SET PrecoDeVenda = 20000 WHERE CodigoProduto = 'P2';")
        Dim Codigo = VENDER_DOIS_PRODUTOS("FR", 2280, "S")
        ' FzMenuVendas of SERVIÇOS: the sale's row, "N. Crédito" opens the products' note screen for that sale; the
        ' first line's ACÇÃO moves it to the note, whose DESCONTO COMERCIAL is its discount (none). Arroz alone
        ' (1140) is not above 20000, so nothing is withheld; with Feijao (23940) 2100 is, and taken from TOTAL LÍQUIDO.
        Dim Aberta = "", Desconto = "", Totais = ""
        Using Janela As New Form, Menu As New FzMenuVendas
            Menu.rodapeTipoItem.Text = "S"
            Janela.Controls.Add(Menu)
            Janela.Show()
            Menu.tabelaVendas.ClearSelection()
            Menu.tabelaVendas.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = Codigo).Selected = True
            Ecras.FECHAR_DIALOGOS(AddressOf Menu.botaoNotaDeCredito.PerformClick,
                Function(Dialogo)
                    If Aberta = "" Then Aberta = Dialogo.GetType().Name & "|" & TryCast(Dialogo, FrmTelaDeNotaDeCredito)?.rodapeCodigoVenda.Text
                    If TypeOf Dialogo Is FrmTelaDeNotaDeCredito AndAlso Desconto = "" Then
                        Dim Tela = CType(Dialogo, FrmTelaDeNotaDeCredito)
                        For Each Linha In {"Arroz", "Feijao"}
                            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela.tabelaFACTURA, {New DataGridViewCellEventArgs(6, 0)})
                            Totais &= "|" & Tela.legendaRetencaoNafonte.Text & "|" & Tela.legendaTotalLiquido.Text
                            If Desconto = "" Then Desconto = Tela.legendaDescontoComercial.Text
                        Next
                    End If
                    Return False
                End Function)
        End Using
        Assert.Equal("FrmTelaDeNotaDeCredito|" & Codigo, Aberta)
        Assert.Equal("0,00 AOA", Desconto)
        Assert.Equal("|0,00 AOA|1.140,00 AOA|2.100,00 AOA|21.840,00 AOA", Totais.Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "."))
    End Sub

    ''' <summary>
    ''' A service invoice PS1 (FzMenuVendasPreFE's list) of two lines of 1000 plus 14% VAT.
    ''' </summary>
    Private Const FACTURA_DE_SERVICO As String =
        "UPDATE tb100Moedas SET TaxaDeCambio = 900 WHERE CodigoMoeda = 'USD';" & vbLf &
        "INSERT INTO tb011Servicos (CodigoServico, Designacao, TaxaDoImposto) VALUES ('S1', 'Reparação', 14);" & vbLf &
        "INSERT INTO tb011VendasServicos (CodigoVendaServico, CodigoCliente, NomeCliente, ValorVenda, DataRegistoDiario, Username, ValorCliente, ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro, " &
        "AnoEconomico, ImpostoDeConsumo, EstadoDoDocumento, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, EnderecoDeCargaXML, EnderecoDeDescargaXML, " &
        "MoradaDoCliente, CodigoMoeda, TaxaDeCambio, EstadoDeRectificacaoPorNC, ValorAdiantado, AcordosXML) VALUES ('PS1', '0', 'Consumidor Final', 2000, '2026-01-05', 'admin', 0, 2280, 0, 0, 0, " &
        "2026, 280, 'N', 'FR', 0, '999999999', '', 'FR FR7026S44427N/1', 'Vazio', 'Vazio', 'Vazio', 'AOA', 1, 'N', 0, 'Vazio');" & vbLf &
        "INSERT INTO tb011DetalheServicosRealizados (CodigoItemVenda, CodigoVendaServico, CodigoServico, DesignacaoDoServico, PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo, " &
        "DataRegistoDiario, ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial, TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, TaxaDoDesconto, MarcadoParaNc, UsadoNaNc) " &
        "VALUES ('I1', 'PS1', 'S1', 'Reparação', 1000, 1, 0, 140, 14, '2026-01-05', 0, 'Un', 'Vazio', '0', 0, '0', 'IVA', 'IVA 14%', 'NOR', 0, 0, 0), " &
        "('I2', 'PS1', 'S1', 'Reparação', 1000, 1, 0, 140, 14, '2026-01-05', 0, 'Un', 'Vazio', '0', 0, '0', 'IVA', 'IVA 14%', 'NOR', 0, 0, 0);"

    <Fact>
    Public Sub AnulaUmaLinhaDaFacturaDeServicoComNotaDeCredito()
        PREPARAR_CHAVE()
        Dim St = Base001.INICIAR(Base001.CLIENTES & vbLf & Base001.DOCUMENTOS & vbLf & FACTURA_DE_SERVICO)
        ABRIR_TURNO()
        ' FrmTelaDeNC for PS1: line I1 moved to the note, then "Gravar" (CADASTRAR).
        Dim Linhas As New ServicosRealizadosDeUmaPSREAL23(St, False)
        Assert.True(Linhas.ASSINALAR_PARA_EXPORTAR_NA_NOTA("PS1", "I1", True))
        Dim Nota As New VendaPSDetalheResumoGeral2(St, "PS1", True, "AOA", 1)
        Assert.Equal(1140.0, Nota.TotalFinalaPagarAOA)
        Dim Serie = Seriedor.BUSCAR_SERIE_LOCAL_DESTE_DOCUMENTO(St, "NC")
        Dim Codigo = ContraVenda.ADICIONAR("PS", Base001.LER("CodigocaixaGaeral"), Base001.LER("CodigocaixaIndividual"), Now.Year, Nota.TotalSemDescontos, Nota.TotalTributavel, Nota.TotalSemDescontos, 0, 0, "Vazio",
            Nota.TotalDescontoComercial, 0, Nota.TotalCurstoDasExistencias, Nota.TotalDoIva, "P", "admin", "admin", "Administrador", "PS1", True, Serie, Serie, "Serviço não prestado",
            "Numerário", Nota.ValorDebitoOuCredito, 0, "xxxxxxxxxxxxxxxxxxxx", "Parcial", False, False, File.ReadAllText(Path.Combine(Application.StartupPath, "privada.txt")))
        Assert.StartsWith("NC ", Base001.CONSULTAR("SELECT CodigoDoDocumentoNoSaft FROM tb03ContraVendasMercadoria WHERE CodigoContraVenda = '" & Codigo & "'"))
        Assert.Equal("FR FR7026S44427N/1", Base001.CONSULTAR("SELECT CodigoVendaOrigemAGT FROM tb03ContraVendasMercadoria WHERE CodigoContraVenda = '" & Codigo & "'"))
        Assert.Equal("I1", Base001.CONSULTAR("SELECT CodigoItemContraVenda FROM tb03DetalheContraVendaMercadorias WHERE CodigoContraVenda = '" & Codigo & "'"))
        Assert.Equal("1", Base001.CONSULTAR("SELECT UsadoNaNc FROM tb011DetalheServicosRealizados WHERE CodigoItemVenda = 'I1'"))
        ' I2 is still on the invoice, so the invoice is rectified in part.
        Assert.Equal("P", Base001.CONSULTAR("SELECT EstadoDeRectificacaoPorNC FROM tb011VendasServicos WHERE CodigoVendaServico = 'PS1'"))
        ' FrmTelaDeNC's footer for the next note: the invoice less what this note returned.
        Dim Restante As New NotaCreditoEstatistica("PS1", "PS")
        Assert.Equal(1000.0, Restante.Valor_da_venda_Disponivel)
        Assert.Equal(140.0, Restante.Valor_da_iva_Disponivel)
        ' FrmNCView2023 then prints the note.
        Dim Impressa = New NotaCreditoRELATORIO(St).LISTAR_TODAS_CONTRA_VENDA(Codigo, 1, True, "01", 1, False)
        Assert.Contains("FR FR7026S44427N/1", Assert.Single(Impressa).NarrativaDaNota)
    End Sub

    <Fact>
    Public Sub UmReciboLiquidaAFacturaACredito()
        INICIAR_VENDAS()
        ' A pro-forma beside the invoice is no debt: the statement below ends at zero all the same.
        VENDER_DOIS_PRODUTOS("PP", 0)
        Dim Codigo = VENDER_DOIS_PRODUTOS("FT", 0)
        Dim Divida = Base001.CONSULTAR("SELECT CodigoKilapiDado FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'")
        Assert.Equal("2280", Base001.CONSULTAR("SELECT ValorResidual FROM tb08KilapiDado WHERE CodigoKilapiDado = '" & Divida & "'").Split("."c)(0))

        ' FrmReciboPagamento23: a pending receipt with the invoice's debt, then CONFIRMAR.
        Dim Recibo = ReciboEmitido.ADICIONAR("0", Codigo)
        ReciboEmitidoDetalhe.ADICIONAR(Recibo, Divida)
        Dim Documento = ReciboEmitido.CONFIRMAR(Recibo, "Numerário", File.ReadAllText(Path.Combine(Application.StartupPath, "privada.txt")))
        Assert.StartsWith("RC ", Documento)
        Assert.Equal(0.0, Base001.NUMERO("SELECT ValorResidual FROM tb08KilapiDado WHERE CodigoKilapiDado = '" & Divida & "'"))
        Assert.Equal(0.0, Base001.NUMERO("SELECT GlobalValorResidual FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal("N", Base001.CONSULTAR("SELECT EstadoDoDocumento FROM tb100RecibosDePagamento WHERE CodigoRecibo = '" & Recibo & "'"))
        Assert.Equal(2280.0, Base001.NUMERO("SELECT ValorCaixa FROM tb100RecibosDePagamento WHERE CodigoRecibo = '" & Recibo & "'"))
        Assert.Equal("1", Base001.CONSULTAR("SELECT COUNT(*) FROM tb08KilapiDadoPgmto WHERE CodigoKilapiDado = '" & Divida & "'"))
        ' The invoice counts as paid, and FrtContaCorrenteCliente's statement credits the client with the receipt: no debt is left.
        Assert.Equal("2280|0", Base001.CONSULTAR("SELECT CAST(GlobalValorLiquidadoNaFactura AS INT) || '|' || CAST(GlobalValorPorPagarDepois AS INT) FROM tb03VendasMercadoria WHERE CodigoVenda = '" & Codigo & "'"))
        Assert.Equal("RC|2280", Base001.CONSULTAR("SELECT CodigoTipoDocumento || '|' || CAST(ValorCredito AS INT) FROM tb01MovimentosDoCliente WHERE CodigoDoDocumento = '" & Documento & "'"))
        Assert.Equal(0.0, New Torvalor.EmpresaGERAL.SaldoCliente1(Navegacao_St(), "0").SaldoFinal)
        ' FzMenuRecibos lists it in its default period, today to today as its date pickers hold it.
        Using Janela As New Form, Menu As New FzMenuRecibos
            Menu.rodapeConexao.Text = Navegacao_St()
            Janela.Controls.Add(Menu)
            Janela.Show()
            Dim Lista = CType(Menu.Controls.Find("tabelaVendas", True).Single(), DataGridView)
            Assert.Equal(Recibo, Assert.Single(Lista.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow)).Cells(1).Value)
        End Using
        ' A receipt with nothing left to pay issues nothing, and CANCELAR drops it.
        Dim Vazio = ReciboEmitido.ADICIONAR("0", Codigo)
        Assert.Equal("Vazio", ReciboEmitido.CONFIRMAR(Vazio, "Numerário", "x"))
        Assert.True(ReciboEmitido.CANCELAR(Vazio))
    End Sub

    <Fact>
    Public Sub EscreveValoresPorExtenso()
        Dim Extenso As New Torvalor.NumeroPorExtenso
        Assert.Equal("Mil e cem kwanzas", Extenso.CONVERTER_PARA_EXTENSO_AOA(1100D))
        Assert.Equal("Mil duzentos e trinta e quatro kwanzas e cinquenta e seis cêntimos", Extenso.CONVERTER_PARA_EXTENSO_AOA(1234.56D))
        Assert.Equal("Dois milhões de kwanzas", Extenso.CONVERTER_PARA_EXTENSO_AOA(2000000D))
        Assert.Equal("Um milhão duzentos e cinquenta mil trezentos e quarenta e cinco kwanzas e um cêntimo", Extenso.CONVERTER_PARA_EXTENSO_AOA(1250345.01D))
        ' Foreign amounts arrive as the formatted text of the invoice.
        Assert.Equal("Mil duzentos e cinquenta dólares e cinquenta cêntimos", Extenso.CONVERTER_PARA_EXTENSO_AOA_USD_EUR("1.250,50 USD", "USD"))
    End Sub

    ' Receipt R1 of 300, and the head of a row of its lines.
    Private Const RECIBO_R1 As String = "INSERT INTO tb100RecibosDePagamento (CodigoCliente, CodigoRecibo, CodigoTipoDocumento, ValorRecibo, ValorCaixa, ValorBanco, DataRegistoDiario, Username, AnoFiscal, " &
                        "EstadoDoDocumento, DataHoraEstadoDoc, FormasDePagamento, EmitidoMesmo, CodigoDocAGT, CodigoVendaOuPs, NomeDoCliente, NifDoCliente, TelefoneCliente, CodigoMoeda, TaxaDeCambio, " &
                        "DescontoFinanceiro, QuadroDePagamentosJSON) VALUES ('0', 'R1', 'RC', 300, 300, 0, '2026-03-04 10:00:00', 'admin', 2026, 'N', '2026-03-04 10:00:00', '', 1, 'RC 2026A/1', " &
                        "'FT1', 'Consumidor final', '999999999', '', 'AOA', 1, 0, '[{""Numeracao"":""1"",""CodigoFormaPagamento"":""NU"",""NomeForma"":""Numerário"",""Valor"":""300""}]');" & vbLf
    Private Const LINHAS_R1 As String = "INSERT INTO tb100RecibosDePagamentoDetalhes (CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata, IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, DescontoFinanceiro, " &
                      "ValorDaDivida, ValorPagoDestaVez, DataRegistoDiario, CodigoDaVendaOuPS, CodigoTipoDocumento, NumeroDaPrestacao) VALUES "

    <Fact>
    Public Sub OReciboDeDuasFacturasContaDuasEmCadaLinha()
        ' FzMenuRecibos prints receipt R1, which settles FT1 and FT2 (FrmFacturaA4, type RC).
        Base001.INICIAR(RECIBO_R1 & LINHAS_R1 & "('D1', 'R1', '', 'FT 2026A/1', '2026-03-01', 'FT1', 0, 100, 100, '2026-03-04', 'FT1', 'FT', 1);" & vbLf &
                        LINHAS_R1 & "('D2', 'R1', '', 'FT 2026A/2', '2026-03-02', 'FT2', 0, 200, 200, '2026-03-04', 'FT2', 'FT', 1);")
        Dim Linhas = New ImprimirReciboDepreciado().LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA("R1", "1", 1)
        Assert.Equal(2, Linhas.Count)
        Assert.All(Linhas, Sub(Linha) Assert.EndsWith("Liquidados: 2", Linha.ReciboInfoGeralTudo))
    End Sub

    <Fact>
    Public Sub UmDescontoFinanceiroNoReciboBaixaOQueFicaPorPagar()
        ' R1 pays 600 of FT1's 1000 with a financial discount of 50: 350 is left to pay.
        Dim St = Base001.INICIAR(RECIBO_R1 & LINHAS_R1 & "('D1', 'R1', '', 'FT 2026A/1', '2026-03-01', 'FT1', 50, 1000, 600, '2026-03-04', 'FT1', 'FT', 1);")
        Assert.Equal(350, New MeuReciboDepreciado("R1").Lista_de_Itens(0).ValorResidual)
        Assert.Equal(350, New RenletecFactura.MeuRecibo(St, New RenletecFactura.Factura, "R1").Lista_de_Itens(0).ValorResidual)
    End Sub

    <Fact>
    Public Sub UmaFacturaEmDuasLinhasDoReciboEstaNoRecibo()
        ' botaoBuscar marks the invoices already on the receipt; FT1 is on receipt R1 twice.
        Dim Detalhe = "INSERT INTO tb100RecibosDePagamentoDetalhes (CodigoReciboDetalhe, CodigoRecibo, IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, ValorDaDivida, ValorPagoDestaVez, CodigoDaVendaOuPS, NumeroDaPrestacao) VALUES "
        Base001.INICIAR(Detalhe & "('D1', 'R1', 'FT 2026A/1', '2026-03-01', 'FT1', 100, 50, 'FT1', 1);" & vbLf &
                        Detalhe & "('D2', 'R1', 'FT 2026A/1', '2026-03-01', 'FT1', 100, 50, 'FT1', 2);")
        Assert.True(ReciboEmitidoDetalhe.ESTA_FACTURA_JA_ESTA_NESTE_RECIBO("FT1", "R1"))
        Assert.False(ReciboEmitidoDetalhe.ESTA_FACTURA_JA_ESTA_NESTE_RECIBO("FT2", "R1"))
    End Sub

    <Fact>
    Public Sub ONcDeUmaVendaComAActividadeEmMinusculasMarcaAVenda()
        ' VendaCompartilhada of the goods sale FT1, its activity given as "venda": the state goes to the sale.
        Dim St = Base001.INICIAR("INSERT INTO tb03VendasMercadoria (CodigoVenda, EstadoDeRectificacaoPorNC) VALUES ('FT1', 'N');")
        Assert.True(New VendaCompartilhada(St, "venda").ACTUALIZAR_ESTADO_DE_RECTIFICACAO("FT1", "P", "P"))
        Assert.Equal("P", Base001.CONSULTAR("SELECT EstadoDeRectificacaoPorNC FROM tb03VendasMercadoria WHERE CodigoVenda = 'FT1'"))
    End Sub

    <Fact>
    Public Sub AListaDeFacturasDeServicoMostraUmaSemTelefone()
        ' FzMenuVendasPreFE's list: PS1 was stored without the client's phone.
        Base001.INICIAR("INSERT INTO tb011VendasServicos (CodigoVendaServico, CodigoCliente, NomeCliente, ValorVenda, DataRegistoDiario, Username, ValorCliente, ValorCaixa, ValorBanco, " &
                        "DescontoComercial, DescontoFinanceiro, ImpostoDeConsumo, ValorAdiantado, EstadoDoDocumento, TipoDeEmissao, NifDoCliente, CodigoDoDocumentoNoSaft, ValorAindaNaoLiquidado) " &
                        "VALUES ('PS1', '0', 'Consumidor Final', 2000, '2026-01-05', 'admin', 0, 2280, 0, 0, 0, 280, 0, 'N', 'FR', '999999999', 'FR FR7026S44427N/1', 0);")
        Dim Lista = VendaServicosAntigos.LISTAR_VENDAS(#1/1/2026#, #1/31/2026#, "TODOS", "", False, 100)
        Assert.Equal("PS1", Assert.Single(Lista).CodigoVendaSige)
    End Sub

    <Fact>
    Public Sub OClienteTrocadoNaVendaLevaASuaMorada()
        ' FrmTelaVenda "Trocar Cliente" (FrmSeleccionaCliVenda) on the open sale FR1: "Seleccionar" on Cliente Um.
        Base001.INICIAR("INSERT INTO tb01Clientes (CodigoCliente, Designacao, Endereco, Contribuinte, Telefone1, SaldoContacorrente, LimiteDeCredito, Excluido) " &
                        "VALUES ('C01', 'Cliente Um', 'Rua 1', '5417000001', '923000000', 0, 0, 0);" & vbLf &
                        "INSERT INTO tb03VendasMercadoria (CodigoVenda, TipoDeEmissao, CodigoCliente) VALUES ('FR1', 'FR', '0');")
        Using Tela As New FrmSeleccionaCliVenda
            Tela.rodapeCodigovenda.Text = "FR1"
            Tela.rodapeCodigoTipoDocumento.Text = "FR"
            Tela.Show()
            Dim Linha = Tela.tabelaClientes.Rows.Cast(Of DataGridViewRow).Single(Function(L) CStr(L.Cells(1).Value) = "C01")
            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela.tabelaClientes, {New DataGridViewCellEventArgs(5, Linha.Index)})
        End Using
        Assert.Equal("C01|Rua 1", Base001.CONSULTAR("SELECT CodigoCliente || '|' || MoradaDoCliente FROM tb03VendasMercadoria WHERE CodigoVenda = 'FR1'"))
    End Sub
End Class
