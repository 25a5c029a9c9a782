Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports Torvalor.JalviZa

''' <summary>
''' What FrmTelaVendaPagamento, FrmTelaDeNotaDeCredito and the sales monitor hand to
''' Venda.CONFIRMAR_VENDA_ACTUALIZANDO_A to close a sale.
''' </summary>
Public Class ConcluirVenda
    Public Property CodigoVendaSIGE As String
    Public Property CodigoTipoDocumento As String
    Public Property FormaDepagamentoXML As String
    Public Property MoedaXML As String
    Public Property OrderReferencesXML50 As String
    Public Property AcordosXMLXML As String
    Public Property ReferencesXML50 As String
    Public Property LocalEntrega_Aqui_Ali As String
    Public Property Data_Envio As Date
    Public Property EntregaAoDomicilio As Boolean
    Public Property ValorCaixa As Double
    Public Property ValorBanco As Double
    Public Property ValorPrazo As Double
    Public Property ValorPagoAgoraDuranteAvenda As Double
    Public Property GlobalValorLiquidadoNaFactura As Double
    Public Property ValorEntreGueParaAferirtroco As Double
    Public Property CodigoMoeda As String
    Public Property TaxaMoeda As Double
    Public Property DOcumentoJSON As Object
    Public Property FormasDePagamentoJSON As Object
    Public Property IdProformaOrigem As String = "Vazio"
    Public Property VeioDePP As Boolean
    Public Property CMV As Double
    Public Property Username As String = Navegacao.UsernameLogado
End Class

''' <summary>
''' One payment line of a sale: the same record as AgFormaPagamento, whose JSON goes into
''' QuadroDePagamentosJSON.
''' </summary>
Public Class Pagamentos
    Inherits AgFormaPagamento

    Public Shared Function GERAR_JSON_PAGAMENTOS(Lista50 As List(Of Pagamentos)) As String
        Return AgFormaPagamento.CONVERTER_LISTA_PARA_JSON(Lista50.Cast(Of AgFormaPagamento).ToList())
    End Function
End Class

