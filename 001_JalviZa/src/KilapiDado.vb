Imports System.Data.OleDb
Imports Torvalor.JalviZa

''' <summary>
''' A client's debt from an FT (tb08KilapiDado), which receipts settle.
''' </summary>
Public Class KilapiDado
    Public Property CodigoKilapi As String = "Vazio"
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property IdVendaOuPS As String
    Public Property IdDocumentoAGT As String
    Public Property ValorKilapi As Double
    Public Property ValorResidual As Double
    Public Property ValorJaPago As Double
    Public Property TaxaJuros As Double
    Public Property CodigoCaeNata As String
    Public Property DataRegisto As Date
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Records the debt and returns its code, or "Vazio" when there is nothing owed.
    ''' </summary>
    Public Shared Function ADICIONAR(CodigoCaixaIndividual50 As String, Motivo50 As String, TipoDeMovimento50 As String, CodigoCliente50 As String,
                                     Valor50 As Double, TaxaJuros50 As Double, PrazoEmDias50 As Integer, DataDaDivida50 As Date, DataDeVencimento50 As Date,
                                     CodigoVenda50 As String, CodigoDocumentoAGT50 As String, AnoEconomico50 As Integer, Username50 As String,
                                     UsuarioMesmo50 As String, ValorRetencao50 As Double) As String
        If Valor50 <= 0 Then Return "Vazio"
        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St, "tb08KilapiDado", "Numeracao")
        Dim Codigo As String = "KD" & Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 10)
        Dim Sql As String = "INSERT INTO tb08KilapiDado (Numeracao, CodigoKilapiDado, CodigoCaixaIndividual, Historico, TipoDeMovimento, CodigoCliente, ValorKilapi, ValorResidual, " &
                            "TaxaJuros, PrazoEmDias, DataRegistoDiario, DataDeVencimento, CodigoVendaOuPS, CodigoDocumentoAGT, AnoEconomico, Username, UsuarioMesmo, ValorRetencaoNaFonte, CodigoCaeNata) " &
                            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim Conexao As New OleDbConnection(St)
        Dim Comando As New OleDbCommand(Sql, Conexao)
        For Each Valor As Object In New Object() {Numeracao, Codigo, CodigoCaixaIndividual50, Motivo50, TipoDeMovimento50, CodigoCliente50, Valor50, Valor50,
                                                  TaxaJuros50, PrazoEmDias50, DataDaDivida50.Date, DataDeVencimento50.Date, CodigoVenda50, CodigoDocumentoAGT50,
                                                  AnoEconomico50, Username50, UsuarioMesmo50, ValorRetencao50, Navegacao.CodigoActividadeEconomicaAGT}
            Comando.Parameters.AddWithValue("?", If(Valor, ""))
        Next
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Linhas As Integer = Leitor.RecordsAffected
        Conexao.Close()
        Return If(Linhas = 1, Codigo, "Vazio")
    End Function

    Public Shared Function BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(CodigoKilapi50 As String) As KilapiDado
        Dim Lista As List(Of KilapiDado) = LER(" AND K.CodigoKilapiDado = ?", CodigoKilapi50)
        Return If(Lista.Count > 0, Lista(0), New KilapiDado(Navegacao.BUSCAR_STRING_DE_CONEXAO()))
    End Function

    ''' <summary>
    ''' The client's debts registered between the two dates (both included).
    ''' </summary>
    Public Shared Function LISTAR_KILAPI_DESTE_CLIENTE(CodigoCliente50 As String, DataInicial50 As Date, DataFinal50 As Date) As List(Of KilapiDado)
        Return LER(" AND K.CodigoCliente = ? AND K.DataRegistoDiario >= ? AND K.DataRegistoDiario <= ? ORDER BY K.Numeracao", CodigoCliente50, DataInicial50.Date, DataFinal50.Date)
    End Function

    Private Shared Function LER(Where50 As String, ParamArray Valores50() As Object) As List(Of KilapiDado)
        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Conexao As New OleDbConnection(St)
        Dim Sql As String = "SELECT K.CodigoKilapiDado, K.CodigoCliente, C.Designacao, K.CodigoVendaOuPS, K.CodigoDocumentoAGT, K.ValorKilapi, K.ValorResidual, " &
                            "K.TaxaJuros, K.CodigoCaeNata, K.DataRegistoDiario FROM tb08KilapiDado as K LEFT JOIN tb01Clientes as C ON C.CodigoCliente = K.CodigoCliente WHERE 1 = 1" & Where50
        Dim Comando As New OleDbCommand(Sql, Conexao)
        For Each Valor In Valores50
            Comando.Parameters.AddWithValue("?", If(Valor, ""))
        Next
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Lista As New List(Of KilapiDado)
        While Leitor.Read()
            Dim Divida As New KilapiDado(St)
            Divida.CodigoKilapi = Leitor(0).ToString
            Divida.CodigoCliente = Leitor(1).ToString
            Divida.NomeCliente = If(IsDBNull(Leitor(2)), "Consumidor Final", Leitor(2).ToString)
            Divida.IdVendaOuPS = Leitor(3).ToString
            Divida.IdDocumentoAGT = Leitor(4).ToString
            Divida.ValorKilapi = CDbl(Leitor(5))
            Divida.ValorResidual = CDbl(Leitor(6))
            Divida.ValorJaPago = Divida.ValorKilapi - Divida.ValorResidual
            Divida.TaxaJuros = If(IsDBNull(Leitor(7)), 0, CDbl(Leitor(7)))
            Divida.CodigoCaeNata = Leitor(8).ToString
            Divida.DataRegisto = CDate(Leitor(9))
            Lista.Add(Divida)
        End While
        Conexao.Close()
        Return Lista
    End Function
End Class

''' <summary>
''' A bank as FrmBancos lists it (tb12Bancos).
''' </summary>
Public Class BancoRESUMO
    Public Property Numeracao As Integer
    Public Property CodigoBanco As String
    Public Property Designacao1 As String
    Public Property Abreviatura As String
