' Builds a flat, report-ready record of one sale document. BUSCAR_UMA_VENDA reads a single row of
' tb03ContraVendasMercadoria by its code through OleDb and copies each column into the properties
' by position. It then derives the display time, currency split, cancellation flag, exemption
' text, due date, totals, change and amount in words. BUSCAR_UMA_VENDA_TESTE fills the same
' properties with fixed sample values and repeats the same derivations without touching a
' database. Both functions set the raw values first and derive afterwards, because every computed
' property reads raw ones.
Imports System.Data.OleDb
Public Class ContraVendaParaRelatorio


    Public Property Nome_Cliente As String
    Public Property DataVenda As Date
    Public Property DataPrazoFinalDivida As Date
    Public Property Username As String
    Public Property Hora_Venda As Integer
    Public Property Minuto_Venda As Integer
    Public Property Segundo_Venda As Integer
    Public Property CodigoContraVendaAGT As String
    Public Property CodigotraVendaOrigemAGT As String
    Public Property DataDocOrigem As String
    Public Property DataHoraDaVenda As String
    Public Property NifDoCliente As String
    Public Property TelefoneDoCliente As String
    Public Property Motivo_da_Isencao As String
    Public Property Nome_do_Atendente As String




    ''' <summary>
    ''' ValorNaoTributavel, Valor_Total_Com_imposto, Valor_Desconto_Global, both Valor_Liquido
    ''' amounts and Valor_Liquido_Extenso are computed by the loaders, not read from a column.
    ''' </summary>
    Public Property Valor_Total_Sem_imposto As Double
    Public Property ValorTributavel As Double
    Public Property ValorNaoTributavel As Double
    Public Property Valor_Total_IVA As Double
    Public Property Valor_Total_Com_imposto As Double
    Public Property Valor_Desconto_Comercial As Double
    Public Property Valor_Desconto_Financeiro As Double
    Public Property Valor_Desconto_Global As Double
    Public Property Valor_Liquido_sem_imposto As Double
    Public Property Valor_Liquido_Com_imposto As Double
    Public Property Valor_Liquido_Extenso As String


    ''' <summary>
    ''' Valor_Troco and Valor_JaLiquidado are derived from Valor_Entregue; the other amounts here
    ''' come straight from the row.
    ''' </summary>
    Public Property Valor_Caixa As Double
    Public Property Valor_Adiantado As Double
    Public Property Valor_Banco As Double
    Public Property Valor_Entregue As Double
    Public Property Valor_Troco As Double
    Public Property Valor_JaLiquidado As Double
    Public Property Valor_a_prazo As Double
    Public Property Prazo_em_dias As Integer
    Public Property Numero_de_prestacoes As Integer
    Public Property TipoDeEmissao As String
    Public Property QuatroDigitosDoHash As String
    Public Property OrigemDoDocumento As String
    Public Property MoradaDoCLiente As String
    Public Property DataEntregaProduto As Date
    Public Property MotivoDaEmissao As String
    Public Property EstadoDoDocumento As String
    Public Property EstaAnulado As Boolean
    Public Property DataUltimaModificacao As String
    Public Property MotivoUltimaModificacao As String
    Public Property UsuarioUltimaModificacao As String
    Public Property EnderecoDeDescarga As Torvalor.EnderecoAGT
    Public Property TipoDeNota As String
    ''' <summary>
    ''' Both are filled from Valor_Entregue and TaxaDeCambio. For a document not in AOA,
    ''' ValorEntregueUSD holds the amount in the document's own currency, whatever that code is.
    ''' </summary>
    Public Property ValorEntregueAOA As Double
    Public Property ValorEntregueUSD As Double
    Public Property CodigoDaMoedaDoDocumento As String
    Public Property CodigoDaMoedaPadrao As String
    Public Property CodigoDaMoedaEstrangeira As String

    Public Property TaxaDeCambio As Double
    Public Property VendaEmMoedaEstrangeira As Boolean

    ''' <summary>
    ''' Returns Nothing when no row has the given code; otherwise returns a fully derived record.
    ''' The connection, command and reader are opened and released inside this call.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_VENDA(CodigoVenda50 As String) As ContraVendaParaRelatorio

        Dim Ligação As New OleDbConnection

        Dim comand As New OleDbCommand

        Ligação.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        ' Open runs before the Try, so a failed open throws without reaching the Finally that
        ' closes the connection.
        Ligação.Open()

        Dim Selector As OleDbDataReader = Nothing
        Try

        ' The reads below use positions 0 to 38, so this list's order is binding: inserting or
        ' moving a column shifts every later index.
        Dim campos As String = "NomeCliente, ValorVenda, ValorTributaval, DataRegistoDiario," &
                               "PrazoEmDias, Username, ValorCliente, ValorCaixa, ValorBanco," &
                               "DescontoComercial, DescontoFinanceiro, ValorLiquidoEntregue, NumeroDePrestacoes, ImpostoDeConsumo," &
                               "Hora, Minuto, EstadoDoDocumento, ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, Segundo, TipoDeEmissao, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft," &
                               "NomeCompletoDoUtilizador, MotivoDaIsencao, QuatroDigitosDoHash, DataDaEntrega, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoVendaOrigemAGT, MotivoDaEmissao, TipoDeNota, DataDocumentoOrigem"


        Dim clausula As String = " WHERE CodigoContraVenda = ?"

        Dim comandText As String = "SELECT " & campos & " FROM tb03ContraVendasMercadoria" & clausula

        comand.CommandText = comandText
        comand.CommandType = CommandType.Text
        comand.Connection = Ligação
        ' OleDb binds parameters by position to each ?, not by name, so this single value fills
        ' the one placeholder in clausula.
        comand.Parameters.AddWithValue("@CodigoContraVenda", CodigoVenda50)
        Selector = comand.ExecuteReader
        ' An early return here still runs the Finally block, so the reader and connection are
        ' closed on the no-match path.
        If Not Selector.Read() Then Return Nothing

        Dim Venda As New ContraVendaParaRelatorio

        Venda.Nome_Cliente = Selector.Item(0)

        Venda.Valor_Total_Sem_imposto = Selector.Item(1)
        Venda.ValorTributavel = Selector.Item(2)
        ' Non-taxable part is the rest of the total; for example, 10000 total with 8000 taxable
        ' gives 2000.
        Venda.ValorNaoTributavel = Venda.Valor_Total_Sem_imposto - Venda.ValorTributavel
        Venda.DataVenda = Selector.Item(3)
        Venda.Prazo_em_dias = Selector.Item(4)
        Venda.Username = Selector.Item(5)
        Venda.Valor_a_prazo = Selector.Item(6)
        Venda.Valor_Caixa = Selector.Item(7)
        Venda.Valor_Banco = Selector.Item(8)
        Venda.Valor_Desconto_Comercial = Selector.Item(9)
        Venda.Valor_Desconto_Financeiro = Selector.Item(10)
        Venda.Valor_Entregue = Selector.Item(11)
        Venda.Numero_de_prestacoes = Selector.Item(12)
        Venda.Valor_Total_IVA = Selector.Item(13)
        Venda.Hora_Venda = Selector.Item(14)
        Venda.Minuto_Venda = Selector.Item(15)

        Venda.EstadoDoDocumento = Selector.Item(16)

        Venda.Valor_Adiantado = Selector.Item(17)
        Venda.DataUltimaModificacao = Selector.Item(18)
        Venda.MotivoUltimaModificacao = Selector.Item(19)
        Venda.UsuarioUltimaModificacao = Selector.Item(20)
        Venda.Segundo_Venda = Selector.Item(21)
        Venda.TipoDeEmissao = Selector.Item(22)
        Venda.NifDoCliente = Selector.Item(23)
        Venda.TelefoneDoCliente = Selector.Item(24)
        Venda.CodigoContraVendaAGT = Selector.Item(25)
        Venda.Nome_do_Atendente = Selector.Item(26)
        ' Kept in a local so the value "NENHUM" can be turned into an empty string further down.
        Dim Motivo_da_Isencao As String = Selector.Item(27)
        Venda.QuatroDigitosDoHash = Selector.Item(28)
        Venda.DataEntregaProduto = Selector.Item(29)
        ' The raw XML column is held as Object and only converted into an address after all
        ' columns are read.
        Dim XmLEndDesc As Object = Selector.Item(30)
        Venda.MoradaDoCLiente = Selector.Item(31)
        Venda.OrigemDoDocumento = Selector.Item(32)
        Venda.CodigoDaMoedaDoDocumento = Selector.Item(33)
        Venda.TaxaDeCambio = Selector.Item(34)
        Venda.CodigotraVendaOrigemAGT = Selector.Item(35)
        Venda.MotivoDaEmissao = Selector.Item(36)
        Venda.TipoDeNota = Selector.Item(37)
        Venda.DataDocOrigem = Selector.Item(38)

        Dim Hora As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Venda.Hora_Venda, 2)
        Dim Minutos As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Venda.Minuto_Venda, 2)
        Dim Segundo As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Venda.Segundo_Venda, 2)

        ' Each part is given a length of 2 and joined with colons; the sample values 10, 22 and 20
        ' give 10:22:20.
        Venda.DataHoraDaVenda = Hora & ":" & Minutos & ":" & Segundo

        ' Defaults; the foreign code is replaced below when the document currency is not AOA.
        Venda.CodigoDaMoedaPadrao = "AOA"
        Venda.CodigoDaMoedaEstrangeira = "USD"

        ' Case-insensitive test. A foreign document's amount converts to AOA by multiplication,
        ' e.g. 100 at rate 800 gives 80000. An AOA document converts the other way by division,
        ' e.g. 80000 / 800 gives 100.
        If UCase(Venda.CodigoDaMoedaDoDocumento) <> UCase("AOA") Then
            Venda.ValorEntregueAOA = Venda.Valor_Entregue * Venda.TaxaDeCambio
            Venda.ValorEntregueUSD = Venda.Valor_Entregue

            Venda.CodigoDaMoedaEstrangeira = Venda.CodigoDaMoedaDoDocumento
            Venda.VendaEmMoedaEstrangeira = True
        Else
            Venda.ValorEntregueAOA = Venda.Valor_Entregue
            Venda.ValorEntregueUSD = Venda.Valor_Entregue / Venda.TaxaDeCambio
            Venda.VendaEmMoedaEstrangeira = False
        End If

        ' Only the state "A", in either case, marks the document as cancelled; any other state
        ' leaves EstaAnulado False.
        If UCase(Venda.EstadoDoDocumento) = "A" Then
            Venda.EstaAnulado = True
        Else
            Venda.EstaAnulado = False
        End If

        Dim EnderecoAGT As New Torvalor.EnderecoAGT

        Venda.EnderecoDeDescarga = Torvalor.EnderecoAGT.CONVERTER_DE_XML_PARA_AGT(XmLEndDesc)

        ' "NENHUM" in any case becomes an empty string, so the report shows no exemption reason.
        If UCase(Motivo_da_Isencao) <> UCase("NENHUM") Then
            Venda.Motivo_da_Isencao = Motivo_da_Isencao
        Else
            Venda.Motivo_da_Isencao = ""
        End If

        ' Due date is the sale date plus the term, e.g. a term of 0 keeps the same date.
        Venda.DataPrazoFinalDivida = Venda.DataVenda.AddDays(Venda.Prazo_em_dias)

        ' Order matters: the total with tax feeds the net amount. With 10000 before tax, 500 tax
        ' and no discounts, the total and the net amount with tax are both 10500. The same
        ' discount sum is taken from both the pre-tax and the with-tax totals.
        Venda.Valor_Total_Com_imposto = Venda.Valor_Total_Sem_imposto + Venda.Valor_Total_IVA
        Venda.Valor_Desconto_Global = Venda.Valor_Desconto_Comercial + Venda.Valor_Desconto_Financeiro
        Venda.Valor_Liquido_Com_imposto = Venda.Valor_Total_Com_imposto - Venda.Valor_Desconto_Global
        Venda.Valor_Liquido_sem_imposto = Venda.Valor_Total_Sem_imposto - Venda.Valor_Desconto_Global

        ' Change is negative when less was handed over than owed. Valor_JaLiquidado = Entregue -
        ' (Entregue - Liquido), so it always equals Valor_Liquido_Com_imposto.
        Venda.Valor_Troco = Venda.Valor_Entregue - Venda.Valor_Liquido_Com_imposto
        Venda.Valor_JaLiquidado = Venda.Valor_Entregue - Venda.Valor_Troco


        Dim NumeroPorExtenso As New Torvalor.NumeroPorExtenso

        ' The words are built from the net amount with tax, Valor_Liquido_Com_imposto, after
        ' discounts.
        Venda.Valor_Liquido_Extenso = NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA(Venda.Valor_Liquido_Com_imposto)


        Return Venda
        Finally
            ' Runs on every exit from the Try, including the Return Nothing path and exceptions
            ' during the reads.
            If Selector IsNot Nothing Then Selector.Close()
            comand.Dispose()
            Ligação.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns a fixed sample record with no database access, using the same derivation steps as
    ''' BUSCAR_UMA_VENDA. Sample: 10000 before tax and 500 tax give 10500 with tax. Nothing was
    ''' handed over, so Valor_Troco is -10500 and Valor_JaLiquidado is 10500.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_VENDA_TESTE() As ContraVendaParaRelatorio

        Dim Venda As New ContraVendaParaRelatorio

        Venda.Nome_Cliente = "JalviZa"
        Venda.Valor_Total_Sem_imposto = 10000
        Venda.ValorTributavel = 10000
        Venda.ValorNaoTributavel = Venda.Valor_Total_Sem_imposto - Venda.ValorTributavel

        Venda.DataVenda = Now.Date
        Venda.Prazo_em_dias = 1
        Venda.Valor_a_prazo = 1
        Venda.Valor_Caixa = 1
        Venda.Valor_Banco = 1
        Venda.Valor_Desconto_Comercial = 0
        Venda.Valor_Desconto_Financeiro = 0
        Venda.Valor_Entregue = 0
        Venda.Numero_de_prestacoes = 1
        Venda.Valor_Total_IVA = 500
        Venda.Hora_Venda = 10
        Venda.Minuto_Venda = 22

        Venda.EstadoDoDocumento = "N"

        Venda.Valor_Adiantado = 0
        Venda.DataUltimaModificacao = Now.Date
        Venda.MotivoUltimaModificacao = "xxxxxxx"
        Venda.UsuarioUltimaModificacao = "cccccccccccccc"
        Venda.Segundo_Venda = 20
        Venda.TipoDeEmissao = "NC"
        Venda.NifDoCliente = "000000000XX000"
        Venda.TelefoneDoCliente = "900000000"
        Venda.CodigoContraVendaAGT = "NC 2022/001"
        Venda.Nome_do_Atendente = "Marta Sousa Lima"
        ' Integer 1 is converted implicitly to the string "1", which is not "NENHUM", so
        ' Motivo_da_Isencao ends up as "1".
        Dim Motivo_da_Isencao As String = 1
        Venda.QuatroDigitosDoHash = "kkbb"
        Venda.DataEntregaProduto = Now.Date
        Dim XmLEndDesc As Object = "Vazio"
        Venda.MoradaDoCLiente = "Cidade Exemplo, Rua Exemplo, 001"
        Venda.OrigemDoDocumento = 1
        ' Becomes the string "1". Because it differs from "AOA", the foreign-currency branch runs
        ' and CodigoDaMoedaEstrangeira becomes "1".
        Venda.CodigoDaMoedaDoDocumento = 1
        Venda.TaxaDeCambio = 1
        Venda.CodigotraVendaOrigemAGT = "FR 2022/001"
        Venda.MotivoDaEmissao = "Devolução do poduto, em mau estado"
        Venda.TipoDeNota = "0000"
        Venda.DataDocOrigem = Now.Date

        Dim Hora As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Venda.Hora_Venda, 2)
        Dim Minutos As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Venda.Minuto_Venda, 2)
        Dim Segundo As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Venda.Segundo_Venda, 2)

        Venda.DataHoraDaVenda = Hora & ":" & Minutos & ":" & Segundo

        Venda.CodigoDaMoedaPadrao = "AOA"
        Venda.CodigoDaMoedaEstrangeira = "USD"

        ' With rate 1 and nothing handed over, both ValorEntregueAOA and ValorEntregueUSD come out
        ' as 0.
        If UCase(Venda.CodigoDaMoedaDoDocumento) <> UCase("AOA") Then
            Venda.ValorEntregueAOA = Venda.Valor_Entregue * Venda.TaxaDeCambio
            Venda.ValorEntregueUSD = Venda.Valor_Entregue

            Venda.CodigoDaMoedaEstrangeira = Venda.CodigoDaMoedaDoDocumento
            Venda.VendaEmMoedaEstrangeira = True
        Else
            Venda.ValorEntregueAOA = Venda.Valor_Entregue
            Venda.ValorEntregueUSD = Venda.Valor_Entregue / Venda.TaxaDeCambio
            Venda.VendaEmMoedaEstrangeira = False
        End If

        ' State "N" is not "A", so the sample is not cancelled.
        If UCase(Venda.EstadoDoDocumento) = "A" Then
            Venda.EstaAnulado = True
        Else
            Venda.EstaAnulado = False
        End If

        Dim EnderecoAGT As New Torvalor.EnderecoAGT

        If UCase(Motivo_da_Isencao) <> UCase("NENHUM") Then
            Venda.Motivo_da_Isencao = Motivo_da_Isencao
        Else
            Venda.Motivo_da_Isencao = ""
        End If

        ' One day of term puts the due date the day after today.
        Venda.DataPrazoFinalDivida = Venda.DataVenda.AddDays(Venda.Prazo_em_dias)

        Venda.Valor_Total_Com_imposto = Venda.Valor_Total_Sem_imposto + Venda.Valor_Total_IVA
        Venda.Valor_Desconto_Global = Venda.Valor_Desconto_Comercial + Venda.Valor_Desconto_Financeiro
        Venda.Valor_Liquido_Com_imposto = Venda.Valor_Total_Com_imposto - Venda.Valor_Desconto_Global
        Venda.Valor_Liquido_sem_imposto = Venda.Valor_Total_Sem_imposto - Venda.Valor_Desconto_Global

        Venda.Valor_Troco = Venda.Valor_Entregue - Venda.Valor_Liquido_Com_imposto
        Venda.Valor_JaLiquidado = Venda.Valor_Entregue - Venda.Valor_Troco


        Dim NumeroPorExtenso As New Torvalor.NumeroPorExtenso

        ' The sample builds the words from Valor_Total_Com_imposto, before discounts. With zero
        ' discounts this equals the net amount, 10500.
        Venda.Valor_Liquido_Extenso = NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA(Venda.Valor_Total_Com_imposto)


        Return Venda
    End Function
End Class
