' Runs a sale's rows in tb03VendasMercadoria through their whole life. INICIALIZAR_VENDA1 inserts
' a row with default values and returns its generated CodigoVenda. CONFIRMAR_VENDA_ACTUALIZANDO_A
' submits the sale to AGT, overwrites that row with totals, customer data and the returned AGT
' code, then chains the proforma, pre-invoice, invoice-JSON, customer-statistics and debt updates.
' Every other method opens its own OleDb connection, runs one statement and closes it; updates
' report True only when exactly one row changed. Rows are found by CodigoVenda, or by
' CodigoDoDocumentoNoSaft when the caller holds the AGT code. OleDb binds '?' markers by position,
' so each method adds its parameters in the order the markers appear in its SQL text.
Imports System.Data.OleDb
Imports Torvalor.JalviZa

''' <summary>
''' Holds only Shared functions and no fields, so each call depends only on its arguments, the
''' connection string from Navegacao and the rows already in the database.
''' </summary>
Public Class Venda
    ''' <summary>
    ''' Confirms a sale already inserted by INICIALIZAR_VENDA1. It loads the service and totals,
    ''' submits to AGT, then runs one large UPDATE, the proforma and pre-invoice marks, and the
    ''' invoice-JSON store, and then, only if exactly one row was updated, the customer statistics
    ''' and, for FT, the debt. The AGT submission happens before any local write, so a later failure
    ''' leaves AGT already holding the sale. The result carries the AGT code and request, and
    ''' Sucesso is False only when the UPDATE did not touch exactly one row.
    ''' </summary>
    Public Shared Function CONFIRMAR_VENDA_ACTUALIZANDO_A(ByVal Venda50 As ConcluirVenda, ByVal dESCONTOfINANCEIRO50 As Double, ByVal EhAngobalcao50 As Boolean) As VendaConformacao
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Servico As New VendaParaTela2
        ' The instance made by New is replaced by the lookup result. Servico supplies
        ' TipoDeEmissao, CodigoCliente, the CAE code and the pre-sale codes used by every later
        ' step.
        Servico = VendaParaTela2.BUSCAR_UM_SERVICO_POR_CODIGO(Venda50.CodigoVendaSIGE, Venda50.CodigoTipoDocumento)
        Dim P As Double

        P = dESCONTOfINANCEIRO50
        ' The financial discount goes into the summary object, whose totals feed both the AGT
        ' submission and most Global* columns of the UPDATE; Total_Liquido_a_Pagar is the base for
        ' both taxable values below.
        Dim DetalheResumo As New DetalheVendaResumo27(Venda50.CodigoVendaSIGE, P)

        Dim Valor_Liquido_da_Venda_ As Double = DetalheResumo.Total_Liquido_a_Pagar


        ' The same net amount is passed twice, once with "D" and once with "C", to get the
        ' customer-side and supplier-side amounts for the emission type; these two values go only
        ' to the AGT submission and are not written to the table here.
        Dim ValorTributavelDoCliente As Double = Torvalor.JalviZa.ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO(Servico.TipoDeEmissao, Valor_Liquido_da_Venda_, "D")
        Dim ValorTributavelDoFornecedor As Double = Torvalor.JalviZa.ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO(Servico.TipoDeEmissao, Valor_Liquido_da_Venda_, "C")

        Dim EstadoFE As String = "Vazio"
        ' ValorTributaval is stored as the net amount to pay, so it already reflects the financial
        ' discount applied in DetalheResumo.
        Dim Valor_Tributavel As Double = Valor_Liquido_da_Venda_
        Dim Cliente As New ClienteResumoParaVendaDaqui
        ' The customer record comes from Servico.CodigoCliente, not from Venda50; it provides the
        ' name, NIF, phone, billing address, purchase count and country names used later.
        Cliente = ClienteResumoParaVendaDaqui.BUSCAR_UM_CLIENTE_POR_CODIGO1(Servico.CodigoCliente)
        ' Both PEM key strings are read just before submission and handed straight to
        ' ADICIONAR_VENDA; this method never writes them to the table.
        Dim ChavePrivadaDoProgramador As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE()
        Dim ChavePrivadaDoCliente As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE()

        '1. Renistar a venda na AGT
        Dim RespostaAGT As New VendaRespostaAGT
        ' The database connection is not yet open here, so an exception thrown by the submission
        ' leaves the table untouched. The response supplies CodigoVendaAGT, FoiSubmetidoNaFe,
        ' CodigoRequisicao and QuatroDigitos, which are all written below.
        RespostaAGT = VendasAGT.ADICIONAR_VENDA(Venda50, CDbl(DetalheResumo.Total_Bruto77), CDbl(DetalheResumo.Total_Desconto_Comercial77), DetalheResumo.DescontoTotal, DetalheResumo.Total_Imposto77, Cliente,
                                                Servico.TipoDeEmissao, Servico.CodigoActividadeEconomicaAGT, ValorTributavelDoCliente, ValorTributavelDoFornecedor, ChavePrivadaDoProgramador, ChavePrivadaDoCliente, EhAngobalcao50)
        Dim CodigoVendaAGT As String = RespostaAGT.CodigoVendaAGT
        Dim Pais As String = Cliente.CodigoPais
        Dim EstadoJalnevan As String = "Vazio"
        Dim EnderecoDeCargaXML As String = "Vazio"
        Dim EnderecoDeDescargaXML As String = "Vazio"
        Dim VersaoDaChavePrivada As String = Torvalor.Programador.Versão_da_chave_privada

        ' Data_da_Venda keeps only the date part and is used for the customer statistics and the
        ' debt's year.
        Dim Data_da_Venda As Date = Now.Date
        Dim Data_de_Envio As Date = Now
        Dim NumeroDeVias As Integer = 1
        ' With Prazo 0 the debt's due date equals its start date (DataDaDivida.AddDays(0)), and
        ' PrazoEmDias, TaxaJuros and NumeroDePrestacoes are all written as 0.
        Dim Prazo As Integer = 0
        Dim TaxaJuros As Double = 0
        Dim NumeroDePrestacoes As Integer = 0

        ' The initial value is always overwritten: home delivery keeps the customer's billing
        ' address, otherwise the company address from Navegacao is used. The result fills both
        ' MoradaDoCliente and LocalDeEntregaDosprodutos.
        Dim LocaldeEntrega As String = Cliente.EnderecoDeFacturacao
        If Venda50.EntregaAoDomicilio = True Then
            LocaldeEntrega = Cliente.EnderecoDeFacturacao
        Else
            LocaldeEntrega = Navegacao.EnderecoEmpresa
        End If

        '2.3. Tratando com o campo JsonDocumentoParaFE
        Dim DocumentoJSON As Object = Venda50.DOcumentoJSON

        '-Agora vamos criar o Json das Retencoes e impostos
        Dim ListaDeImpostosJSON As Object = DetalheVendaJsons.CRIAR_LISTA_DE_IMPOSTOS(Venda50.CodigoVendaSIGE)
        ' The tax, withholding and exemption-reason JSON lists are rebuilt from the sale lines by
        ' CodigoVendaSIGE. They are held as Object and converted with CStr only when bound as
        ' parameters.
        Dim ListaDeRetencoesJSON As Object = DetalheVendaJsons.CRIAR_LISTA_DE_IPU(Venda50.CodigoVendaSIGE)
        'Agora vamos criar o Json das Motivos/Razaos de ISENCOES
        Dim ListaDeMotivosDeIsencoes As Object = DetalheVendaJsons.CRIAR_LISTA_DE_MOTIVOS(Venda50.CodigoVendaSIGE)

        'Agora vamos criar o Json das formas de tpagamento
        Dim ListaDeFormaDePagamentpJSON As Object = Venda50.FormasDePagamentoJSON

        ' The AGT code returned by the submission becomes CodigoDoDocumentoNoSaft.
        ' BUSCAR_DO_ESTADO_DE_ANULAMENTO, BUSCAR_CODIGO_VENDA_JALNEVAN_POR_VENDA_AGT and
        ' ACTUALIZAR_DADOS_DE_PROFORMA all look sales up by it.
        Dim CodigoDoDocumentoNoSaft As String = RespostaAGT.CodigoVendaAGT
        ' This string is concatenated unquoted into the SET clause, so its text must already be a
        ' literal the AgtFoiSubmetidoNaFE column accepts as written.
        Dim AgtFoiSubmetidoNaFE As String = RespostaAGT.FoiSubmetidoNaFe
        Dim AgtCodigoRequisicaoNaFE As String = RespostaAGT.CodigoRequisicao
        ' A confirmed sale starts with the local state "Pendente" and the AGT state "P";
        ' ACTUALIZAR_ESTADO_FE_COM_PAYLOAD, ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD and
        ' ACTUALIZAR_DADOS_DA_FE_VENDAS replace them later.
        Dim AgtEstadoJalnevanNaFE As String = "Pendente"
        Dim AgtEstadoAgtNaFE As String = "P"
        Dim AgtDescricaoMotivoEstado As String = "Vazio"
        Dim Vendas_Ordem_Id_Payload_A_Relacionar_com_PortalGestao_Assinada = "Vazio"
        Dim O_Portalgestao_Foi_Submetido_AssinadoNaFE As Boolean = False
        Dim Verificador As String = "N"
        Dim DataDeActualizacaoString As String
        ' Formats the current moment as the SAFT-style timestamp text stored in
        ' DataDaUltimaModificacao; INICIALIZAR_VENDA1 builds the same field the same way.
        DataDeActualizacaoString = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)


        ' True only when the emission type is exactly "FT" (the comparison is case-sensitive); the
        ' Boolean is concatenated into the SQL as its text form.
        Dim NotificarVencimento As Boolean = Servico.TipoDeEmissao = "FT"
        Dim UsernameDoModificador As String = Venda50.Username
        Dim MotivoDaAlteracao As String = "Finalização da venda"
        Dim Motivo_DA_Isencao = "Nenhum"
        Dim HoraAtual = Now.Hour
        Dim MinutoAtual = Now.Minute
        Dim SegundoAtual = Now.Second

        ' The connection is opened only after all lookups and the AGT call, so it stays open just
        ' for the single UPDATE.
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        '4. Actualizacao
        Dim Weha As String
        ' Weha builds the SET clause from two kinds of values: numbers and fixed texts are
        ' concatenated in as quoted literals, and free text goes through '?' markers. Each
        ' AddWithValue sits right after the fragment that introduced its marker; because OleDb
        ' binds by position, moving a fragment without moving its parameter shifts every later
        ' value. The full statement has 21 markers, the last being CodigoVenda in the WHERE
        ' clause.
        Weha = "CodigoCliente = ?, NomeCliente = ?, ValorVenda = '" & DetalheResumo.Total_Bruto77 & "', ValorTributaval = '" & Valor_Tributavel & "', PrazoEmDias = " & Prazo & ","
        Cmd.Parameters.AddWithValue("@CodigoCliente", If(Servico.CodigoCliente, ""))
        Cmd.Parameters.AddWithValue("@NomeCliente", If(Cliente.Nome_Cliente, ""))
        ' Venda50.ValorPrazo is the amount left for later payment; it fills ValorCliente here and
        ' also ValorAindaNaoLiquidado, GlobalValorPorPagarDepois and GlobalValorResidual below.
        Weha += "ValorCliente = '" & Venda50.ValorPrazo & "', ValorCaixa = '" & Venda50.ValorCaixa & "',"
        Weha += "ValorBanco = '" & Venda50.ValorBanco & "', DescontoComercial = '" & DetalheResumo.Total_Desconto_Comercial77 & "', DescontoFinanceiro = '" & DetalheResumo.Total_Desconto_Financeiro & "', ValorLiquidoEntregue = '" & Venda50.ValorEntreGueParaAferirtroco & "',"
        Weha += "TaxaJuros = " & TaxaJuros & ", NumeroDePrestacoes = " & NumeroDePrestacoes & ", "
        ' Confirmada becomes True here; INICIALIZAR_VENDA1 inserts it as False, so this flag
        ' separates confirmed sales from rows that were only started.
        Weha += "Confirmada = True, CMV = '" & Venda50.CMV & "', ImpostoDeConsumo = '" & DetalheResumo.Total_Imposto77 & "', Hora = " & HoraAtual & ","
        Weha += "Minuto = " & MinutoAtual & ", ValorAdiantado = '" & DetalheResumo.Total_Adiantamento & "', DataDaUltimaModificacao = '" & DataDeActualizacaoString & "',"
        Weha += "MotivoDaAlteracaoDoEstado = '" & MotivoDaAlteracao & "', UsernameDoModificador = ?,"
        Cmd.Parameters.AddWithValue("@UsernameDoModificador", If(UsernameDoModificador, ""))
        Weha += "Segundo = " & SegundoAtual & ", ValorAindaNaoLiquidado = '" & Venda50.ValorPrazo & "',"
        Weha += "NifDoCliente = ?, TelefoneDoCliente = ?,"
        Cmd.Parameters.AddWithValue("@NifDoCliente", If(Cliente.NIF, ""))
        Cmd.Parameters.AddWithValue("@TelefoneDoCliente", If(Cliente.Telefone1, ""))
        ' CodigoDoDocumentoNoSaft receives the AGT code, which lets the lookups by AGT code
        ' (BUSCAR_DO_ESTADO_DE_ANULAMENTO, BUSCAR_CODIGO_VENDA_JALNEVAN_POR_VENDA_AGT,
        ' ACTUALIZAR_DADOS_DE_PROFORMA) find this row from now on.
        Weha += "CodigoDoDocumentoNoSaft = ?, MotivoDaIsencao = '" & Motivo_DA_Isencao & "', QuatroDigitosDoHash = ?,"
        Cmd.Parameters.AddWithValue("@CodigoDoDocumentoNoSaft", If(CodigoDoDocumentoNoSaft, ""))
        Cmd.Parameters.AddWithValue("@QuatroDigitosDoHash", If(RespostaAGT.QuatroDigitos, ""))
        ' Both DataEnvioDaMercadoria and DataDaEntrega take Venda50.Data_Envio, concatenated as
        ' text in the current culture's date format.
        Weha += "DataEnvioDaMercadoria = '" & Venda50.Data_Envio & "', DataDaEntrega = '" & Venda50.Data_Envio & "', FormasDePagamento = ?,"
        Cmd.Parameters.AddWithValue("@FormasDePagamento", If(Venda50.FormaDepagamentoXML, ""))
        Weha += "EnderecoDeDescargaXML = '" & EnderecoDeDescargaXML & "', MoradaDoCliente = ?,"
        Cmd.Parameters.AddWithValue("@MoradaDoCliente", If(LocaldeEntrega, ""))
        ' Two markers in this fragment: CodigoMoeda first and OrderReferencesAGT second, matching
        ' the order of the two parameters added next. TaxaDeCambio is a quoted literal between
        ' them and takes no parameter.
        Weha += "CodigoMoeda = ?, TaxaDeCambio = '" & Venda50.TaxaMoeda & "', OrderReferencesAGT = ?,"
        Cmd.Parameters.AddWithValue("@CodigoMoeda", If(Venda50.CodigoMoeda, ""))
        Cmd.Parameters.AddWithValue("@OrderReferencesAGT", If(Venda50.OrderReferencesXML50, ""))
        Weha += "ReferencesAGT = ?, CodigoActividadeEconomicaAGT = ?,"
        Cmd.Parameters.AddWithValue("@ReferencesAGT", If(Venda50.ReferencesXML50, ""))
        Cmd.Parameters.AddWithValue("@CodigoActividadeEconomicaAGT", If(Servico.CodigoActividadeEconomicaAGT, ""))
        Weha += "LocalDeEntregaDosprodutos = ?, NotificarVencimento = " & NotificarVencimento & ", ValorRetencaoNaFonte = '" & DetalheResumo.RetencaoTotal & "',"
        Cmd.Parameters.AddWithValue("@LocalDeEntregaDosprodutos", If(LocaldeEntrega, ""))
        Weha += "GlobalValorVendaBruta = '" & DetalheResumo.Total_Bruto77 & "', GlobalValorDescontoComercial = '" & DetalheResumo.Total_Desconto_Comercial77 & "', GlobalValorLiquidoSemImposto = '" & DetalheResumo.Total_com_desconto_comericial77 & "',"
        ' GlobalValorImpostoTotal is written from Total_Imposto77, the same figure as
        ' GlobalValorImpostoIVA, while TotalImpostoExtra77 goes only to GlobalValorImpostoExtra.
        Weha += "GlobalValorImpostoIVA = '" & DetalheResumo.Total_Imposto77 & "', GlobalValorImpostoExtra = '" & DetalheResumo.TotalImpostoExtra77 & "', GlobalValorImpostoTotal = '" & DetalheResumo.Total_Imposto77 & "',"
        ' The retention total fills both GlobalValorRetencaoNaFonte and GlobalValorRetencaoTotal,
        ' and RetencaoExtra is stored separately.
        Weha += "GlobalValorLiquidoComImposto = '" & DetalheResumo.Total_Liquido_da_Venda & "', GlobalValorRetencaoNaFonte = '" & DetalheResumo.RetencaoTotal & "', GlobalValorRetencaoExtra = '" & DetalheResumo.RetencaoExtra & "',"
        Weha += "GlobalValorRetencaoTotal = '" & DetalheResumo.RetencaoTotal & "', GlobalValorDescontoFinanceiro = '" & DetalheResumo.Total_Desconto_Financeiro & "', GlobalValorLiquidoPorPagar = '" & DetalheResumo.Total_Liquido_a_Pagar & "',"
        Weha += "GlobalValorLiquidadoNaFactura = '" & Venda50.ValorPagoAgoraDuranteAvenda & "', GlobalValorPorPagarDepois = '" & Venda50.ValorPrazo & "',"
        Weha += "GlobalValorResidual = '" & Venda50.ValorPrazo & "',"
        Weha += "JsonDocumentoParaFE = ?, AgtFoiSubmetidoNaFE = " & AgtFoiSubmetidoNaFE & ", AgtCodigoRequisicaoNaFE = ?, AgtEstadoJalnevanNaFE = '" & AgtEstadoJalnevanNaFE & "',"
        ' If(obj, "") returns the object itself unless it is Nothing, and CStr then converts it,
        ' so a missing JSON is stored as an empty string rather than a null.
        Cmd.Parameters.AddWithValue("@JsonDocumentoParaFE", CStr(If(DocumentoJSON, "")))
        Cmd.Parameters.AddWithValue("@AgtCodigoRequisicaoNaFE", If(AgtCodigoRequisicaoNaFE, ""))
        ' AgtNumeroFacturaNaFE takes AgtDescricaoMotivoEstado, which holds "Vazio" at this point;
        ' ACTUALIZAR_ESTADO_FE_* and ACTUALIZAR_DADOS_DE_PROFORMA write this column later.
        Weha += "AgtEstadoAgtNaFE = '" & AgtEstadoAgtNaFE & "', AgtNumeroFacturaNaFE = '" & AgtDescricaoMotivoEstado & "', "
        Weha += "QuadroDeImpostosJSON = ?, QuadroDeRetencoesJSON = ?,"
        Cmd.Parameters.AddWithValue("@QuadroDeImpostosJSON", CStr(If(ListaDeImpostosJSON, "")))
        Cmd.Parameters.AddWithValue("@QuadroDeRetencoesJSON", CStr(If(ListaDeRetencoesJSON, "")))
        ' This is the last SET fragment and has no trailing comma, because the WHERE clause is
        ' appended directly after it.
        Weha += "QuadroDeIsencoesJSON = ?, QuadroDePagamentosJSON = ?"
        Cmd.Parameters.AddWithValue("@QuadroDeIsencoesJSON", CStr(If(ListaDeMotivosDeIsencoes, "")))
        Cmd.Parameters.AddWithValue("@QuadroDePagamentosJSON", CStr(If(ListaDeFormaDePagamentpJSON, "")))

        Dim St1 As String
        St1 = "UPDATE tb03VendasMercadoria SET " & Weha & " WHERE CodigoVenda = ?"
        ' The CodigoVenda parameter is added last because its marker sits in the WHERE clause,
        ' after all 20 markers in the SET clause.
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(Venda50.CodigoVendaSIGE, ""))


        '5. Executar aqui em baixo
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        ' On failure the connection is closed and the same exception is rethrown. The AGT
        ' submission has already happened, so the sale then exists at AGT without a confirmed
        ' local row.
        Try
            Acao = Cmd.ExecuteReader()
        Catch
            OledbConnection.Close()
            Throw
        End Try
        ' RecordsAffected reports how many rows the UPDATE changed: 0 when CodigoVendaSIGE matches
        ' no row, 1 in the normal case. Only 1 leads to the statistics and debt steps.
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        'execurar o caso de ser Proforma, então tme de regressar aqui, caso a primeira venda não tenha sido registada com sucesso
        If Venda50.VeioDePP = True Then ACTUALIZAR_DADOS_DE_PROFORMA(Venda50.IdProformaOrigem, CodigoDoDocumentoNoSaft)


        ' Both pre-sale codes must differ from "VAZIO" without regard to case. For example, an FR
        ' whose CodigoPreVenda is "vazio" skips this, and an FT with both codes set marks the
        ' pre-invoice's FoiEfectivadaPP as True.
        If (Venda50.CodigoTipoDocumento = "FT" Or Venda50.CodigoTipoDocumento = "FR") And (UCase(Servico.CodigoPreVenda) <> "VAZIO" And UCase(Servico.CodigoPreVendaAGT) <> "VAZIO") Then
            'Se está conluuída, então vamos assinalar que aquela FT ou FR já foi EFECTIVADA
            ASSINALAR_EFECTIVACAO_DA_PP(Servico.CodigoPreVenda)
        End If

        '7. FACTURACAO ELECTRONICA
        Dim AGEMPRESAS As New Torvalor.JalviZa.AgEmpresa
        ' Company identity comes from the session values in Navegacao and is packed into an
        ' AgEmpresa for the JSON builder.
        AGEMPRESAS = Torvalor.JalviZa.AgEmpresa.CRIAR(Navegacao.NomeEmpresa, Navegacao.NifDaEmpresa, Navegacao.EnderecoEmpresa, Navegacao.NomeProvincia, Navegacao.NomePais, Navegacao.NomeMunicipio,
                                         Navegacao.TelefonedaEmpresa, Navegacao.EmailDaEmpresa)
        ' The invoice JSON is built from the sale's rows using the connection string, so it
        ' reflects the UPDATE above when that succeeded. It is stored by Servico.CodigoVenda into
        ' DocumentoJsonNoAngogestao, which BUSCAR_FACTURA_JSON_DESTA_VENDA reads back.
        Dim FacturaJSON As String = Torvalor.JalviZa.CriadorDefacturaJSON.CRIAR_FACTURA_JSON_UNIVERSAL(St, Venda50.CodigoVendaSIGE, AGEMPRESAS, Cliente.NomePais, Cliente.NomeProvincia)
        ACTUALIZAR_FACTURA_JSON(Servico.CodigoVenda, FacturaJSON)

        ' Sucesso starts as True and is cleared only in the final Else. A missing debt record
        ' still returns a successful confirmation, with only a message box shown.
        Dim Conf As New VendaConformacao
        Conf.CodigoVendaAGT = RespostaAGT.CodigoVendaAGT
        Conf.Requisicao = RespostaAGT.CodigoRequisicao
        Conf.ForNaAGT = RespostaAGT.FoiSubmetidoNaFe
        Conf.Sucesso = True


        If Retorno = 1 Then
            '3. Caso seja primeira vez, então actulizar o cliente
            Dim Ra As Boolean = CDbl(Cliente.NumeroComprasGeral) = 0
            Dim Rb As Double = DetalheResumo.Total_Adiantamento
            Dim Rc As Double = DetalheResumo.Total_Liquido_da_Venda
            Dim Rd As String = Servico.TipoDeEmissao
            Dim Operacao As String = "V"
            Dim DescricaoDoMovimento As String = "Compra de mercadoria Serviços/Bens"
            'actulizar e registar o movimento
            Dim af As Boolean = ClienteDaqui.ACTUALIZAESTATISTICA_e_REGISTAR_MOVIMENTO_DEPOIS_DA_VENDA(Servico.CodigoCliente, Rc, Rb, Data_da_Venda, Ra, Operacao, Navegacao.UsernameLogado, Rd, CodigoDoDocumentoNoSaft,
                                                                                                   DescricaoDoMovimento)

            ' Only emission type "FT" goes on to create a debt. FR, VD and any other type return
            ' here with Sucesso True.
            If Servico.TipoDeEmissao <> "FT" Then
                Return Conf

            Else

                Dim CodigoDaCaixaIndividual As String = Navegacao.CodigocaixaIndividual

                Dim TipoDeMovimento As String = "Venda"

                ' Example: with AGT code X the reason text reads "Venda de mercadoria (Factura nº
                ' X)".
                Dim Motivo As String = "Venda de mercadoria" & " " & "(Factura nº " & CodigoDoDocumentoNoSaft & ")"

                Dim DataDaDivida As Date = Now.Date()

                Dim DataDeVencimento As Date = DataDaDivida.AddDays(Prazo)
                ' Registers the unpaid amount Venda50.ValorPrazo as a debt for the customer with 0
                ' interest and 0 days. The returned code is checked against "VAZIO" below to
                ' detect failure.
                Dim CodigoDaDividaDesta_Venda As String = KilapiDado.ADICIONAR(CodigoDaCaixaIndividual, Motivo, TipoDeMovimento, Servico.CodigoCliente,
                             Venda50.ValorPrazo, TaxaJuros, Prazo, DataDaDivida, DataDeVencimento, Venda50.CodigoVendaSIGE, CodigoDoDocumentoNoSaft,
                             Data_da_Venda.Year, UsernameDoModificador, UsernameDoModificador, DetalheResumo.RetencaoTotal)

                ' On success the debt code is linked back to the sale through CodigoKilapiDado, so
                ' the sale row and the debt record point at each other.
                If UCase(CodigoDaDividaDesta_Venda) <> "VAZIO" Then
                    'Deu certo, vamos ACTUALIZAR_CODIGO_DA_DIVIDA
                    ACTUALIZAR_CODIGO_DA_DIVIDA(Venda50.CodigoVendaSIGE, CodigoDaDividaDesta_Venda)
                    Return Conf

                Else
                    MessageBox.Show("A dívida não foi registada!")
                    Return Conf
                End If

            End If
        Else
            ' Only this path reports failure, and only after the AGT submission, proforma,
            ' pre-invoice and JSON steps have already run.
            Conf.Sucesso = False
            Return Conf
        End If
    End Function
    ''' <summary>
    ''' Records the result of an AGT submission on the sale. A row matches when either CodigoVenda
    ''' or CodigoDoDocumentoNoSaft equals the given codes, and only when exactly one row changed is
    ''' the AGT state copied to the SAFT documents through VendasAGT.
    ''' </summary>
    Public Shared Function ACTUALIZAR_DADOS_DA_FE_VENDAS(ByVal IVendaSige50 As String, ByVal IdVendaAGT50 As String, ByVal AgtFoiSubmetidoNaFE As Boolean, ByVal AgtCodigoRequisicaoNaFE As String,
                                                         ByVal AgtEstadoJalnevanNaFE As String,
                                                         ByVal AgtEstadoAgtNaFE As String, ByVal AgtDescricaoMotivoEstado As String, ByVal EhReenvio50 As Boolean) As Boolean
        Dim St As String
        Dim St1 As String
        Dim ReRequisicao As String = "FeCodigoReRequisicao = '" & AgtCodigoRequisicaoNaFE & "',"
        If EhReenvio50 = True Then
            ReRequisicao = ""
        End If

        St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim A As String
        ' The Boolean is concatenated as True/False text, while the other four values go through
        ' markers bound in the order they appear: request, local state, AGT state and reason.
        A = "AgtFoiSubmetidoNaFE = " & AgtFoiSubmetidoNaFE & ", AgtCodigoRequisicaoNaFE = ?,"
        Dim B As String
        B = "AgtEstadoJalnevanNaFE = ?, AgtEstadoAgtNaFE = ?,"
        Dim N As String
        N = "AgtDescricaoMotivoEstado = ?"
        Dim C As String
        C = ""
        Dim Weha As String
        Weha = A & B & N & C
        Dim DefinitivoWeha As String

        DefinitivoWeha = Weha

        Dim Suj As String
        ' Because the condition uses OR, a SIGE code and an AGT code that belong to two different
        ' rows match 2 rows; Retorno is then 2 and the method returns False even though both rows
        ' were updated.
        Suj = " WHERE CodigoVenda = ? OR CodigoDoDocumentoNoSaft = ?"
        Suj = Suj & ""

        St1 = "UPDATE tb03VendasMercadoria SET " & DefinitivoWeha & Suj
        Cmd.Parameters.AddWithValue("@AgtCodigoRequisicaoNaFE", If(AgtCodigoRequisicaoNaFE, ""))
        Cmd.Parameters.AddWithValue("@AgtEstadoJalnevanNaFE", If(AgtEstadoJalnevanNaFE, ""))
        Cmd.Parameters.AddWithValue("@AgtEstadoAgtNaFE", If(AgtEstadoAgtNaFE, ""))
        Cmd.Parameters.AddWithValue("@AgtDescricaoMotivoEstado", If(AgtDescricaoMotivoEstado, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IVendaSige50, ""))
        Cmd.Parameters.AddWithValue("@CodigoDoDocumentoNoSaft", If(IdVendaAGT50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then
            'AGORA VAMOS TAMBEM NA TABELAS DOS DOCUMENTOS O ESTADO SERÁ ACTUALIZADO PARA PODER APARECER COMO REPORTADO 
            Dim OK = VendasAGT.ACTUALIZAR_ESTADO_VINDO_DA_AGT(IdVendaAGT50, AgtEstadoAgtNaFE)
            ' The update to the sales table stands even when the SAFT documents update fails; the
            ' method shows a message and still returns True.
            If OK = False Then MessageBox.Show("A venda foi actualizada, mas nos Documentos SAFT, não.")

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Inserts a new, unconfirmed sale row with default customer "Consumidor Final", zero amounts
    ''' and EstadoDoDocumento "N", and returns its CodigoVenda for use by
    ''' CONFIRMAR_VENDA_ACTUALIZANDO_A and the other methods. The code is IdTipoDoc50, then the next
    ''' numbering formatted with length argument 10, then the suffix; for example, "FT" with item
    ''' type "P" gives "FT" + number + "VD".
    ''' </summary>
    Public Shared Function INICIALIZAR_VENDA1(ByVal TipoItem_P_ou_S50 As String, ByVal CaeAGT50 As String, ByVal CodigoCliente50 As String, ByVal Username50 As String, ByVal IdCaixaGeral50 As String,
                                              ByVal IdCxindividual50 As String, ByVal IdTipoDoc50 As String, ByVal CodigoPreFactura50 As String, ByVal CodigoPreFacturaAGT50 As String) As String
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Sigla = "PS"
        ' "P" gives the suffix "VD", and every other value, including an empty one, gives "PS".
        ' The suffix is also stored in CaeNata.
        If TipoItem_P_ou_S50 = "P" Then
            Sigla = "VD"
        End If

        Dim Ano As String = CStr(Now.Year)
        Dim NomeCliente As String = "Consumidor Final"
        Dim TelefoneDoCliente As String = "999999999"
        Dim TipoDeEmissaoDoCliente As String = "VD"
        Dim Moredaclnt As String = "Sem Endereço"
        Dim ValorPagamentoParcial As Double = 0
        Dim ValorPagamentoPendente As Double = 0
        Dim SU As String = "IVA"
        Dim CodigoCampanha As String = ""
        ' ValorPrazo and ValorCalculoDesconto are both 0 and are reused as the zero value for
        ' every numeric column of the INSERT, including PrazoEmDias and NumeroDePrestacoes.
        Dim ValorPrazo As Double = 0
        Dim ValorCalculoDesconto As Double = 0
        Dim VendaPadrao = "Vazio"
        'Agora a data
        Dim DataDomumeto As Date = Now.Date


        ' The same timestamp format used at confirmation, so DataDaUltimaModificacao has one
        ' format whichever method last wrote it.
        Dim DataAtualizacao As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)
        Dim Username As String = Username50
        Dim EstadoInicial As String = "N"
        Dim MotivoDaAlteracao As String = "Inicialização da venda"


        ' The next number is fetched before the connection is opened. The raw value fills
        ' Numeracao unquoted, and its formatted form builds CodigoVenda.
        Dim Ultimo_Codigo = Torvalor.JalviZa.Buscas.BUSCAR_NOVA_NUMERACAO(St, "tb03VendasMercadoria", "Numeracao")
        Dim Numeracao = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Ultimo_Codigo, 10)
        Dim CodigoVenda = IdTipoDoc50 & Numeracao & Sigla
        Dim EhVendaPadrao As Boolean = False

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim CodigoEncomeda As String = "0"
        Dim ValorAdiantado As Double = 0
        Dim CodigodeBarrasDaVenda = "JalviZa"
        Dim MoradaDoCliente = "Vazio"
        Dim Aterior_Estado_antes_de_confirmar = "P"
        Dim CampoVazio = "Vazio"
        Dim LocalDeEntrega = "Vazio"

        Dim ST1 As String

        Dim Sentenca0, Setemca As String

        ' Sentenca0 lists 94 columns and Setemca must supply 94 values in exactly that order,
        ' since values map to columns by position; adding a column means adding a value at the
        ' matching place.
        Sentenca0 = "Numeracao, CodigoVenda, CodigoCaixa, CodigoCliente, NomeCliente,"
        Sentenca0 += "ValorVenda, ValorTributaval, DataRegistoDiario, PrazoEmDias, Username,"
        Sentenca0 += "ValorCliente, ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro,"
        Sentenca0 += "AnoEconomico, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes, Confirmada,"
        Sentenca0 += "CMV, ImpostoDeConsumo, Hora, Minuto, EstadoDoDocumento,"
        Sentenca0 += "LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda, ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado,"
        Sentenca0 += "UsernameDoModificador, CodigoDeBarrasDaVenda, Segundo, TipoDeEmissao, ValorAindaNaoLiquidado,"
        Sentenca0 += "NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft,NomeCompletoDoUtilizador, MotivoDaIsencao,"
        Sentenca0 += "QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento, DataDaEntrega, EnderecoDeCargaXML,"
        Sentenca0 += "EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, AcordosXML, OrderReferencesAGT,"
        Sentenca0 += "ReferencesAGT, CodigoActividadeEconomicaAGT, CaeNata, LocalDeEntregaDosprodutos,"
        Sentenca0 += "EstadoDeRectificacaoPorNC, VendaPadrao, UsuarioMesmo, CodigoDaPreFactura, CodigoDaPreFacturaAGT,"
        Sentenca0 += "Observaca1, Observaca2, CodigoCaixaIndividual, NotificarVencimento,"
        Sentenca0 += "ValorRetencaoNaFonte, GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto,"
        Sentenca0 += "GlobalValorImpostoIVA, GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto,"
        Sentenca0 += "GlobalValorRetencaoNaFonte, GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro,"
        Sentenca0 += "GlobalValorLiquidoPorPagar, GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, GlobalValorResidual,"
        Sentenca0 += "JsonDocumentoParaFE, AgtFoiSubmetidoNaFE, AgtCodigoRequisicaoNaFE, AgtEstadoJalnevanNaFE,"
        Sentenca0 += "AgtEstadoAgtNaFE, AgtNumeroFacturaNaFE, QuadroDeImpostosJSON, QuadroDeRetencoesJSON,"
        Sentenca0 += "QuadroDeIsencoesJSON, QuadroDePagamentosJSON, CodigoKilapiDado, FoiEfectivadaPP, MotivoDaEmissao, TipoDeNotaDeCredito"


        ' The value list mixes literals and 12 '?' markers, whose parameters are added in marker
        ' order: CodigoVenda, CodigoCaixa, CodigoCliente, Username, UsernameDoModificador,
        ' CodigoDeBarrasDaVenda, TipoDeEmissao, CAE, UsuarioMesmo, CodigoDaPreFactura,
        ' CodigoDaPreFacturaAGT, CodigoCaixaIndividual.
        Setemca = Ultimo_Codigo & ", ?, ?, ?, '" & NomeCliente & "',"
        Cmd.Parameters.AddWithValue("@CodigoVenda", CodigoVenda)
        Cmd.Parameters.AddWithValue("@CodigoCaixa", If(IdCaixaGeral50, ""))
        Cmd.Parameters.AddWithValue("@CodigoCliente", If(CodigoCliente50, ""))
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', '" & DataDomumeto & "', '" & ValorCalculoDesconto & "',?,"
        Cmd.Parameters.AddWithValue("@Username", If(Username, ""))
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "',"
        ' AnoEconomico gets the current year unquoted, and Confirmada gets False;
        ' CONFIRMAR_VENDA_ACTUALIZANDO_A later sets it to True.
        Setemca += Ano & ", '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorCalculoDesconto & "', False,"
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', " & Now.Hour & ", " & Now.Minute & ", '" & EstadoInicial & "',"
        Setemca += "False, False, '" & CodigoEncomeda & "', '" & ValorPrazo & "', '" & DataAtualizacao & "', '" & MotivoDaAlteracao & "',"
        Setemca += "?, ?, " & Now.Second & ", ?, '" & ValorPrazo & "',"
        Cmd.Parameters.AddWithValue("@UsernameDoModificador", If(Username, ""))
        ' CodigoVenda is bound twice, so the new row holds the same code in CodigoVenda and
        ' CodigoDeBarrasDaVenda.
        Cmd.Parameters.AddWithValue("@CodigoDeBarrasDaVenda", CodigoVenda)
        Cmd.Parameters.AddWithValue("@TipoDeEmissao", If(IdTipoDoc50, ""))
        ' By position, these five values fill NifDoCliente through MotivoDaIsencao, so
        ' CodigoDoDocumentoNoSaft starts as VendaPadrao's "Vazio" until confirmation writes the
        ' AGT code.
        Setemca += "'" & TelefoneDoCliente & "', '" & TipoDeEmissaoDoCliente & "', '" & VendaPadrao & "', '" & CodigodeBarrasDaVenda & "', '" & SU & "',"
        Setemca += "'" & CodigoCampanha & "', '" & DataDomumeto & "', 'Vazio', '" & DataDomumeto & "', '" & Moredaclnt & "',"
        Setemca += "'" & Moredaclnt & "', '" & MoradaDoCliente & "', '" & Aterior_Estado_antes_de_confirmar & "', 'Vazio',"
        Setemca += "'Vazio', 'Vazio', ?, '" & Sigla & "', '" & LocalDeEntrega & "',"
        Cmd.Parameters.AddWithValue("@CodigoActividadeEconomicaAGT", If(CaeAGT50, ""))
        ' Fills EstadoDeRectificacaoPorNC with 'N', VendaPadrao with the Boolean text False, then
        ' the user and the two pre-invoice codes. The pre-invoice codes are what confirmation
        ' later compares with "VAZIO".
        Setemca += "'N', " & EhVendaPadrao & ", ?,?, ?,"
        Cmd.Parameters.AddWithValue("@UsuarioMesmo", If(Username50, ""))
        Cmd.Parameters.AddWithValue("@CodigoDaPreFactura", If(CodigoPreFactura50, ""))
        Cmd.Parameters.AddWithValue("@CodigoDaPreFacturaAGT", If(CodigoPreFacturaAGT50, ""))
        Setemca += " 'Vazio', 'Vazio', ?, False,"
        Cmd.Parameters.AddWithValue("@CodigoCaixaIndividual", If(IdCxindividual50, ""))
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "',"
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "',"
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "',"
        Setemca += "'" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "', '" & ValorPrazo & "',"
        ' The last 14 values set the FE, JSON, debt and rectification columns to "Vazio", with
        ' AgtFoiSubmetidoNaFE and FoiEfectivadaPP as False; confirmation,
        ' ASSINALAR_EFECTIVACAO_DA_PP and ACTUALIZAR_QUE_FOI_RECTIFICADA overwrite them later.
        Setemca += "'" & CampoVazio & "', " & False & ", '" & CampoVazio & "', '" & CampoVazio & "',"
        Setemca += "'" & CampoVazio & "', '" & CampoVazio & "', '" & CampoVazio & "', '" & CampoVazio & "',"
        Setemca += "'" & CampoVazio & "', '" & CampoVazio & "', '" & CampoVazio & "', " & False & ", '" & CampoVazio & "', '" & CampoVazio & "'"
        '4. Actualizacao
        ST1 = "INSERT INTO tb03VendasMercadoria (" & Sentenca0 & ") VALUES (" & Setemca & ")"
        Cmd.CommandText = ST1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        ' RecordsAffected is not read here: the code is returned once the INSERT runs, and a
        ' failed insert shows up only as an exception from ExecuteReader.
        Acao = Cmd.ExecuteReader()
        OledbConnection.Close()
        Return CodigoVenda
    End Function
    ''' <summary>
    ''' Replaces the customer fields of one sale with the selected customer. The address is read
    ''' from tb01Clientes.Endereco rather than taken from Cliente50, and the method returns True
    ''' only when exactly one sale row changed.
    ''' </summary>
    Public Shared Function ACTUALIZAR_CLIENTE(ByVal IdVenda50 As String, ByVal Cliente50 As cLIENTErESUMOsELECCAODaqui) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim A As String
        A = "CodigoCliente = ?, NomeCliente = ?,"
        Dim B As String
        B = "NifDoCliente = ?, TelefoneDoCliente = ?,"
        Dim N As String
        N = "MoradaDoCliente = ?"
        Dim C As String
        C = ""
        Dim Weha As String
        Weha = A & B & N & C
        Dim DefinitivoWeha As String

        DefinitivoWeha = Weha

        Dim Suj As String
        Suj = " WHERE CodigoVenda = ?"
        Suj = Suj & ""

        St1 = "UPDATE tb03VendasMercadoria SET " & DefinitivoWeha & Suj
        Cmd.Parameters.AddWithValue("@CodigoCliente", If(Cliente50.CodigoCliente, ""))
        Cmd.Parameters.AddWithValue("@NomeCliente", If(Cliente50.NomeCliente, ""))
        Cmd.Parameters.AddWithValue("@NifDoCliente", If(Cliente50.NIF, ""))
        Cmd.Parameters.AddWithValue("@TelefoneDoCliente", If(Cliente50.Telefone, ""))
        ' The address lookup runs on the same open connection before the UPDATE executes.
        ' ExecuteScalar gives Nothing when no customer matches, which If turns into "", and a
        ' DBNull address also becomes "" through ToString.
        Dim Morada As New OleDb.OleDbCommand("SELECT Endereco FROM tb01Clientes WHERE CodigoCliente = ?", OledbConnection)
        Morada.Parameters.AddWithValue("?", If(Cliente50.CodigoCliente, ""))
        Cmd.Parameters.AddWithValue("@MoradaDoCliente", If(Morada.ExecuteScalar(), "").ToString)
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stores the debt code returned by KilapiDado.ADICIONAR in CodigoKilapiDado, which starts as
    ''' "Vazio" from INICIALIZAR_VENDA1. It returns True only when exactly one row matched.
    ''' </summary>
    Public Shared Function ACTUALIZAR_CODIGO_DA_DIVIDA(ByVal IdVenda50 As String, ByVal IdKilapi50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim FO As String
        FO = "CodigoKilapiDado = ?"

        Dim DL As String
        DL = ""
        Dim TR As String
        TR = FO & DL

        St1 = "UPDATE tb03VendasMercadoria SET " & TR & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@CodigoKilapiDado", If(IdKilapi50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks a pre-invoice row as turned into an FT or FR by setting FoiEfectivadaPP, which
    ''' INICIALIZAR_VENDA1 inserts as False. It returns False when no row or several rows match.
    ''' </summary>
    Public Shared Function ASSINALAR_EFECTIVACAO_DA_PP(ByVal IdVendaPpSige50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim FO As String
        FO = "FoiEfectivadaPP = True"

        Dim DL As String
        DL = ""
        Dim TR As String
        TR = FO & DL

        St1 = "UPDATE tb03VendasMercadoria SET " & TR & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVendaPpSige50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stores the invoice JSON built at confirmation in DocumentoJsonNoAngogestao, where
    ''' BUSCAR_FACTURA_JSON_DESTA_VENDA reads it back. Nothing becomes an empty string.
    ''' </summary>
    Public Shared Function ACTUALIZAR_FACTURA_JSON(ByVal IdVendaSige50 As String, ByVal FacturaJSON50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String


        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim FO As String
        FO = "DocumentoJsonNoAngogestao = ?"

        Dim DL As String
        DL = ""
        Dim TR As String
        TR = FO & DL

        St1 = "UPDATE tb03VendasMercadoria SET " & TR & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@DocumentoJsonNoAngogestao", If(FacturaJSON50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVendaSige50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Writes the free comment to Observaca1, whose initial value from the insert is "Vazio";
    ''' BUSCAR_COMENTARIO_DE_UMA_VENDA reads the same column back.
    ''' </summary>
    Public Shared Function ACTUALIZAR_COMENTARIO(ByVal IdVenda50 As String, ByVal Comentario50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim FO As String
        FO = "Observaca1 = ?"

        Dim DL As String
        DL = ""
        Dim TR As String
        TR = FO & DL

        St1 = "UPDATE tb03VendasMercadoria SET " & TR & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@Observaca1", If(Comentario50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets the local and AGT states, the invoice number, the reason and the full payload on the
    ''' sale row. Only when exactly one row changed are the same values pushed to the SAFT
    ''' documents; a failure there shows a message but still returns True, so False means only that
    ''' the sales row did not match exactly once.
    ''' </summary>
    Public Shared Function ACTUALIZAR_ESTADO_FE_COM_PAYLOAD(ByVal IdVendasSige50 As String, ByVal IdVendaAGT50 As String, ByVal EstadoJalnevanNaFE50 As String, ByVal NovoEstadoAgtNaFE_V_ou_I50 As String,
                                                            ByVal MotivoEstado50 As String, ByVal MotivoEstadoPayload50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim A As String
        A = "AgtEstadoJalnevanNaFE = ?, AgtEstadoAgtNaFE = ?,"
        Dim C As String
        C = "AgtNumeroFacturaNaFE = ?, AgtDescricaoMotivoEstado = ?, AgtDescricaoMotivoEstadoPayload = ?"
        Dim Teh As String
        Teh = A & C

        ' Five SET markers plus the WHERE marker; the six parameters below follow that order,
        ' ending with CodigoVenda.
        St1 = "UPDATE tb03VendasMercadoria SET " & Teh & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@AgtEstadoJalnevanNaFE", If(EstadoJalnevanNaFE50, ""))
        Cmd.Parameters.AddWithValue("@AgtEstadoAgtNaFE", If(NovoEstadoAgtNaFE_V_ou_I50, ""))
        Cmd.Parameters.AddWithValue("@AgtNumeroFacturaNaFE", If(IdVendaAGT50, ""))
        Cmd.Parameters.AddWithValue("@AgtDescricaoMotivoEstado", If(MotivoEstado50, ""))
        Cmd.Parameters.AddWithValue("@AgtDescricaoMotivoEstadoPayload", If(MotivoEstadoPayload50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVendasSige50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            'AGORA VAMOS TAMBEM NA TABELAS DOS DOCUMENTOS O ESTADO SERÁ ACTUALIZADO PARA PODER APARECER COMO REPORTADO 
            Dim OK = VendasAGT.ACTUALIZAR_ESTADO_FE_COM_PAYLOAD(IdVendaAGT50, NovoEstadoAgtNaFE_V_ou_I50, MotivoEstado50, MotivoEstadoPayload50)

            If OK = True Then
                Return True
            Else
                MessageBox.Show("Actualizou a tabela VENDAS, mas a tabela SAFT, não!") : Return True
            End If


        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same flow as the payload variant, but AgtDescricaoMotivoEstadoPayload is left as it was, so
    ''' an earlier payload remains readable through BUSCAR_PAYLOAD_COMPLETO_DO_ESTADO_NA_FE.
    ''' </summary>
    Public Shared Function ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(ByVal IdVendasSige50 As String, ByVal IdVendaAGT50 As String, ByVal EstadoJalnevanNaFE50 As String, ByVal NovoEstadoAgtNaFE_V_ou_I50 As String,
                                                            ByVal MotivoEstado50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String

        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim A As String
        A = "AgtEstadoJalnevanNaFE = ?, AgtEstadoAgtNaFE = ?,"
        Dim C As String
        C = "AgtNumeroFacturaNaFE = ?, AgtDescricaoMotivoEstado = ?"
        Dim Teh As String
        Teh = A & C

        St1 = "UPDATE tb03VendasMercadoria SET " & Teh & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@AgtEstadoJalnevanNaFE", If(EstadoJalnevanNaFE50, ""))
        Cmd.Parameters.AddWithValue("@AgtEstadoAgtNaFE", If(NovoEstadoAgtNaFE_V_ou_I50, ""))
        Cmd.Parameters.AddWithValue("@AgtNumeroFacturaNaFE", If(IdVendaAGT50, ""))
        Cmd.Parameters.AddWithValue("@AgtDescricaoMotivoEstado", If(MotivoEstado50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVendasSige50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            'AGORA VAMOS TAMBEM NA TABELAS DOS DOCUMENTOS O ESTADO SERÁ ACTUALIZADO PARA PODER APARECER COMO REPORTADO 
            Dim OK = VendasAGT.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(IdVendaAGT50, NovoEstadoAgtNaFE_V_ou_I50, MotivoEstado50)

            If OK = True Then
                Return True
            Else
                MessageBox.Show("Actualizou a tabela VENDAS, mas a tabela SAFT, não!") : Return True
            End If


        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Links a proforma to the invoice that replaced it. The proforma row is found by its AGT code
    ''' in CodigoDoDocumentoNoSaft, not by CodigoVenda, and its AgtNumeroFacturaNaFE receives the
    ''' final document's AGT code.
    ''' </summary>
    Public Shared Function ACTUALIZAR_DADOS_DE_PROFORMA(ByVal IdProformaAGT50 As String, ByVal IdVacturaFinal50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String


        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim FO As String
        FO = "AgtNumeroFacturaNaFE = ?"

        Dim DL As String
        DL = ""
        Dim TR As String
        TR = FO & DL

        St1 = "UPDATE tb03VendasMercadoria SET " & TR & " WHERE CodigoDoDocumentoNoSaft = ?"
        Cmd.Parameters.AddWithValue("@AgtNumeroFacturaNaFE", If(IdVacturaFinal50, ""))
        Cmd.Parameters.AddWithValue("@CodigoDoDocumentoNoSaft", If(IdProformaAGT50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Flags a sale as rectified by a credit note, storing the reason and the note type string
    ''' exactly as given. FoiRectificada becomes True even for a repeated call, and the result is
    ''' True only for exactly one matched row.
    ''' </summary>
    Public Shared Function ACTUALIZAR_QUE_FOI_RECTIFICADA(ByVal IdVendasSige50 As String, ByVal IdContraVenda5050 As String, ByVal Motivo50 As String, ByVal Tipo_P_Parcial_T_Total50 As String) As Boolean
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim St1 As String


        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim A As String
        A = "FoiRectificada = True, MotivoDaEmissao = ?,"
        Dim B As String
        B = "TipoDeNotaDeCredito = ?"
        Dim T As String
        T = A & B
        St1 = "UPDATE tb03VendasMercadoria SET " & T & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@MotivoDaEmissao", If(Motivo50, ""))
        Cmd.Parameters.AddWithValue("@TipoDeNotaDeCredito", If(Tipo_P_Parcial_T_Total50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVendasSige50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()

        If Retorno = 1 Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns Observaca1 for one sale. The result of Read is not checked, so when no row matches,
    ''' Acao(0) throws; a DBNull value also throws when assigned to the String. In both cases
    ''' Finally closes the connection before the exception propagates.
    ''' </summary>
    Public Shared Function BUSCAR_COMENTARIO_DE_UMA_VENDA(ByVal CodigoVenda50 As String) As String
        Dim St As String
        Dim StringDeConexao = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = StringDeConexao
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim WesY = "Observaca1"

        St = "SELECT " & WesY & " FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Dim Heh As String = St
        St = Heh

        Cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Cmd.CommandText = St
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Dim Valor_Detalhe As String = ""
        Try
            Acao = Cmd.ExecuteReader()
            Acao.Read()
            Valor_Detalhe = Acao(0)
        Finally
            OledbConnection.Close()
        End Try
        Return Valor_Detalhe
    End Function
    ''' <summary>
    ''' Unlike BUSCAR_COMENTARIO_DE_UMA_VENDA, a DBNull reason is turned into "Sem descrição"
    ''' instead of throwing; a missing row still throws after the connection is closed.
    ''' </summary>
    Public Shared Function BUSCAR_COMENTARIO_DO_ESTADO_NA_FE(ByVal CodigoVenda50 As String) As String
        Dim St As String
        Dim StringDeConexao = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = StringDeConexao
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim WesY = "AgtDescricaoMotivoEstado"

        St = "SELECT " & WesY & " FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Dim Heh As String = St
        St = Heh

        Cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Cmd.CommandText = St
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Dim Valor_Detalhe As String = ""
        Try
            Acao = Cmd.ExecuteReader()
            Acao.Read()
            Valor_Detalhe = If(IsDBNull(Acao("AgtDescricaoMotivoEstado")), "Sem descrição", Acao("AgtDescricaoMotivoEstado").ToString())
        Finally
            OledbConnection.Close()
        End Try
        Return Valor_Detalhe
    End Function
    ''' <summary>
    ''' The outer Try turns any exception, such as a missing row, a missing column or a failed
    ''' connection, into "Sem detalhes", while a stored null becomes "Sem descrição". Callers
    ''' therefore always get text back.
    ''' </summary>
    Public Shared Function BUSCAR_PAYLOAD_COMPLETO_DO_ESTADO_NA_FE(ByVal CodigoVenda50 As String) As String
        Try
            Dim St As String

            Dim OledbConnection As New OleDbConnection
            Dim Cmd As New OleDb.OleDbCommand
            OledbConnection.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            OledbConnection.Open()
            Dim Acao As OleDb.OleDbDataReader

            Dim WesY = "AgtDescricaoMotivoEstadoPayload"

            St = "SELECT " & WesY & " FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
            Dim Heh As String = St
            St = Heh

            Cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
            Cmd.CommandText = St
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = OledbConnection
            Dim Valor_Detalhe As String = ""
            Try
                Acao = Cmd.ExecuteReader()
                Acao.Read()
                Valor_Detalhe = If(IsDBNull(Acao("AgtDescricaoMotivoEstadoPayload")), "Sem descrição", Acao("AgtDescricaoMotivoEstadoPayload").ToString())
            Finally
                OledbConnection.Close()
            End Try
            Return Valor_Detalhe
        Catch ex As Exception
            Return "Sem detalhes"
        End Try
    End Function
    ''' <summary>
    ''' Returns the AGT state column, which confirmation sets to "P" and the ACTUALIZAR_ESTADO_FE_*
    ''' methods replace. A missing row or a DBNull value throws after the connection is closed.
    ''' </summary>
    Public Shared Function BUSCAR_DO_ESTADO_NA_FE(ByVal CodigoVenda50 As String) As String
        Dim St As String
        Dim StringDeConexao = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = StringDeConexao
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim WesY = "AgtEstadoAgtNaFE"

        St = "SELECT " & WesY & " FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Dim Heh As String = St
        St = Heh

        Cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Cmd.CommandText = St
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Dim Valor_Detalhe As String = ""
        Try
            Acao = Cmd.ExecuteReader()
            Acao.Read()
            Valor_Detalhe = Acao(0)
        Finally
            OledbConnection.Close()
        End Try
        Return Valor_Detalhe
    End Function
    ''' <summary>
    ''' Looks the sale up by its AGT code and returns EstadoDoDocumento, which starts as "N" from
    ''' the insert and becomes "A" after ANULAR. Rows that were never confirmed still hold "Vazio"
    ''' in CodigoDoDocumentoNoSaft, so passing "Vazio" can match them.
    ''' </summary>
    Public Shared Function BUSCAR_DO_ESTADO_DE_ANULAMENTO(ByVal CodigoVendaAGT50 As String) As String
        Dim St As String
        Dim StringDeConexao = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = StringDeConexao
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim WesY = "EstadoDoDocumento"

        St = "SELECT " & WesY & " FROM tb03VendasMercadoria WHERE CodigoDoDocumentoNoSaft = ?"
        Dim Heh As String = St
        St = Heh

        Cmd.Parameters.AddWithValue("@CodigoDoDocumentoNoSaft", If(CodigoVendaAGT50, ""))
        Cmd.CommandText = St
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Dim Valor_Detalhe As String = ""
        Try
            Acao = Cmd.ExecuteReader()
            Acao.Read()
            Valor_Detalhe = Acao(0)
        Finally
            OledbConnection.Close()
        End Try
        Return Valor_Detalhe
    End Function
    ''' <summary>
    ''' Maps an AGT code back to the local CodigoVenda. It returns "Vazio" when nothing matches and
    ''' the first row read when several do.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_VENDA_JALNEVAN_POR_VENDA_AGT(ByVal CodigoVendaagt50 As String) As String
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Acao As OleDb.OleDbDataReader
        Dim W = ""

        OledbConnection.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        OledbConnection.Open()
        Dim St3 As String = "SELECT CodigoVenda FROM tb03VendasMercadoria WHERE CodigoDoDocumentoNoSaft = ?"
        Cmd.Parameters.AddWithValue("@CodigoDoDocumentoNoSaft", If(CodigoVendaagt50, ""))
        Cmd.CommandText = St3
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        If Acao.Read() Then W = Acao("CodigoVenda").ToString() Else W = "Vazio"
        OledbConnection.Close()

        Return W
    End Function
    ''' <summary>
    ''' Deletes the sale row outright, which is different from ANULAR, where the row stays with
    ''' EstadoDoDocumento 'A'. It returns True only when exactly one row was removed.
    ''' </summary>
    Public Shared Function EXCLUIR_VENDA(ByVal IdVenda50 As String) As Boolean
        Dim DataDeAtualização As Date = Now
        Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader

        Dim St1 As String = "delete from tb03VendasMercadoria WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()
        If Retorno = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks a sale as annulled using the connection string passed in, not the one from Navegacao.
    ''' The timestamp is concatenated as text in the current culture's format, unlike the
    ''' SAFT-format text written by the insert and by confirmation.
    ''' </summary>
    Public Shared Function ANULAR(ByVal St50 As String, ByVal Username50 As String, ByVal IdVenda50 As String, ByVal Motivo50 As String) As Boolean
        Dim DataDeAtualição As Date = Now
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St50
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader


        'Novas informacoes
        Dim A As String
        A = "EstadoDoDocumento = 'A', DataDaUltimaModificacao = '" & DataDeAtualição & "',"
        Dim G As String
        G = "MotivoDaAlteracaoDoEstado = ?, UsernameDoModificador = ?"
        Dim D As String
        D = ""
        Dim E As String
        E = ""
        Dim W As String
        W = A & G & D & E
        'Finalmente a sentenca a actualizar
        Dim DefinitivoNS As String = W

        Dim St1 As String = "UPDATE tb03VendasMercadoria SET " & DefinitivoNS & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@MotivoDaAlteracaoDoEstado", If(Motivo50, ""))
        Cmd.Parameters.AddWithValue("@UsernameDoModificador", If(Username50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()
        If Retorno = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same local annulment, followed by VendasAGT.ANULAR with the AGT code. If that second step
    ''' fails, the sales row stays annulled but the method shows a message and returns False.
    ''' </summary>
    Public Shared Function ANULAR(ByVal St50 As String, ByVal Username50 As String, ByVal IdVenda50 As String, ByVal VendaAGT50 As String, ByVal Motivo50 As String) As Boolean
        Dim DataDeAtualição As Date = Now
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = St50
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader


        'Novas informacoes
        Dim A As String
        A = "EstadoDoDocumento = 'A', DataDaUltimaModificacao = '" & DataDeAtualição & "',"
        Dim G As String
        G = "MotivoDaAlteracaoDoEstado = ?, UsernameDoModificador = ?"
        Dim D As String
        D = ""
        Dim E As String
        E = ""
        Dim W As String
        W = A & G & D & E
        'Finalmente a sentenca a actualizar
        Dim DefinitivoNS As String = W

        Dim St1 As String = "UPDATE tb03VendasMercadoria SET " & DefinitivoNS & " WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@MotivoDaAlteracaoDoEstado", If(Motivo50, ""))
        Cmd.Parameters.AddWithValue("@UsernameDoModificador", If(Username50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(IdVenda50, ""))
        Cmd.CommandText = St1
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Acao = Cmd.ExecuteReader()
        Dim Retorno As Integer = Acao.RecordsAffected
        OledbConnection.Close()
        If Retorno = 1 Then
            Dim OK = VendasAGT.ANULAR(St50, Username50, VendaAGT50, Motivo50)
            If OK = True Then
                Return True
            Else
                MessageBox.Show("Na tabela saft não foi concluída!")
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the stored invoice JSON, or "Vazio" when the column is null. When no row matches,
    ''' Read returns False and the column access throws after Finally closes the connection.
    ''' </summary>
    Public Shared Function BUSCAR_FACTURA_JSON_DESTA_VENDA(ByVal CodigoVenda50 As String) As String
        Dim OledbConnection As New OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        OledbConnection.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        OledbConnection.Open()
        Dim Acao As OleDb.OleDbDataReader


        Dim St As String = "SELECT DocumentoJsonNoAngogestao FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Cmd.CommandText = St
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = OledbConnection
        Dim P As String = ""
        Try
            Acao = Cmd.ExecuteReader()
            Acao.Read()
            P = If(IsDBNull(Acao("DocumentoJsonNoAngogestao")), "Vazio", Acao("DocumentoJsonNoAngogestao").ToString())
        Finally
            OledbConnection.Close()
        End Try

        Return P
    End Function

End Class