''' <summary>
''' The JSON tables of a sale (taxes, withholdings, exemption reasons) built from its detail rows.
''' </summary>
Public Class DetalheVendaJsons
    Public Shared Function CRIAR_LISTA_DE_IMPOSTOS(CodigoVenda50 As String) As String
        Return AgImposto.CONVERTER_LISTA_PARA_JSON(AgImposto.LISTAR(Navegacao.BUSCAR_STRING_DE_CONEXAO(), CodigoVenda50))
    End Function
    Public Shared Function CRIAR_LISTA_DE_IPU(CodigoVenda50 As String) As String
        Return AgRetencao.CONVERTER_LISTA_PARA_JSON(AgRetencao.LISTAR(Navegacao.BUSCAR_STRING_DE_CONEXAO(), CodigoVenda50))
    End Function
    Public Shared Function CRIAR_LISTA_DE_MOTIVOS(CodigoVenda50 As String) As String
        Return AgMotivo.CONVERTER_LISTA_PARA_JSON(AgMotivo.LISTAR(Navegacao.BUSCAR_STRING_DE_CONEXAO(), CodigoVenda50))
    End Function
End Class

''' <summary>
''' What registering a sale as a SAF-T document gives back.
''' </summary>
Public Class VendaRespostaAGT
    Public Property CodigoVendaAGT As String = "Vazio"
    Public Property QuatroDigitos As String = "Vazio"
    ''' <summary>
    ''' Spliced unquoted into the sale's UPDATE, so it holds "True" or "False".
    ''' </summary>
    Public Property FoiSubmetidoNaFe As String = "False"
    Public Property CodigoRequisicao As String = "Vazio"
End Class

''' <summary>
''' The sale's document in tb100DocumentosSaft (signed, numbered per type and series) and its
''' state at the tax authority, kept in step with tb03VendasMercadoria.
''' </summary>
Public Class VendasAGT

    ''' <summary>
    ''' Numbers and signs the sale in its type's series with the software's SAF-T key (the one the
    ''' credit note signs with). When the company is in e-invoicing and not in contingency, the
    ''' document then goes to the portal as FzMenuVendasGestaoFE's send does, signed with the PEM
    ''' keys, and the reply's request comes back; otherwise, or when no request comes back (the
    ''' portal unreachable), it leaves here not submitted, for ENVIO - F. E to send later.
    ''' </summary>
    Public Shared Function ADICIONAR_VENDA(Venda50 As ConcluirVenda, TotalBruto50 As Double, DescontoComercial50 As Double, DescontoTotal50 As Double,
                                           Imposto50 As Double, Cliente50 As ClienteResumoParaVendaDaqui, TipoDeEmissao50 As String, CAE50 As String,
                                           ValorDebito50 As Double, ValorCredito50 As Double, ChavePrivadaDoProgramador50 As String,
                                           ChavePrivadaDoCliente50 As String, EhAngobalcao50 As Boolean) As VendaRespostaAGT
        Dim Assinatura As PreAssinatura = REGISTAR_DOCUMENTO_SAFT(TipoDeEmissao50, CAE50, Cliente50.Codigo_Cliente, TotalBruto50, DescontoComercial50, Imposto50,
                                                                 ValorDebito50, ValorCredito50, Venda50.FormaDepagamentoXML, Venda50.Username, Navegacao.BUSCAR_CHAVE_PRIVADA())
        Dim Resposta As New VendaRespostaAGT
        Resposta.CodigoVendaAGT = Assinatura.Codigo_do_documentoAgt
        Resposta.QuatroDigitos = Assinatura.Quatro_caracteres
        If Navegacao.EstamosNaFE And Not Navegacao.EstamosEmContingenciaVoluntaria Then
            ' The document is built from the sale's row, which gets its code, total and payments here.
            BaseDaCaixa.EXECUTAR("UPDATE tb03VendasMercadoria SET CodigoDoDocumentoNoSaft = ?, GlobalValorLiquidoComImposto = ?, FormasDePagamento = ? WHERE CodigoVenda = ?",
                                 Resposta.CodigoVendaAGT, TotalBruto50 - DescontoComercial50 + Imposto50, Venda50.FormaDepagamentoXML, Venda50.CodigoVendaSIGE)
            Resposta.CodigoRequisicao = ENVIAR_NA_AGT(Venda50.CodigoVendaSIGE, Resposta.CodigoVendaAGT, ChavePrivadaDoProgramador50, ChavePrivadaDoCliente50, False)
            Resposta.FoiSubmetidoNaFe = CStr(Resposta.CodigoRequisicao <> "Vazio")
        End If
        Return Resposta
    End Function

    ''' <summary>
    ''' Sends one document to the portal (registarFactura) signed with the PEM keys, as
    ''' FzMenuVendasGestaoFE's send does, and stores the reply. Returns its requestID or "Vazio".
    ''' </summary>
    Public Shared Function ENVIAR_NA_AGT(IdVenda50 As String, IdVendaAGT50 As String, ChavePrivadaDoProgramador50 As String, ChavePrivadaDoCliente50 As String, EhReenvio50 As Boolean) As String
        Dim Ficheiro As String = FacturacaoElectronica.FicheiroFE.CRIAR_JSON_FICHEIRO1(Navegacao.EstamosEmTeste, Navegacao.BUSCAR_STRING_DE_CONEXAO, Navegacao.NifDaEmpresa,
            New List(Of String) From {IdVendaAGT50}, ChavePrivadaDoProgramador50, ChavePrivadaDoCliente50, EhReenvio50, Navegacao.EstamosEmModoDiagnostico)
        Dim RespostaJSON As String = FacturacaoElectronica.SolicitarSerie.ENVIAR_FACTURAS_NA_AGT(Ficheiro, Navegacao.cyvatix.Caminho_RegistarFactura, Navegacao.cyvatix.User80, Navegacao.cyvatix.Senha80)
        Return ACTUALIZAR_REQUISICAO_COM_JSON28(IdVenda50, IdVendaAGT50, RespostaJSON, EhReenvio50)
    End Function

    ''' <summary>
    ''' Adds the document to tb100DocumentosSaft as "TIPO SERIE/N", N following the last number of
    ''' its type and series, signed over its gross total and chained to the signature before it.
    ''' </summary>
    Public Shared Function REGISTAR_DOCUMENTO_SAFT(TipoDocumento50 As String, CAE50 As String, CodigoCliente50 As String, TotalBruto50 As Double, Desconto50 As Double,
                                                   Imposto50 As Double, Debito50 As Double, Credito50 As Double, FormasDePagamento50 As String, Username50 As String,
                                                   ChavePrivada50 As String) As PreAssinatura
        Dim Serie As String = TipoDeDocumento.BUSCAR_SERIE_APLICACAO(TipoDocumento50)
        SyncLock ContraVendaVendasAGT.NumeracaoEmCurso
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Conexao.Open()
        Dim Ultimo As New OleDbCommand("SELECT Numeracao, AssinaturaDigital FROM tb100DocumentosSaft WHERE CodigoTipoDocumento = ? AND CodigoSerie = ? ORDER BY Numeracao DESC", Conexao)
        Ultimo.Parameters.AddWithValue("?", TipoDocumento50)
        Ultimo.Parameters.AddWithValue("?", If(Serie, ""))
        Dim Leitor As OleDbDataReader = Ultimo.ExecuteReader()
        Dim Numeracao As Integer = 1
        Dim AssinaturaAnterior As String = ""
        If Leitor.Read() Then
            Numeracao = CInt(Leitor(0)) + 1
            AssinaturaAnterior = Leitor(1).ToString
        End If
        Leitor.Close()
        Conexao.Close()

        Dim CodigoDocumento As String = TipoDocumento50 & " " & Serie & "/" & Numeracao
        Dim Liquido As Double = Converter.DEFINIR_PRECISAO_DECIMAL(TotalBruto50 - Desconto50, 4)
        Dim TotalGeral As String = Converter.COLOCAR_NO_FORMATO_AGT(Converter.DEFINIR_PRECISAO_DECIMAL(Liquido + Imposto50, 4))
        Dim DataHora As String = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)
        Dim Assinatura As New PreAssinatura(CodigoDocumento, Now.Date, DataHora, TotalGeral, AssinaturaAnterior, True, Navegacao.EstamosEmTeste, ChavePrivada50)

        BaseDaCaixa.EXECUTAR("INSERT INTO tb100DocumentosSaft (Numeracao, CodigoDocumento, CodigoTipoDocumento, CodigoCAE, DataRegistoDiario, DataHoraDaVenda, EstadoDoDocumento, " &
                 "DataDaUltimaModificacaoAGT, MotivoDaAlteracaoDoEstado, UsernameUltimoModificador, UsernameEmissorDaFactura, AssinaturaDigital, VersaoDaChave, DataDaAssinaturaDigital, " &
                 "CodigoCliente, ValorTotalSemDesconto, ValorTotalDoDesconto, ValorTotalDoImposto, ValorDebito, ValorCredito, AnoFiscal, PeriodoTributario, CodigoSerie, " &
                 "FormasDePagamento, OrigemDoDocumento, GrossTotalNoHash, NetTotalEstatico, UsuarioMesmo) VALUES (?, ?, ?, ?, ?, ?, 'N', ?, 'Estado Inicial', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 'P', ?, ?, ?)",
                 Numeracao, CodigoDocumento, TipoDocumento50, CAE50, Now.Date, Now, DataHora, Username50, Username50, Assinatura.Teto_Assinado, Torvalor.Programador.Versão_da_chave_privada,
                 DataHora, CodigoCliente50, TotalBruto50, Desconto50, Imposto50, Debito50, Credito50, Now.Year, CStr(Now.Month), Serie, FormasDePagamento50, TotalGeral,
                 Converter.COLOCAR_NO_FORMATO_AGT(Liquido), Username50)
        Return Assinatura
        End SyncLock
    End Function

    ''' <summary>
    ''' Stores the portal's reply to registarFactura, a refusal's reasons in AgtDescricaoMotivoEstado.
    ''' A requestID puts the authority's state back at "P", as a new sale starts, until it is asked.
    ''' Returns the requestID when the portal gave one, otherwise "Vazio".
    ''' </summary>
    Public Shared Function ACTUALIZAR_REQUISICAO_COM_JSON28(IdVenda50 As String, IdVendaAGT50 As String, RespostaJSON50 As String, FacturacaoRetroactiva50 As Boolean) As String
        Dim Requisicao As String = "Vazio"
        Dim Erros As String = ""
        Try
            Dim Resposta As JObject = JObject.Parse(RespostaJSON50)
            If Resposta("requestID") IsNot Nothing AndAlso Resposta("requestID").ToString <> "" Then Requisicao = Resposta("requestID").ToString
            If Resposta("errorList") IsNot Nothing Then
                For Each Erro As JToken In Resposta("errorList")
                    Erros &= Erro("idError")?.ToString & " " & Erro("descriptionError")?.ToString & vbNewLine
                Next
            End If
        Catch ex As Exception
            Erros = If(RespostaJSON50, "")
        End Try

        Dim Submetido As Boolean = UCase(Requisicao) <> "VAZIO"
        Dim Sql As String = "UPDATE tb03VendasMercadoria SET AgtFoiSubmetidoNaFE = ?, AgtCodigoRequisicaoNaFE = ?, AgtEstadoJalnevanNaFE = ?, AgtDescricaoMotivoEstado = ? WHERE CodigoVenda = ?"
        BaseDaCaixa.EXECUTAR(Sql, CStr(Submetido), Requisicao, If(Submetido, "Submetido", "Rejeitado"), If(Erros = "", "Vazio", Erros), IdVenda50)
        If Submetido Then BaseDaCaixa.EXECUTAR("UPDATE tb03VendasMercadoria SET AgtEstadoAgtNaFE = ? WHERE CodigoVenda = ?", "P", IdVenda50)
        Return Requisicao
    End Function

    Public Shared Function ACTUALIZAR_ESTADO_VINDO_DA_AGT(IdVendaAGT50 As String, EstadoAgt50 As String) As Boolean
        Return BaseDaCaixa.EXECUTAR("UPDATE tb100DocumentosSaft SET EstadoDoDocumento = ? WHERE CodigoDocumento = ?", EstadoAgt50, IdVendaAGT50) = 1
    End Function

    Public Shared Function ACTUALIZAR_ESTADO_FE_COM_PAYLOAD(IdVendaAGT50 As String, Estado50 As String, Motivo50 As String, MotivoPayload50 As String) As Boolean
        Dim Sql As String = "UPDATE tb100DocumentosSaft SET EstadoDoDocumento = ?, AgtDescricaoMotivoEstado = ?, AgtDescricaoMotivoEstadoPayload = ? WHERE CodigoDocumento = ?"
        Return BaseDaCaixa.EXECUTAR(Sql, Estado50, Motivo50, MotivoPayload50, IdVendaAGT50) = 1
    End Function

    Public Shared Function ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(IdVendaAGT50 As String, Estado50 As String, Motivo50 As String) As Boolean
        Return BaseDaCaixa.EXECUTAR("UPDATE tb100DocumentosSaft SET EstadoDoDocumento = ?, AgtDescricaoMotivoEstado = ? WHERE CodigoDocumento = ?", Estado50, Motivo50, IdVendaAGT50) = 1
    End Function

    ''' <summary>
    ''' Marks the SAF-T document annulled ("A"), as Venda.ANULAR did with the sale.
    ''' </summary>
    Public Shared Function ANULAR(St50 As String, Username50 As String, IdVendaAGT50 As String, Motivo50 As String) As Boolean
        Return ContraVendaVendasAGT.ANULAR_VENDA_NO_SAFT(IdVendaAGT50, "A", Motivo50, Username50)
    End Function

    ''' <summary>
    ''' Annuls in tb100DocumentosSaft every document whose sale is annulled. True when one changed.
    ''' </summary>
    Public Shared Function CONCILIAR_ESTADO_DE_ANULAMENTO_COM_A_TABELA_VENDAS() As Boolean
        Dim Sql As String = "UPDATE tb100DocumentosSaft SET EstadoDoDocumento = 'A' WHERE EstadoDoDocumento <> 'A' AND CodigoDocumento IN " &
                            "(SELECT CodigoDoDocumentoNoSaft FROM tb03VendasMercadoria WHERE EstadoDoDocumento = 'A')"
        Return BaseDaCaixa.EXECUTAR(Sql) > 0
    End Function

    ''' <summary>
    ''' Writes the portal QR code of the document where AjudaRelatorio.BUSCAR_CAMINHO_DO_CODIGO_QR
    ''' looks for it.
    ''' </summary>
    Public Shared Function CRIAR_CODIGO_QR(IdVendaSige50 As String, IdVendaAGT50 As String, IdTipo50 As String) As Boolean
        Try
            FacturacaoElectronica.CodigoQR.GERAR_QR_FACTURA_AGT(Navegacao.NifDaEmpresa, IdVendaAGT50, Navegacao.CaminhoCompletoLogoAGT80,
                                                               Navegacao.PastaDeDados80 & "/Fotos/Facturas", "AAM" & IdTipo50 & IdVendaSige50)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

''' <summary>
''' The sale this operator left open (not confirmed), which FT, FR and receipts resume first.
''' </summary>
Public Class VendaAberta
    Public Property CodigoVenda As String
    Public Property CodigoCliente As String
    Public Property CodigoTipoDocumento As String
    Public Property TipoDeItem As String

    Public Shared Function BUSCAR_CODIGO_VENDA_ABERTA() As String
        Dim Lista As List(Of VendaAberta) = LER(" WHERE Confirmada = False AND EstadoDoDocumento = 'N' AND (TipoDeEmissao = 'FT' OR TipoDeEmissao = 'FR') AND Username = ?", Navegacao.UsernameLogado)
        Return If(Lista.Count > 0, Lista(0).CodigoVenda, "Vazio")
    End Function

    Public Shared Function BUSCAR_VENDA_ABERTA(CodigoVenda50 As String) As VendaAberta
        Dim Lista As List(Of VendaAberta) = LER(" WHERE CodigoVenda = ?", CodigoVenda50)
        Return If(Lista.Count > 0, Lista(0), New VendaAberta)
    End Function

    Private Shared Function LER(Where50 As String, Valor50 As String) As List(Of VendaAberta)
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT CodigoVenda, CodigoCliente, TipoDeEmissao, CaeNata FROM tb03VendasMercadoria" & Where50 & " ORDER BY Numeracao DESC", Conexao)
        Comando.Parameters.AddWithValue("?", If(Valor50, ""))
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Lista As New List(Of VendaAberta)
        While Leitor.Read()
            Dim Aberta As New VendaAberta
            Aberta.CodigoVenda = Leitor(0).ToString
            Aberta.CodigoCliente = Leitor(1).ToString
            Aberta.CodigoTipoDocumento = Leitor(2).ToString
            ' INICIALIZAR_VENDA1 writes the sigla VD for products and PS for services there.
            Aberta.TipoDeItem = If(Leitor(3).ToString = "VD", "P", "S")
            Lista.Add(Aberta)
        End While
        Conexao.Close()
        Return Lista
    End Function