End Class

''' <summary>
''' A receipt's header (tb100RecibosDePagamento).
''' </summary>
Public Class ReciboEmitido
    Private ReadOnly String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Opens a pending receipt (state "P") for the client; returns its code.
    ''' </summary>
    Public Shared Function ADICIONAR(CodigoCliente50 As String, CodigoVendaOrigem50 As String) As String
        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Cliente As cLIENTErESUMOsELECCAODaqui = cLIENTErESUMOsELECCAODaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(CodigoCliente50)
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St, "tb100RecibosDePagamento", "Numeracao")
        Dim Codigo As String = "RC" & Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 10)
        BaseDaCaixa.EXECUTAR("INSERT INTO tb100RecibosDePagamento (Numeracao, CodigoRecibo, CodigoTipoDocumento, CodigoCliente, NomeDoCliente, NifDoCliente, TelefoneCliente, CodigoVendaOuPs, " &
                 "ValorRecibo, ValorCaixa, ValorBanco, ValorCliente, DescontoComercial, DescontoFinanceiro, DataRegistoDiario, DataHoraEstadoDoc, AnoFiscal, Username, " &
                 "EstadoDoDocumento, EmitidoMesmo, CodigoDocAGT, CodigoMoeda, TaxaDeCambio, FormasDePagamento, QuadroDePagamentosJSON) " &
                 "VALUES (?, ?, 'RC', ?, ?, ?, ?, ?, 0, 0, 0, 0, 0, 0, ?, ?, ?, ?, 'P', False, 'Vazio', 'AOA', 1, 'Vazio', '[]')",
                 Numeracao, Codigo, Cliente.CodigoCliente, Cliente.NomeCliente, Cliente.NIF, Cliente.Telefone, CodigoVendaOrigem50,
                 Now.Date, Now, Now.Year, Navegacao.UsernameLogado)
        Return Codigo
    End Function

    ''' <summary>
    ''' Issues the receipt: each line's amount leaves the debt (tb08KilapiDado) and the invoice's
    ''' residual for its paid total and is recorded as an instalment, the client's account is
    ''' credited, and the receipt gets its SAF-T number, which is returned ("Vazio" when there is
    ''' nothing to pay).
    ''' </summary>
    Public Shared Function CONFIRMAR(CodigoRecibo50 As String, NomeFormaPagamento50 As String, ChavePrivada50 As String) As String
        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Linhas As List(Of ReciboEmitidoDetalhe) = ReciboEmitidoDetalhe.LISTAR_ITENS1(CodigoRecibo50)
        Dim Total As Double = 0
        For Each Linha In Linhas
            Total += CDbl(Linha.ValorPagoDestaVez)
        Next
        If Total <= 0 Then Return "Vazio"

        Dim CodigoCliente As String = KilapiDado.BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(Linhas(0).CodigoDoKilapiDado).CodigoCliente
        Dim Assinatura As PreAssinatura = VendasAGT.REGISTAR_DOCUMENTO_SAFT("RC", Navegacao.CodigoActividadeEconomicaAGT, CodigoCliente, Total, 0, 0,
                                                                           0, Total, NomeFormaPagamento50, Navegacao.UsernameLogado, ChavePrivada50)
        Dim Prestacoes As New KilapiDadoPgmto(St)
        For Each Linha In Linhas
            Dim Pago As Double = CDbl(Linha.ValorPagoDestaVez)
            BaseDaCaixa.EXECUTAR("UPDATE tb08KilapiDado SET ValorResidual = ValorResidual - ? WHERE CodigoKilapiDado = ?", Pago, Linha.CodigoDoKilapiDado)
            BaseDaCaixa.EXECUTAR("UPDATE tb03VendasMercadoria SET GlobalValorResidual = GlobalValorResidual - ?, ValorAindaNaoLiquidado = ValorAindaNaoLiquidado - ?, " &
                     "GlobalValorLiquidadoNaFactura = GlobalValorLiquidadoNaFactura + ?, GlobalValorPorPagarDepois = GlobalValorPorPagarDepois - ? WHERE CodigoVenda = ?",
                     Pago, Pago, Pago, Pago, Linha.CodigoDaVendaOuPS)
            BaseDaCaixa.EXECUTAR("UPDATE tb100RecibosDePagamentoDetalhes SET Confirmado = True WHERE CodigoReciboDetalhe = ?", Linha.CodigoReciboDetalhe)
            Prestacoes.ADICIONAR_UMA_PRESTACAO11(Linha.CodigoDoKilapiDado, CodigoRecibo50, Assinatura.Codigo_do_documentoAgt, Linha.CodigoCaeNata, Pago, "0",
                                                 Now.Date, Linha.Numero_da_prestacao, Navegacao.UsernameLogado, Navegacao.UsernameLogado)
        Next

        ' The client's account is credited with the receipt, as the sale's confirmation debits it with the invoice.
        Call New Torvalor.EmpresaGERAL.MovimentoDoCliente(St, "tb01Clientes").CRIAR_MOVIMENTO_FINANCEIRO_DO_CLIENTE88880(St, CodigoCliente, "Pagamento de dívida", "RC",
                                                                                                                    Assinatura.Codigo_do_documentoAgt, Total, 0, Navegacao.UsernameLogado)

        Dim Forma As FormasDepagamentoLocal = FormasDepagamentoLocal.BUSCAR_UMA_FORMA_POR_NOME(NomeFormaPagamento50)
        Dim Pagamento As New Pagamentos With {.Numeracao = "1", .CodigoFormaPagamento = Forma.CodigoForma, .NomeForma = NomeFormaPagamento50, .Valor = CStr(Total)}
        ' Cash ("Numerário") goes to the till; every other method to the bank.
        Dim NaCaixa As Boolean = UCase(NomeFormaPagamento50) = UCase("Numerário")
        BaseDaCaixa.EXECUTAR("UPDATE tb100RecibosDePagamento SET ValorRecibo = ?, ValorCaixa = ?, ValorBanco = ?, FormasDePagamento = ?, QuadroDePagamentosJSON = ?, CodigoDocAGT = ?, " &
                 "EstadoDoDocumento = 'N', EmitidoMesmo = True, DataHoraEstadoDoc = ? WHERE CodigoRecibo = ?",
                 Total, If(NaCaixa, Total, 0), If(NaCaixa, 0, Total), NomeFormaPagamento50, Pagamentos.GERAR_JSON_PAGAMENTOS(New List(Of Pagamentos) From {Pagamento}),
                 Assinatura.Codigo_do_documentoAgt, Now, CodigoRecibo50)
        Return Assinatura.Codigo_do_documentoAgt
    End Function

    ''' <summary>
    ''' Drops a receipt that was not issued, with its lines.
    ''' </summary>
    Public Shared Function CANCELAR(CodigoRecibo50 As String) As Boolean
        ReciboEmitidoDetalhe.EXCLUIR_TODOS(CodigoRecibo50)
        Return BaseDaCaixa.EXECUTAR("DELETE FROM tb100RecibosDePagamento WHERE CodigoRecibo = ? AND EstadoDoDocumento = 'P'", CodigoRecibo50) = 1
    End Function

    ''' <summary>
    ''' Sets the receipt's client, as FrmSeleccionaCliVenda does for a sale.
    ''' </summary>
    Public Shared Function ACTUALIZAR_CLIENTE(CodigoRecibo50 As String, Cliente50 As cLIENTErESUMOsELECCAODaqui) As Boolean
        Return BaseDaCaixa.EXECUTAR("UPDATE tb100RecibosDePagamento SET CodigoCliente = ?, NomeDoCliente = ?, NifDoCliente = ?, TelefoneCliente = ? WHERE CodigoRecibo = ?",
                        Cliente50.CodigoCliente, Cliente50.NomeCliente, Cliente50.NIF, Cliente50.Telefone, CodigoRecibo50) = 1
    End Function

End Class

''' <summary>
''' Paper size and layout of a document type, from the invoice settings (FzDefinicoesDefacturas).
''' </summary>
Public Class Impressora
    Public Property Tamanho As String = "A4"
    Public Property Modelo As String = "Vazio"

    Public Shared Function BUSCAR_TAMANHO_E_MODELO(TipoDocumento50 As String) As Impressora
        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Resultado As New Impressora
        Dim NomeTamanho As String = If(TipoDocumento50 = "FR", "TamanhoFacturaRecibo", "TamanhoFactura")
        Dim Tamanho As String = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St, NomeTamanho)
        If Tamanho <> "" And UCase(Tamanho) <> "VAZIO" Then Resultado.Tamanho = Tamanho
        Resultado.Modelo = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St, "DocModel_Venda_" & TipoDocumento50)
        Return Resultado
    End Function
End Class