End Class

''' <summary>
''' The users list of the sales filters: 012's Utilizador.
''' </summary>
Public Class UtilizadorLocal
    Inherits Torvalor.JalviZa.Utilizador
End Class

''' <summary>
''' The client as the sale screen and its client picker show it (tb01Clientes).
''' </summary>
Public Class cLIENTErESUMOsELECCAODaqui
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property NIF As String
    Public Property Telefone As String
    Public Property CodigoPais As String
    Public Property SaldoContacorrente As Double
    Public Property LimiteDeCredito As Double
    Public Property TipoDeContabilidadeLetra As String
    ''' <summary>
    ''' Clients with organised accounting ("O") withhold tax at source.
    ''' </summary>
    Public Property TemRetencao As Boolean

    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(CodigoCliente50 As String) As cLIENTErESUMOsELECCAODaqui
        Dim Lista As List(Of cLIENTErESUMOsELECCAODaqui) = LER(" WHERE CodigoCliente = ?", CodigoCliente50)
        Return If(Lista.Count > 0, Lista(0), New cLIENTErESUMOsELECCAODaqui)
    End Function

    ''' <summary>
    ''' "Todos" lists every active client; any other text filters by name.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CLIENTES(Nome50 As String) As List(Of cLIENTErESUMOsELECCAODaqui)
        If UCase(Nome50) = "TODOS" Or Nome50 = "" Then Return LER(" WHERE Excluido = False ORDER BY Designacao", Nothing)
        Return LER(" WHERE Excluido = False AND Designacao LIKE ? ORDER BY Designacao", "%" & Nome50 & "%")
    End Function

    Private Shared Function LER(Where50 As String, Valor50 As String) As List(Of cLIENTErESUMOsELECCAODaqui)
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT CodigoCliente, Designacao, Contribuinte, Telefone1, CodigoPais, SaldoContacorrente, LimiteDeCredito, TipoDeContabilidade FROM tb01Clientes" & Where50, Conexao)
        If Valor50 IsNot Nothing Then Comando.Parameters.AddWithValue("?", Valor50)
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Lista As New List(Of cLIENTErESUMOsELECCAODaqui)
        While Leitor.Read()
            Dim Cliente As New cLIENTErESUMOsELECCAODaqui
            Cliente.CodigoCliente = Leitor(0).ToString
            Cliente.NomeCliente = Leitor(1).ToString
            Cliente.NIF = Leitor(2).ToString
            Cliente.Telefone = Leitor(3).ToString
            Cliente.CodigoPais = Leitor(4).ToString
            Cliente.SaldoContacorrente = CDbl(Leitor(5))
            Cliente.LimiteDeCredito = CDbl(Leitor(6))
            Cliente.TipoDeContabilidadeLetra = Leitor(7).ToString
            Cliente.TemRetencao = Cliente.TipoDeContabilidadeLetra = "O"
            Lista.Add(Cliente)
        End While
        Conexao.Close()
        Return Lista
    End Function
End Class
