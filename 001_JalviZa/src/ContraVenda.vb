' Creates, updates and reads credit notes stored in tb03ContraVendasMercadoria, one row per note
' keyed by CodigoContraVenda, each note rectifying an earlier VENDA or PS document. ADICIONAR runs
' the whole issuing path: it loads the origin document, inserts the header row and hands the items
' to ContraVendasDetalhes. It then gets the signed document code from ContraVendaVendasAGT and
' writes it back with ACTUALIZAR_CODIGO_E_4_DIGITOS, records the debt movement, and marks the
' origin as partly or totally rectified. Most other shared functions open their own OleDb
' connection from BUSCAR_STRING_DE_CONEXAO, run one statement with positional ? parameters and
' close it. The four row readers fill ContraVenda objects from the same 46-column list, so that
' list and the GetValue indexes must change together.
Imports System.Data.OleDb
Imports Torvalor

''' <summary>
''' Instances only carry the values of one row. The class declares no shared field, so the shared
''' functions keep no state between calls, and the database is the only thing they share.
''' </summary>
Public Class ContraVenda
    ''' <summary>
    ''' Sets these two amounts to zero explicitly. Every other property keeps its type default (0,
    ''' Nothing, False or Date.MinValue) until a reader assigns it.
    ''' </summary>
    Sub New()
        Valor_JaLiquidado = 0
        Valor_a_prazo = 0


    End Sub
    ''' <summary>
    ''' Each reader sets this to 1 instead of reading Numeracao, so it does not tell rows apart.
    ''' Codigo_Venda is the value that identifies the note.
    ''' </summary>
    Property Numero_venda As Integer
    ''' <summary>
    ''' Receives CodigoContraVenda, the column that the updates, the delete and the single-row
    ''' lookups filter on. ADICIONAR builds it as "00" plus the numbering (for example "0057"), or
    ''' "0" for the default note.
    ''' </summary>
    Property Codigo_Venda As String
    Property Codigo_Cliente As String
    Property Nome_Cliente As String
    Property DataVenda As Date
    Property DataDocOrigem As Date
    Property DataUltimaModificacao As Date
    Property Username As String
    Property UsernameUltimaModificacao As String
    Property AnoEconomico As Integer
    ''' <summary>
    ''' Filled from the ValorVenda column. It is also the amount passed to
    ''' CONVERTER_PARA_EXTENSO_AOA to fill Valor_Liquido_Extenso.
    ''' </summary>
    Property Valor_Total_Com_imposto As Double
    Property Valor_Liquido As Double
    Property Valor_Liquido_Extenso As String
    Property Valor_Entregue As Double
    Property Valor_Troco As Double
    Property Valor_Desconto_Comercial As Double
    Property Valor_Desconto_Financeiro As Double
    Property Valor_JaLiquidado As Double
    ''' <summary>
    ''' Receives ValorCliente, the part of the note left on the client's account.
    ''' </summary>
    Property Valor_a_prazo As Double
    Property Valor_a_caixa As Double
    Property Valor_a_banco As Double
    Property Data_de_entrega_da_mercadoria As Date
    Property Foi_Confirmada As Boolean
    Property Valor_Total_sem_imposto As Double
    Property Valor_Adiantado_na_encomenda As Double
    ''' <summary>
    ''' Receives the ImpostoDeConsumo column, which ADICIONAR fills from its IVA50 argument.
    ''' </summary>
    Property Valor_Total_IVA As Double
    Property Prazo_em_dias As Integer
    Property Numero_de_prestacoes As Integer
    Property Taxa_de_Juros As Double
    Property Valor_adiantado As Double
    Property Hora_Venda As Integer
    Property Minuto_Venda As Integer
    Property CMV As Double
    ''' <summary>
    ''' Receives CodigoDoDocumentoNoSaft. That column holds "Vazio" right after the insert, until
    ''' ACTUALIZAR_CODIGO_E_4_DIGITOS writes the signed code or the "NC &lt;year&gt;/0" text of the
    ''' default note.
    ''' </summary>
    Property NumeroDaFacturaAGT As String
    Property ValorTributavel As Double
    Property NifDoCliente As String
    Property TelefoneDoCliente As String
    Property Estado_do_documento As String
    Property Lancado_na_tesouraria As Boolean
    Property Lancado_na_Contabilidade As Boolean
    Property Codigo_Encomenda As String
    Property Motivo_da_modificacao As String
    Property Codigo_de_barras As String
    Property segundo As Integer
    Property Tipo_de_documento As String
    ''' <summary>
    ''' Receives ValorAindaNaoLiquidado, the amount that DIMINUIR_VALOR_RESIDUAL lowers payment by
    ''' payment.
    ''' </summary>
    Property Valor_Residual As Double
    Property Quatro_digitos_da_assinatura As String
    Property OrigemDoDocumento As String
    Property TipoDeNota As String
    Property CodigoMoeda As String
    Property TaxaMoeda As Double
    Property ValorMoedaExtrangeira As Double
    ''' <summary>
    ''' Declared without As, so the type is Object and it can hold any value, including DBNull. No
    ''' reader in this class assigns it.
    ''' </summary>
    Property AcordoXML
    Property MotivoDaEmissao As String
    ''' <summary>
    ''' Object-typed, so the readers can assign the OrderReferencesAGT column to it even when that
    ''' column is Null. The String, number, Boolean and Date properties would throw
    ''' InvalidCastException on DBNull.
    ''' </summary>
    Property ReferenciasAoDocumentoAGT1
    ''' <summary>
    ''' Object-typed like the one above. The readers put the ReferencesAGT column (the XML list of
    ''' origin number and emission reason) here.
    ''' </summary>
    Property ReferenciasAGT1


    '________________________________'
    'ADICIONAR NOVO'
    '______________________________'
    Public Shared Function ADICIONAR(ByVal CodigoActividade50 As String, CodigoCaixa50 As String,
                                     ByVal CodigoCaixaInd50 As String,
                                     Ano_Economico50 As Integer,
                                     Valor50 As Double, Val_Tributavel50 As Double,
                                     Val_Caixa50 As Double, Val_Banco50 As Double, Val_Cliente50 As Double,
                                     AcordoXML50 As String,
                                     Desc_Comercial50 As Double, Desc_Financeiro50 As Double, MVC50 As Double,
                                     IVA50 As Double, Origem_P_ou_M_ou_I50 As String, User50 As String,
                                     UsuarioMemo50 As String, NomeCompletoDoUsuario50 As String,
                                     CodigoVendaOrigem50 As String,
                                     Usar_assinatura_Digital50 As Boolean,
                                     SerieAutomatica50 As String, SerieManual50 As String,
                                     MotivoDaEmissao50 As String,
                                     FormaPagmto50 As String, ByVal Debito50 As Double, Credito50 As Double,
                                     Cae50 As String,
                                     Tipo_de_Nota50 As String,
                                     mostrarSms50 As Boolean,
                                     EstamosEmTeste50 As Boolean,
                                     Nsabi_Yeto80 As String) As String

        'FAT - FATURA / PS - Pedido de saida / VENDA - Venda de mercadoria
        If CodigoActividade50 = "VENDA" Or CodigoActividade50 = "PS" Then

            '_________________________________________________
            'BASEADO NA CONTRAVENDA RECTIFICATIVA
            '________________________________________________
            Dim Vendaantiga As VendaAntiga

            ' ADICIONAR goes ahead only for the activities VENDA and PS. Any other value shows a
            ' message and returns "" without touching the database. This first VendaAntiga object
            ' is replaced below by the record that VendaCompartilhada loads, so only that loaded
            ' record feeds the note.
            Vendaantiga = New VendaAntiga(BUSCAR_STRING_DE_CONEXAO())

            '6º ETAPA:
            'BUSCAREMOS O CODIGO DA NOTA DE CREDITO
            Dim Existe_Contra_Venda_Padrao As Boolean = False
            '20/07/2022


            Dim Novo_numero_da_contra_venda = Buscas.BUSCAR_NOVA_NUMERACAO(BUSCAR_STRING_DE_CONEXAO(),
                                                                               "tb03ContraVendasMercadoria",
                                                                               "Numeracao")
            ' The internal code is the numbering with "00" in front. For example, numbering 57
            ' gives "0057" and 123 gives "00123". The same text is stored as CodigoContraVenda and
            ' as CodigoDeBarrasDaVenda, and it is the key every later update in this method uses.
            Dim Novo_codigo_da_contra_venda = "00" & Novo_numero_da_contra_venda

            ' An origin code of "0" marks the default note. Its code becomes "0" while Numeracao
            ' still gets the new number, VendaPadrao is stored as True, and the signing step below
            ' is replaced by fixed values. EXISTE_CONTRA_VENDA_PADRAO looks for exactly this code.
            If (CodigoVendaOrigem50 = "0") Then
                Existe_Contra_Venda_Padrao = True
                Novo_codigo_da_contra_venda = "0"
            End If
            '25/07/2022

            'NA NOTA DE CREDITO NAO PODEREMOS RESERVAR MERCADORIA PORQUE
            'VAMOS FICAR COM O PRODUTO DE VOLTA

            '7º ETAPA:
            Dim ObjEndereco = New EnderecoAGT

            'BUSCAREMOS A VENDA DE ORIGEM
            Vendaantiga = New VendaAntiga(BUSCAR_STRING_DE_CONEXAO())
            ' The activity given here decides how VendaCompartilhada finds the origin. The same
            ' object is used again at the end to write the rectification state onto that origin,
            ' so both steps act on the same kind of document.
            Dim ObjVendaCompartilhada As New VendaCompartilhada(BUSCAR_STRING_DE_CONEXAO(), CodigoActividade50)
            ' The client code, name, NIF, phone, the three address XML values, currency, exchange
            ' rate, origin date and the origin's signed number are all copied from this record,
            ' not taken from the arguments. A wrong CodigoVendaOrigem50 therefore carries another
            ' client into the note.
            Vendaantiga = ObjVendaCompartilhada.BUSCAR_UMA_VENDA_OU_UMA_PS(CodigoVendaOrigem50)

            Dim ExisteItem As Boolean = False
            Dim ExisteNenhumItem As Boolean = False
            ' Val_Cliente50 is stored twice in the row: as ValorCliente and as
            ' ValorAindaNaoLiquidado, the residual that DIMINUIR_VALOR_RESIDUAL later reduces.
            Dim Valor_a_prazo1 As Double = Val_Cliente50


            '19º ETAPA BUSCAR O NUMERO, A SERIE DO DOCUMENTO A SER ENVIADO, DIA E HORA
            Dim DiaEconomico As Date
            Dim Valor_Do_Cambio As Double
            Dim Codigo_Do_Moeda As String
            Dim CodigoHash As String
            Dim CodigoIVA As String
            Dim DataDaEntrega As Date
            Dim HoravendaXML As String
            Dim MesEconomico As Integer
            Dim LinhaDaTabela As Integer
            Dim SegundoDaVenda As String
            Dim LiquidoComImposto, Desconto_Comercial, IVA As Double
            Dim caractere_de_formatacao As String
            Dim DataEnvioDaMercadoria As Date
            Dim OrderReferencesAGT As Boolean
            Dim ReferencesAGT
            Dim ReferenciasAoDocumentoAGT As List(Of ReferenciaAoDocumentosAGT)
            Dim ReferenciaAoDocumentoAGT1 As ReferenciaAoDocumentosAGT
            Dim ReferenciasAoDocumentoAGT1
            Dim ListaDeReferenciasAGT As List(Of ReferenciasAGT)
            Dim ReferenciaAGT1 As ReferenciasAGT
            Dim ReferenciasAGT1

            ' DiaEconomico ends up in DataEnvioDaMercadoria. The currency code and exchange rate
            ' of the note are those of the origin, so a note on a foreign-currency document keeps
            ' that document's rate.
            DiaEconomico = Now.Date()
            Valor_Do_Cambio = Vendaantiga.TaxaMoeda
            Codigo_Do_Moeda = Vendaantiga.CodigoMoeda

            ' Stored in QuatroDigitosDoHash only at insert time. ACTUALIZAR_CODIGO_E_4_DIGITOS
            ' overwrites it with the four characters from signing, or with "1234" for the default
            ' note.
            CodigoHash = "uh5j"
            ' This text fills the MotivoDaIsencao column of the new row.
            CodigoIVA = "IVA"

            ' "NC" is written to TipoDeEmissao and passed to ADICIONAR_VENDA as the document type.
            ' The same letters are sent as tipo_n to the debt record.
            Dim Tipo_de_documento_na_venda As String = "NC"
            'NC- NOTA DE CREDITO

            '20/07/2022

            DataDaEntrega = Now.Date

            ' Converting Now.Date to text gives the current culture's date followed by a zero
            ' time. Left keeps ten characters, which for a "dd/MM/yyyy" style culture is exactly
            ' the date part. The converter then adds the current hour, minute and second to it.
            Dim DataDocOrigem As String = Left(Now.Date, 10)
            ' HoravendaXML is what the insert writes to DataDaUltimaModificacao.
            HoravendaXML = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(DataDocOrigem, Now.Hour,
                                                                                   Now.Minute,
                                                                                   Now.Second
                                                                                   )
            ' MesEconomico and LinhaDaTabela (0) are used only as arguments to ADICIONAR_VENDA.
            MesEconomico = Now.Month
            LinhaDaTabela = 0
            SegundoDaVenda = ""

            LiquidoComImposto = Vendaantiga.Valor_Total_sem_imposto
            Desconto_Comercial = Vendaantiga.Valor_Desconto_Comercial
            IVA = Vendaantiga.Valor_Total_IVA

            ' This string is only passed on to ADICIONAR_VENDA as its formatting-character
            ' argument.
            caractere_de_formatacao = "xxxxxxxxxxxxxxxxxxxxxxxxxxx"

            '09/06/2020
            DataEnvioDaMercadoria = Now
            ' These two values go only to ADICIONAR_VENDA. The row's OrderReferencesAGT and
            ' ReferencesAGT columns receive the two XML lists built below instead.
            OrderReferencesAGT = False
            ReferencesAGT = "Vazio"
            Dim tempo As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)

            ' Builds a one-entry list pointing at the origin's signed number and date. It is then
            ' serialised by CRIAR_LISTA_DE_REFERENCIAS_XML; the result is both stored in
            ' OrderReferencesAGT and passed to ADICIONAR_VENDA.
            ReferenciasAoDocumentoAGT = New List(Of ReferenciaAoDocumentosAGT)
            ReferenciaAoDocumentoAGT1 = New ReferenciaAoDocumentosAGT
            ReferenciaAoDocumentoAGT1.NumeroDocumentoOrigemAGT = Vendaantiga.NumeroDaFacturaAGT
            ReferenciaAoDocumentoAGT1.DataDoDocumentoOrigemAGT = Vendaantiga.DataVenda
            ReferenciasAoDocumentoAGT.Add(ReferenciaAoDocumentoAGT1)
            ReferenciasAoDocumentoAGT1 = ReferenciaAoDocumentosAGT.CRIAR_LISTA_DE_REFERENCIAS_XML(ReferenciasAoDocumentoAGT)

            ' A second one-entry list pairs the origin's signed number with the emission reason
            ' given by the caller. Its XML goes to the ReferencesAGT column and to
            ' ADICIONAR_VENDA.
            ListaDeReferenciasAGT = New List(Of ReferenciasAGT)
            ReferenciaAGT1 = New ReferenciasAGT
            ReferenciaAGT1.NumeroDocumentoOrigemAGT = Vendaantiga.NumeroDaFacturaAGT
            ReferenciaAGT1.MotivoDaEmissaoAGT = MotivoDaEmissao50
            ListaDeReferenciasAGT.Add(ReferenciaAGT1)
            ReferenciasAGT1 = ReferenciasAGT.CRIAR_LISTA_DE_REFERENCIAS_XML(ListaDeReferenciasAGT)

            'NOTA SE NOSSA:"NC"
            'TIPO DO DOCUMENTO :"Reserva"
            'ESTADO DO DOCUMNETO: "Registo inicial"
            Dim TipoDeReservaNota As String = "N"
            ' In the insert, TipoDeReservaNota ("N") fills EstadoDoDocumento and this text fills
            ' MotivoDaAlteracaoDoEstado. ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A later
            ' replaces the state with "A".
            Dim EstadoDoDocumento As String = "Registo inicial da Nota"

            Dim Conexao1 As New OleDbConnection
            Dim Comando1 As New OleDbCommand

            Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            Conexao1.Open()


            'CODIGO DA VENDA
            Dim Codigo_nossa_venda_Credito = "Numeracao, CodigoContraVenda, CodigoCaixa, CodigoCliente,"
            'DADOS DO CLIENTE
            Dim NomeDoCliente = "NomeCliente, ValorVenda, ValorTributaval, DataRegistoDiario,"
            'PRAZO EM DIAS ,USERNAME DO UTILZADOR
            Dim Dados_inicais = "PrazoEmDias, Username, ValorCliente, ValorCaixa,"
            'VALOR LIQUIDADO, DESCONTO
            Dim tipo_de_pagamento = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico,"
            'PRESTACOES
            Dim restante_dados = "ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes, Confirmada,"
            ' Each column fragment ends with a comma, and the fragments are joined in a fixed
            ' order further down. A column added here needs its value inserted at the same
            ' position in the FINAL fragments.
            Dim dados_de_prima_lista = "CMV, ImpostoDeConsumo, Hora, Minuto,"
            'ESTADO DO DOCUMENTO
            Dim dados_adicionais = "EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
            'VALORES ADIANTADOS MOTIVO DA ALTERACAO E DATA
            Dim dados_extras = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador,"
            'CODIGO DE BARRAS E VALOR AINDA NAO LIQUIDADO DA FACTURA
            Dim dados_extras2 = "CodigoDeBarrasDaVenda, Segundo, TipoDeEmissao, ValorAindaNaoLiquidado,"
            'NIF DO CLIENTE 
            Dim dados_extras3 = "NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador ,"
            'DADOS AGT
            Dim dados_extras4 = "MotivoDaIsencao, QuatroDigitosDoHash, " &
                            "DataEnvioDaMercadoria, FormasDePagamento," &
                "DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente," &
                "OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, AcordosXML,"

            ' This last fragment has no trailing comma. Joined as Motivo1, motivo and Motivo3, the
            ' fragments name 62 columns, and the FINAL fragments supply 62 values in the same
            ' order.
            Dim dados_extras7 = "CodigoVendaOrigem, CodigoVendaOrigemAGT, MotivoDaEmissao, OrderReferencesAGT, " &
                            "ReferencesAGT, TipoDeNota, DataDocumentoOrigem, VendaPadrao, UsuarioMesmo, CodigoCaixaIndividual"

            ' Despite its name, this "Vazio" lands in CodigoDoDocumentoNoSaft. The matching value
            ' in FINAL12 sits between the NIF/phone parameters and NomeCompletoDoUtilizador.
            Dim Motivo_inicial_da_alteracao_do_estado = "Vazio"

            'data:03/02/2020
            Dim dados_do_clientes21 = Vendaantiga.Codigo_Cliente
            ' "0" becomes TaxaJuros and "1" becomes NumeroDePrestacoes. The "0" is also passed to
            ' ADICIONAR122 among the debt arguments.
            Dim dados_do_clientes20 As String = 0
            Dim Dadosclientes2 As String = 1

            Dim dados_do_clientes3 = Vendaantiga.TelefoneDoCliente

            Dim E = Vendaantiga.EnderecoDeCargaXML
            Dim D = Vendaantiga.EnderecoDeDescargaXML

            Dim G = Vendaantiga.MoradaDoClienteXML

            'DADOS AGT
            Dim NumeroFacturaOrigem = Vendaantiga.NumeroDaFacturaAGT
            Dim NifDoCliente = Vendaantiga.NifDoCliente

            ' Numeracao is written unquoted and the code quoted. The two ? marks bind CodigoCaixa
            ' and CodigoCliente from the first two parameters added below.
            Dim FINAL1 = Novo_numero_da_contra_venda & ", '" & Novo_codigo_da_contra_venda & "', " &
            "?, ?,"

            ' NomeCliente is a parameter. ValorVenda, ValorTributaval and DataRegistoDiario are
            ' concatenated as quoted text, so the Double and Date values appear in the current
            ' culture's number and date format.
            Dim FINAL2 = "?,'" & Valor50 & "', '" &
             Val_Tributavel50 & "', '" &
             DataDaEntrega & "',"

            '31/01/2022
            Dim FINAL3 = "0,?,'" & Val_Cliente50 & "', '" &
                 Val_Caixa50 & "', "

            ' ValorBanco and both discounts are quoted text. AnoEconomico is written as a bare
            ' integer.
            Dim FINAL5 = "'" & Val_Banco50 & "', '" & Desc_Comercial50 & "', '" & Desc_Financeiro50 & "'," & Ano_Economico50 & ","

            ' ValorLiquidoEntregue repeats Valor50. Confirmada is written as the literal True, so
            ' a new note never shows up in the lookups that filter on Confirmada = False.
            Dim FINAL6 = "'" & Valor50 & "', '" & dados_do_clientes20 & "', " & Dadosclientes2 & ", " & True & ","

            ' CMV and ImpostoDeConsumo come from MVC50 and IVA50. Hora and Minuto are read from
            ' the clock at this point, separately from the seconds taken in FINAL11.
            Dim FINAL7 = "'" & MVC50 & "', '" & IVA50 & "', " & Now.Hour & ", " & Now.Minute & ","

            ' Fills EstadoDoDocumento with "N". The two False flags fill LancadaNaTesouraria and
            ' LancadaNaContabilidade, and CodigoEncomenda gets '0'. Booleans concatenate as the
            ' words True or False.
            Dim FINAL9 = "'" & TipoDeReservaNota & "', " & ExisteItem & ", " & ExisteNenhumItem & ", '0',"

            ' Fills ValorAdiantado with '0', DataDaUltimaModificacao with the full timestamp,
            ' MotivoDaAlteracaoDoEstado with the initial-state text, and UsernameDoModificador
            ' through a parameter.
            Dim FINAL10 = "'0', '" & HoravendaXML & "', '" & EstadoDoDocumento & "',?, "
            ' Fills the barcode with the internal code, Segundo with the current second,
            ' TipoDeEmissao with "NC", and ValorAindaNaoLiquidado with Val_Cliente50.
            Dim FINAL11 = "'" & Novo_codigo_da_contra_venda & "', " & Now.Second & ", '" & Tipo_de_documento_na_venda & "', '" & Valor_a_prazo1 & "',"
            Dim FINAL12 = "?, ?, '" & Motivo_inicial_da_alteracao_do_estado & "', ?,"

            ' Fills MotivoDaIsencao, QuatroDigitosDoHash and DataEnvioDaMercadoria.
            ' FormasDePagamento is the next parameter.
            Dim FINAL13 = "'" & CodigoIVA & "', '" & CodigoHash & "', '" &
                        DiaEconomico & "', ?,"
            ' DataDaEntrega is literal text. The three ? marks carry the origin's load address,
            ' unload address and client address XML.
            Dim FINAL14 = "'" & DataDaEntrega & "', ?, ?, ?,"

            ' OrigemDoDocumento and CodigoMoeda are parameters, TaxaDeCambio is quoted text of the
            ' origin's rate, and AcordosXML is a parameter.
            Dim FINAL15 = "?, ?, '" &
                            Valor_Do_Cambio & "', ?,"

            ' Six parameters cover CodigoVendaOrigem through TipoDeNota. The origin's sale date
            ' and the default-note flag are literals, and the final two ? marks take UsuarioMesmo
            ' and CodigoCaixaIndividual.
            Dim FINAL16 = "?, ?, ?, ?, ?, ?, '" & Vendaantiga.DataVenda & "', " & Existe_Contra_Venda_Padrao & ", ?, ?"


            Dim motivo = Dados_inicais & tipo_de_pagamento & restante_dados & dados_de_prima_lista & dados_adicionais
            Dim Motivo3 = dados_extras & dados_extras2 & dados_extras3 & dados_extras4 & dados_extras7

            Dim Motivo1 = Codigo_nossa_venda_Credito & NomeDoCliente

            ' The value fragments are joined in the same order as the column fragments. Moving any
            ' FINAL piece shifts every later value into the wrong column.
            Dim Motivo2 = FINAL1 & FINAL2 & FINAL3 & FINAL5 & FINAL6 & FINAL7 & FINAL9 & FINAL10 & FINAL11 & FINAL12 & FINAL13 & FINAL14 & FINAL15 & FINAL16


            Dim motivo4 = Motivo1 & motivo & Motivo3
            Dim SqlIniciar As String


            SqlIniciar = "INSERT INTO tb03ContraVendasMercadoria (" & motivo4 & ") " &
            "VALUES (" & Motivo2 & ")"

            Comando1.CommandText = SqlIniciar
            Comando1.CommandType = CommandType.Text
            Comando1.Connection = Conexao1
            ' OleDb ignores the "?" names and binds parameters only by position. These 23
            ' additions must follow the order of the ? marks in Motivo2, from CodigoCaixa through
            ' CodigoCaixaIndividual. Appending "" turns each value into a String and Nothing into
            ' an empty string, so each text column receives text.
            Comando1.Parameters.AddWithValue("?", CodigoCaixa50 & "")
            Comando1.Parameters.AddWithValue("?", dados_do_clientes21 & "")
            Comando1.Parameters.AddWithValue("?", Vendaantiga.Nome_Cliente & "")
            Comando1.Parameters.AddWithValue("?", User50 & "")
            Comando1.Parameters.AddWithValue("?", User50 & "")
            Comando1.Parameters.AddWithValue("?", NifDoCliente & "")
            Comando1.Parameters.AddWithValue("?", dados_do_clientes3 & "")
            Comando1.Parameters.AddWithValue("?", NomeCompletoDoUsuario50 & "")
            Comando1.Parameters.AddWithValue("?", FormaPagmto50 & "")
            Comando1.Parameters.AddWithValue("?", E & "")
            Comando1.Parameters.AddWithValue("?", D & "")
            Comando1.Parameters.AddWithValue("?", G & "")
            Comando1.Parameters.AddWithValue("?", Origem_P_ou_M_ou_I50 & "")
            Comando1.Parameters.AddWithValue("?", Codigo_Do_Moeda & "")
            Comando1.Parameters.AddWithValue("?", AcordoXML50 & "")
            Comando1.Parameters.AddWithValue("?", CodigoVendaOrigem50 & "")
            Comando1.Parameters.AddWithValue("?", NumeroFacturaOrigem & "")
            Comando1.Parameters.AddWithValue("?", MotivoDaEmissao50 & "")
            Comando1.Parameters.AddWithValue("?", ReferenciasAoDocumentoAGT1 & "")
            Comando1.Parameters.AddWithValue("?", ReferenciasAGT1 & "")
            Comando1.Parameters.AddWithValue("?", Tipo_de_Nota50 & "")
            Comando1.Parameters.AddWithValue("?", UsuarioMemo50 & "")
            Comando1.Parameters.AddWithValue("?", CodigoCaixaInd50 & "")
            ' The Finally closes the connection even if the insert throws. The exception still
            ' leaves ADICIONAR at that point, so no items, signature, debt or rectification state
            ' are written for a failed header.
            Try
                Dim Leitor1 = Comando1.ExecuteReader
            Finally
                Conexao1.Close()
            End Try

            '23/08/202
            Dim ObjVendasDetalhes2 As New ContraVendaVendasAGT(BUSCAR_STRING_DE_CONEXAO)
            ' The detail rows are created after the header insert. They receive the new internal
            ' code and the origin code, so they point at the note that was just inserted.
            ContraVendasDetalhes.ADICIONAR_TODOS_ITENS1(CodigoActividade50, Novo_codigo_da_contra_venda, CodigoVendaOrigem50, UsuarioMemo50)

            '21/01/2023

            'INICIO DE LANCAMENTO CONTABILISTICO
            Dim EnfimFP As Object = ModoPgmtoConverterFE.DE_TEXTO_JALNEVAN_PARA_TEXTO_XML_AGT(FormaPagmto50, DataDaEntrega)
            '22/01/2023
            Dim CodigoDoDocumentoAGT = Novo_codigo_da_contra_venda

            ' A normal note is signed through ContraVendaVendasAGT. The default note (origin "0")
            ' skips signing and gets fixed values instead.
            If Existe_Contra_Venda_Padrao = False Then
                Dim EnfimLanV As PreAssinatura
                ' Returns a PreAssinatura whose Codigo_do_documentoAgt and Quatro_caracteres are
                ' written back to the header just below. The two XML lists, amounts and addresses
                ' passed here are the same ones stored in the row.
                EnfimLanV = ObjVendasDetalhes2.ADICIONAR_VENDA(User50, UsuarioMemo50, Ano_Economico50, MesEconomico,
                                                               Tipo_de_documento_na_venda,
                                                               LinhaDaTabela, SerieAutomatica50, SerieManual50, Cae50,
                                                               Novo_codigo_da_contra_venda, DataDaEntrega, Now,
                                                               dados_do_clientes21, E, D, Valor50, Desc_Comercial50,
                                                               IVA50, Debito50, Credito50, DataDaEntrega, EnfimFP,
                                                               Origem_P_ou_M_ou_I50,
                                                               caractere_de_formatacao,
                                                               DataEnvioDaMercadoria, User50, OrderReferencesAGT,
                                                               ReferencesAGT, AcordoXML50, Usar_assinatura_Digital50,
                                                               ReferenciasAoDocumentoAGT1, ReferenciasAGT1, Nsabi_Yeto80)

                ' Updates the row by its internal code, so it depends on the insert above having
                ' created that row. The Boolean result is not checked here.
                ACTUALIZAR_CODIGO_E_4_DIGITOS(Novo_codigo_da_contra_venda,
                                              EnfimLanV.Codigo_do_documentoAgt, EnfimLanV.Quatro_caracteres)

                ' From here on the signed code replaces the internal one in the debt description.
                CodigoDoDocumentoAGT = EnfimLanV.Codigo_do_documentoAgt
            Else
                ' The default note is given "NC ", the current year, "/0" as its signed code, and
                ' "1234" as its four digits. CodigoDoDocumentoAGT stays "0", so the debt text
                ' reads "[Nº 0]".
                Dim NC_ENfim = "NC " & Now.Year & "/" & "0"
                ACTUALIZAR_CODIGO_E_4_DIGITOS(Novo_codigo_da_contra_venda,
                                             NC_ENfim, "1234")

                CodigoDoDocumentoAGT = Novo_codigo_da_contra_venda

            End If

            'BASTA CONSUMIR JA A FUNCAO QUE EXISTE PARA INSERIR MOVIMENTOS TESOURARIOS
            'E PASSA A NOSSA NOTA DE CREDITO COMO ARGUMENTO

            Dim ObjDividas = New KilapiRecebido222(BUSCAR_STRING_DE_CONEXAO())
            Dim tipo_n = "NC" 'NC = NOTA DE CREDITO
            Dim Ultimo_numero_dodeclaracao_recebido = 0
            ' With signed code X the text becomes "Pela emissão de nota de crédito [Nº X]". It is
            ' handed to ADICIONAR122 together with the client code, Valor50 and the "NC" type.
            Dim Motivo_da_modificacao_da_contra_venda = "Pela emissão de nota de crédito" &
                                                                            " [" & "Nº " & CodigoDoDocumentoAGT & "]"
            ' ADICIONAR122 gets Valor50 as the amount and DataDaEntrega for both of its date
            ' arguments. A False result only triggers the message below; the note, its items and
            ' its signature stay recorded.
            Dim User_Actualizou_dados_feitos_sobre_dividas = ObjDividas.ADICIONAR122(CodigoCaixaInd50, Motivo_da_modificacao_da_contra_venda, tipo_n,
                                                                                dados_do_clientes21, Valor50, dados_do_clientes20, Ultimo_numero_dodeclaracao_recebido, DataDaEntrega, DataDaEntrega,
                                                                                CodigoDoDocumentoAGT, Ano_Economico50, User50, User50)
            '26/04/2021

            If User_Actualizou_dados_feitos_sobre_dividas = True Then
            Else
                MessageBox.Show("A dívida contraída não foi registada!")

            End If


            'SE A NOTA FOI A 100% NAO EXISTEM ITENS
            ' The activity picks the origin's detail table: goods for VENDA, services for PS.
            Dim ObjVendasDetalhes1 As VendasDetalhesCompartilhada
            ObjVendasDetalhes1 = New VendasDetalhesCompartilhada(BUSCAR_STRING_DE_CONEXAO, CodigoActividade50)

            Dim Existe As Boolean
            ' Asks whether the origin still has items that a note can cover. For example, an
            ' origin whose lines were all returned gives False, and the state becomes "T".
            Existe = ObjVendasDetalhes1.EXISTEM_ITENS_PARA_A_NOTA(CodigoVendaOrigem50)
            ' P means partly rectified and T means rectified in full. The same letter is sent for
            ' both state arguments of ACTUALIZAR_ESTADO_DE_RECTIFICACAO.
            Dim EstadoDeRectificacao = "P"

            If Existe = True Then
                EstadoDeRectificacao = "P" 'P- PARCIALMENTE
            Else
                EstadoDeRectificacao = "T" 'T= RECTIFICADO TOTALMENTE
            End If

            '20/07/2022

            Dim Estado_de_rectificacao_autalizado = ObjVendaCompartilhada.ACTUALIZAR_ESTADO_DE_RECTIFICACAO(CodigoVendaOrigem50, EstadoDeRectificacao, EstadoDeRectificacao)

            ' The success message appears only when EstamosEmTeste50 is True. The message saying
            ' the rectification state was not updated appears whatever that flag is.
            If Estado_de_rectificacao_autalizado = True Then
                If (EstamosEmTeste50) Then
                    Dim Notificaocao1 = "DOCUMENTO REGISTADO COM SUCESSO" & vbNewLine & ""

                    MessageBox.Show(Notificaocao1, "Notificação", MessageBoxButtons.OK,
                                                MessageBoxIcon.Information)
                End If
            Else
                Dim Notificaocao1 = "DOCUMENTO REGISTADO COM SUCESSO" & vbNewLine & "Mas o estado de rectificação da venda não foi actualizado"

                MessageBox.Show(Notificaocao1, "Notificação", MessageBoxButtons.OK,
                                            MessageBoxIcon.Information)
            End If

            ' Returns the internal code (for example "0057", or "0" for the default note), not the
            ' signed code. Callers that need the signed code read CodigoDoDocumentoNoSaft
            ' afterwards.
            Return Novo_codigo_da_contra_venda
        Else
            MessageBox.Show("A actividade é incorrecta. deve ser: VENDA ou PS")
            ' An empty string is the only result that signals the activity was rejected.
            Return ""
        End If

    End Function


    'ACTUALIZAR_CODIGO_DA_NOTA_DE_CREDITO
    '06/11/2022
    '22/01/2023
    Public Shared Function ACTUALIZAR_CODIGO_E_4_DIGITOS(ByVal CodigoContraVenda50 As String,
                                                         ByVal CodigoContraVendaAGT50 As String,
                                                         ByVal QuatroDigito50 As String) As Boolean
        ' Writes the signed document code and its four hash characters onto the note with the
        ' given internal code. ADICIONAR calls it right after the header insert. Parameters bind
        ' in SET-then-WHERE order: signed code, four digits, internal code.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Condicao1 = "CodigoDoDocumentoNoSaft = ?, " &
            "QuatroDigitosDoHash = ?"


        Dim SQL1 As String


        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & Condicao1 &
              " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", CodigoContraVendaAGT50 & "")
        Comando1.Parameters.AddWithValue("?", QuatroDigito50 & "")
        Comando1.Parameters.AddWithValue("?", CodigoContraVenda50 & "")
        ' For an UPDATE, ExecuteReader returns no rows, but RecordsAffected reports how many rows
        ' changed.
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        ' True only when exactly one row changed. A missing code gives 0, and a duplicated
        ' internal code updates every match but still returns False.
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    'EXISTE_CONTRA_VENDA_PADRAO()
    Public Shared Function EXISTE_CONTRA_VENDA_PADRAO() As Boolean
        ' Tells whether a default note, stored with CodigoContraVenda "0" by ADICIONAR, already
        ' exists.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Condicao1, QUERY1 As String

        Condicao1 = " WHERE CodigoContraVenda = '0'"

        QUERY1 = "SELECT COUNT(CodigoContraVenda) " &
                 "FROM tb03ContraVendasMercadoria" & Condicao1 & ""

        Comando1.CommandText = QUERY1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1

        Leitor1 = Comando1.ExecuteReader()
        ' COUNT returns exactly one row even on an empty table, so Read succeeds and a table
        ' without a default note yields 0 and False.
        Leitor1.Read()

        Dim Retorno1 As Integer
        Retorno1 = Leitor1.GetInt32(0)
        Conexao1.Close()

        '21/10/2022
        'DEVOLVE VERDADEIRO SE EXISTIR UMA CONTRA VENDA PADRAO
        If Retorno1 > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    'FUNCAO USADA PARA ACTUALIZAR OS CAMPOS DESTA TABELA NA CONFIRMACAO DA VENDA
    '25/10/2022
    '14/03/2023
    Public Shared Function CONFIRMAR_VENDA_ACTUALIZANDO_A1(ByVal Codigo_Caixa50 As String,
                                     CodigoCaixaInd50 As String,
                                     ByVal Codigo_do_no_saft50 As String, ByVal Codigo_Venda50 As String,
                                     ByVal Novo_codigo_do_Cliente50 As String, ByVal Apelido_do_Cliente50 As String,
                                     ByVal Valor_da_Venda50 As Double,
                                     ByVal Imposto_de_consumo50 As Double,
                                     ByVal Prazo_Pagamento50 As Integer, ByVal Valor_pago_no_Banco50 As Double,
                                     ByVal Valor_pago_na_Caixa50 As Double, ByVal Valor_a_pagar_a_Prazo50 As Double,
                                     ByVal Valor_Entregue50 As Double,
                                     ByVal Taxa_de_Juros50 As Double, ByVal Numero_de_prestacoes50 As Integer,
                                     ByVal CMV50 As Double,
                                     ByVal Desconto_Comercial50 As Double, ByVal Desconto_financeiro50 As Double,
                                     ByVal Tipo_de_Documento50 As String, ByVal Nif_Cli50 As String,
                                     Telef_Cli5 As String,
                                     ByVal Valor_Tributavel50 As Double,
                                     ByVal Quatro_digitos_da_Assinatura50 As String,
                                     ByVal Data_Envio50 As Date, ByVal Formas_de_pagamento50 As String,
                                     ByVal EnderecoDoClienteXML50 As String, OrigemDoDocumento_P_ou_M50 As String,
                                     ByVal Username50 As String, ByVal UsuarioMesmo50 As String,
                                     LancarTodaVenda50 As Boolean, cODIGOmOEDA50 As String,
                                     tAXACAMBIO50 As Double) As Boolean

        ' Fills the whole row with the final values when a note is confirmed: Confirmada becomes
        ' True, the state becomes "Normal", and the change reason becomes "Finalização da venda".
        ' Codigo_Venda50 selects the row and is the last parameter bound.
        Dim Condicao1 As String

        ' The timestamp written to DataDaUltimaModificacao. Hora, Minuto and Segundo below are
        ' read from the clock again, one by one.
        Dim tabelam1 As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date,
                                                                                            Now.Hour, Now.Minute,
                                                                                            Now.Second
                                                                                            )
        Dim Estado_do_documento = "Normal"
        Dim Motivo_da_modificacao_do_estado = "Finalização da venda"
        Dim Motivo_da_alteracao_da_Isencao_na_Anulacao = "Nenhum"

        Dim Hora = Now.Hour
        Dim minuto = Now.Minute
        Dim Segundo1 = Now.Second

        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        ' Client code and name are parameters. The amounts are concatenated as quoted text in the
        ' current culture, so 1500.5 appears as '1500.5' or '1500,5' depending on the decimal
        ' separator.
        Dim COndicao2 = "CodigoCliente = ?, " &
        "NomeCliente = ?, " &
        "ValorVenda = '" & Valor_da_Venda50 & "', " &
        "ValorTributaval = '" & Valor_Tributavel50 & "', " &
        "PrazoEmDias = " & Prazo_Pagamento50 & ","

        ' Valor_a_pagar_a_Prazo50 fills ValorCliente here and ValorAindaNaoLiquidado in condicao7.
        ' Confirming with 800 on credit therefore resets the residual to 800, whatever
        ' DIMINUIR_VALOR_RESIDUAL had subtracted before.
        Dim Condicao21 = "ValorCliente = '" & Valor_a_pagar_a_Prazo50 & "', " &
        "ValorCaixa = '" & Valor_pago_na_Caixa50 & "',"

        Dim Condicao22 = "ValorBanco = '" & Valor_pago_no_Banco50 & "', " &
        "DescontoComercial = '" & Desconto_Comercial50 & "', " &
        "DescontoFinanceiro = '" & Desconto_financeiro50 & "', " &
        "ValorLiquidoEntregue = '" & Valor_Entregue50 & "',"


        Dim condicao3 = "TaxaJuros = " & Taxa_de_Juros50 & ", " &
        "NumeroDePrestacoes = " & Numero_de_prestacoes50 & ", "
        ' Setting Confirmada to True removes the row from BUSCAR_VENDA_QUE_ESTA_ABERTA,
        ' buscar_codigo_da_venda_aberta and EXISTE_UMA_VENDA_NAO_CONCLUIDA.
        Dim condicao4 = "Confirmada = True, " &
        "CMV = '" & CMV50 & "', " &
        "ImpostoDeConsumo = '" & Imposto_de_consumo50 & "', " &
        "Hora = " & Hora & ","

        Dim condicao5 = "Minuto = " & minuto & ", " &
        "EstadoDoDocumento = '" & Estado_do_documento & "', " &
        "DataDaUltimaModificacao = '" & tabelam1 & "',"

        Dim condicao6 = "MotivoDaAlteracaoDoEstado = '" & Motivo_da_modificacao_do_estado & "', " &
        "UsernameDoModificador = ?,"

        Dim condicao7 = "Segundo = " & Segundo1 & ", " &
        "TipoDeEmissao = ?, " &
        "ValorAindaNaoLiquidado = '" & Valor_a_pagar_a_Prazo50 & "',"

        Dim condicao8 = "NifDoCliente = ?, " &
        "TelefoneDoCliente = ?,"

        'DADOS RESPEITANTES AO AGT
        Dim condicao9 = "CodigoDoDocumentoNoSaft = ?, " &
        "MotivoDaIsencao = '" & Motivo_da_alteracao_da_Isencao_na_Anulacao & "', " &
        "QuatroDigitosDoHash = ?, " &
        "DataEnvioDaMercadoria = '" & Data_Envio50 & "', " &
        "DataDaEntrega = '" & Data_Envio50 & "', " &
        "FormasDePagamento = ?, " &
        "EnderecoDeDescargaXML = ?, " &
        "MoradaDoCliente = ?, " &
        "OrigemDoDocumento = ?, " &
        "CodigoMoeda = ?, " &
        "TaxaDeCambio = '" & tAXACAMBIO50 & "'"

        ' In condicao9, Data_Envio50 fills both DataEnvioDaMercadoria and DataDaEntrega. The one
        ' EnderecoDoClienteXML50 value is bound twice, to EnderecoDeDescargaXML and to
        ' MoradaDoCliente, which is why it is added twice below.
        Condicao1 = COndicao2 & Condicao21 & Condicao22 & condicao3 & condicao4 & condicao5 & condicao6 & condicao7 &
            condicao8 & condicao9


        Dim SQL1 As String


        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & Condicao1 &
              " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        ' The 14 parameters follow the ? order of the joined SET text: client code, name,
        ' modifier, document type, NIF, phone, signed code, four digits, payment forms, two
        ' addresses, origin, currency, and finally the WHERE key.
        Comando1.Parameters.AddWithValue("?", Novo_codigo_do_Cliente50 & "")
        Comando1.Parameters.AddWithValue("?", Apelido_do_Cliente50 & "")
        Comando1.Parameters.AddWithValue("?", UsuarioMesmo50 & "")
        Comando1.Parameters.AddWithValue("?", Tipo_de_Documento50 & "")
        Comando1.Parameters.AddWithValue("?", Nif_Cli50 & "")
        Comando1.Parameters.AddWithValue("?", Telef_Cli5 & "")
        Comando1.Parameters.AddWithValue("?", Codigo_do_no_saft50 & "")
        Comando1.Parameters.AddWithValue("?", Quatro_digitos_da_Assinatura50 & "")
        Comando1.Parameters.AddWithValue("?", Formas_de_pagamento50 & "")
        Comando1.Parameters.AddWithValue("?", EnderecoDoClienteXML50 & "")
        Comando1.Parameters.AddWithValue("?", EnderecoDoClienteXML50 & "")
        Comando1.Parameters.AddWithValue("?", OrigemDoDocumento_P_ou_M50 & "")
        Comando1.Parameters.AddWithValue("?", cODIGOmOEDA50 & "")
        Comando1.Parameters.AddWithValue("?", Codigo_Venda50 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        ' The result reflects only whether the UPDATE touched exactly one row. Nothing after this
        ' point writes to the database.
        If Linhas = 1 Then


            Dim Tipo1 = "Venda"
            Dim NumeroDoPedido1 = Codigo_Venda50
            Dim CodigoDaVenda1 = Novo_codigo_do_Cliente50

            Dim Now_Data = Now.Date

            Dim descricao1 = "Venda de mercadoria"

            Dim ValorEntregueComToroco_Final = Valor_pago_na_Caixa50 + Valor_pago_no_Banco50


            If LancarTodaVenda50 = True And ValorEntregueComToroco_Final > 0 Then

            End If

            Return True

        Else
            Return False

        End If

    End Function

    'FUNCAO USADA PARA ACTUALIZAR OS ACORDOS XML
    'ESTA FUNCAO SO DEVERA SER CONSUMIDA SE OS ACORDOS XML EXISTIREM
    Public Shared Function ACTUALIZAR_ACORDOS_XML(ByVal CodigoVenda50 As String,
                                                  DescontoGlobal50 As Double, ByVal AcordosXML50 As String) As Boolean

        ' Writes the global discount into DescontoFinanceiro together with the XML agreements of
        ' the note. It returns True only when exactly one row matched the code.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        ' The discount is concatenated as quoted text. Only AcordosXML and the WHERE key are
        ' parameters, so the two AddWithValue calls must stay in that order.
        Dim Condicao1 = "DescontoFinanceiro = '" & DescontoGlobal50 & "', " &
            "AcordosXML = ?"

        Dim SQL1 As String


        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & Condicao1 &
                    " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", AcordosXML50 & "")
        Comando1.Parameters.AddWithValue("?", CodigoVenda50 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    'DEVOLVE O ACORDO XML QUE ESTA PENDURADO NESTA VENDA
    Public Shared Function BUSCAR_OS_ACORDOS_XML(ByVal Codigo_Venda50 As String)

        ' Declared without a return type, so the result is Object. A Null AcordosXML comes back as
        ' DBNull.Value rather than as Nothing or "".
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Query1 = "SELECT AcordosXML" &
         " FROM tb03ContraVendasMercadoria WHERE CodigoContraVenda = ?"

        Comando1.CommandText = Query1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda50 & "")

        Leitor1 = Comando1.ExecuteReader()
        ' The result of Read is not tested. When no row has this code, the GetValue below throws
        ' InvalidOperationException.
        Leitor1.Read()

        Dim Retorno1 = Leitor1.GetValue(0)
        Conexao1.Close()

        Return (Retorno1)

    End Function


    'DIMINUIR O VALOR AINDA NAO LIQUIDADO DA CONTRA VENDA
    Public Shared Function DIMINUIR_VALOR_RESIDUAL(ByVal Codigo_Venda0 As String,
                ByVal Valor_pago_agora50 As Double) As Boolean

        ' Subtracts a payment from the residual of one note in a single UPDATE. For example, a
        ' residual of 1000 and a payment of 250 leave 750. A second call with 250 leaves 500, and
        ' nothing stops the value going below zero.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        ' The payment is concatenated as quoted text in the current culture's number format, and
        ' the database subtracts it from the stored number.
        Dim Condicao1 = "ValorAindaNaoLiquidado = " &
        "ValorAindaNaoLiquidado - '" & Valor_pago_agora50 & "'"


        Dim SQL1 As String


        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & Condicao1 &
              " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda0 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    '27/09/2022
    'ASSINALA A CONTRA VENDA COMO ANULADA (A) COM O MOTIVO DA ANULACAO
    Public Shared Function ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A(ByVal Codigo_Venda50 As String,
                                                                       Motivo50 As String) As Boolean

        ' Marks a note as cancelled by setting EstadoDoDocumento to "A" and storing the reason.
        ' The reason and the code bind in that order.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Condicao1 = "EstadoDoDocumento = 'A', " &
            "MotivoDaAlteracaoDoEstado = ?"

        Dim SQL1 As String


        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & Condicao1 &
              " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Motivo50 & "")
        Comando1.Parameters.AddWithValue("?", Codigo_Venda50 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Shared Function ANULAR_COMPLETAMENTA_A_NOTA_DE_CREDITO(ByVal Codigo_Venda50 As String,
                                                       CodigoAGT50 As String,
                                                       Motivo50 As String,
                                                       Username50 As String,
                                                       UsuarioMesmo50 As String,
                                                       Controlar_venda50 As String) As Boolean

    End Function


    '16/08/2022
    Public Shared Function ACTUALIZAR_SO_O_DESCONTO_e_o_Imposto_de_Consumo(Codigo_Venda50 As String,
                                        Desconto50 As Double,
                                        Imposto_de_consumo50 As Double) As Boolean

    End Function


    'ACTUALIZAR APENAS O DESCONTO FINANCEIRO
    'NA TABELA CONTRAVENDAS_DE_MERCADORIA
    '17/08/2022
    '22/11/2022
    Public Shared Function ACTUALIZAR_SO_O_DESCONTO_FINANCEIRO(ByVal Codigo_Venda50 As String,
                        ByVal Desconto50 As Double) As Boolean
        ' Replaces only DescontoFinanceiro on the matching note, leaving AcordosXML untouched,
        ' unlike ACTUALIZAR_ACORDOS_XML.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader


        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()


        Dim COndicao1 As String

        COndicao1 = "DescontoFinanceiro = '" & Desconto50 & "'"

        Dim SQL1 As String


        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & COndicao1 &
              " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda50 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    'ACTUALIZAR UM ENDERECO XML (DE CARGA OU DE DESCARGA)
    '02/08/2022
    Public Shared Function ACTUALIZAR_UM_ENDERECO_XML(ByVal NomeDoCampo50 As String,
                                                      ByVal IdVenda50 As String, ByVal Endereco_do_Cliente0 As String) As Boolean


        ' Updates one column chosen by the caller, for example EnderecoDeCargaXML or
        ' EnderecoDeDescargaXML. The address and the note code are the two parameters.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()


        Dim COndicao1 As String


        ' A column name cannot be an OleDb parameter, so NomeDoCampo50 is placed into the SQL text
        ' as given and must be an existing column of tb03ContraVendasMercadoria.
        COndicao1 = NomeDoCampo50 & " = ?"

        Dim SQL1 As String

        SQL1 = "UPDATE tb03ContraVendasMercadoria SET " & COndicao1 &
            " WHERE CodigoContraVenda = ?"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Endereco_do_Cliente0 & "")
        Comando1.Parameters.AddWithValue("?", IdVenda50 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer
        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    'NAO PODEMOS ELIMINAR VENDAS
    'CASO SAIA SEM INSERIR NENHUM PRODUTO, DEVEREMOS ELIMINAR A VENDA
    Public Shared Function EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA(ByVal Codigo_Venda50 As String) As Boolean


        ' Deletes a note only while its ValorVenda is 0. A note that already has a value is kept,
        ' and the call returns False.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim SQL1 As String


        ' Both conditions must hold. True means exactly one zero-value row with this code was
        ' removed.
        SQL1 = "DELETE FROM tb03ContraVendasMercadoria" &
              " WHERE CodigoContraVenda = ? and ValorVenda = 0"

        Comando1.CommandText = SQL1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda50 & "")
        Leitor1 = Comando1.ExecuteReader
        Dim Linhas As Integer

        Linhas = Leitor1.RecordsAffected
        Conexao1.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False


        End If
    End Function

    '_____________________________________
    'BUSCAR UMA CONTRA VENDA POR CODIGO DA VENDA
    '_________________________________________

    Public Shared Function BUSCAR_UMA_VENDA1(ByVal Codigo_da_Venda50 As String) As ContraVenda

        ' Loads one note by its internal code into a new ContraVenda. The Try/Finally closes the
        ' connection whether the mapping succeeds or throws.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Condicao_A1, condicao_A2, Condicao_A3, Condicao_A4, Condicao_A5, Condicao_A6, Condicao_A7, Condicao_A8 As String

        'campo1
        Condicao_A1 = "CodigoContraVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"

        'campo6
        condicao_A2 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"

        'campo11
        Condicao_A3 = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"

        'v15
        Condicao_A4 = "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"

        'v20
        Condicao_A5 = "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"

        'Valor27
        Condicao_A6 = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"

        '33
        Condicao_A7 = "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"

        'CAMPOS DE AGT
        Condicao_A8 = "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, MotivoDaEmissao, OrderReferencesAGT, ReferencesAGT, TipoDeNota, DataDocumentoOrigem"

        Dim Condicao1, Condicao3 As String

        ' The joined list has 46 columns, read below by index 0 through 45. Inserting a column in
        ' the middle shifts every later index in all four readers.
        Condicao1 = Condicao_A1 & condicao_A2 & Condicao_A3 & Condicao_A4 & Condicao_A5 & Condicao_A6 &
            Condicao_A7 & Condicao_A8


        Condicao3 = " WHERE CodigoContraVenda = ?"

        Dim QUERY1 As String

        QUERY1 =
        "SELECT " & Condicao1 & " FROM tb03ContraVendasMercadoria" & Condicao3 & ""

        Comando1.CommandText = QUERY1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_da_Venda50 & "")

        Try
        Leitor1 = Comando1.ExecuteReader()
        ' The result of Read is not tested. When no row has this code, the first GetValue throws,
        ' and the Finally still closes the connection.
        Leitor1.Read()

        Dim venda_de_mercadoria1 As New ContraVenda
        venda_de_mercadoria1.Numero_venda = 1
        ' A Null in any column whose property is typed String, Double, Integer, Boolean or Date
        ' makes the assignment throw InvalidCastException. Only the Object-typed properties accept
        ' DBNull.
        venda_de_mercadoria1.Codigo_Venda = Leitor1.GetValue(0)
        venda_de_mercadoria1.Codigo_Cliente = Leitor1.GetValue(1)
        venda_de_mercadoria1.Nome_Cliente = Leitor1.GetValue(2)
        venda_de_mercadoria1.Valor_Total_Com_imposto = Leitor1.GetValue(3)
        venda_de_mercadoria1.ValorTributavel = Leitor1.GetValue(4)

        venda_de_mercadoria1.DataVenda = Leitor1.GetValue(5)
        venda_de_mercadoria1.Prazo_em_dias = Leitor1.GetValue(6)
        venda_de_mercadoria1.Username = Leitor1.GetValue(7)
        venda_de_mercadoria1.Valor_a_prazo = Leitor1.GetValue(8)
        venda_de_mercadoria1.Valor_a_caixa = Leitor1.GetValue(9)
        venda_de_mercadoria1.Valor_a_banco = Leitor1.GetValue(10)
        venda_de_mercadoria1.Valor_Desconto_Comercial = Leitor1.GetValue(11)
        venda_de_mercadoria1.Valor_Desconto_Financeiro = Leitor1.GetValue(12)
        venda_de_mercadoria1.AnoEconomico = Leitor1.GetValue(13)
        venda_de_mercadoria1.Valor_Entregue = Leitor1.GetValue(14)

        venda_de_mercadoria1.Taxa_de_Juros = Leitor1.GetValue(15)
        venda_de_mercadoria1.Numero_de_prestacoes = Leitor1.GetValue(16)

        ' Index 17 is Confirmada, so False means the note still has not passed
        ' CONFIRMAR_VENDA_ACTUALIZANDO_A1.
        venda_de_mercadoria1.Foi_Confirmada = Leitor1.GetValue(17)

        venda_de_mercadoria1.CMV = Leitor1.GetValue(18)

        ' Index 19 is ImpostoDeConsumo. The tax total of the object therefore comes from that
        ' column.
        venda_de_mercadoria1.Valor_Total_IVA = Leitor1.GetValue(19)
        venda_de_mercadoria1.Hora_Venda = Leitor1.GetValue(20)
        venda_de_mercadoria1.Minuto_Venda = Leitor1.GetValue(21)

        venda_de_mercadoria1.Estado_do_documento = Leitor1.GetValue(22)
        venda_de_mercadoria1.Lancado_na_tesouraria = Leitor1.GetValue(23)
        venda_de_mercadoria1.Lancado_na_Contabilidade = Leitor1.GetValue(24)
        venda_de_mercadoria1.Codigo_Encomenda = Leitor1.GetValue(25)

        venda_de_mercadoria1.Valor_adiantado = Leitor1.GetValue(26)

        venda_de_mercadoria1.DataUltimaModificacao = Leitor1.GetValue(27)
        venda_de_mercadoria1.Motivo_da_modificacao = Leitor1.GetValue(28)
        venda_de_mercadoria1.UsernameUltimaModificacao = Leitor1.GetValue(29)

        venda_de_mercadoria1.Codigo_de_barras = Leitor1.GetValue(30)
        venda_de_mercadoria1.segundo = Leitor1.GetValue(31)
        venda_de_mercadoria1.Tipo_de_documento = Leitor1.GetValue(32)
        ' Index 33 is ValorAindaNaoLiquidado, the residual maintained by DIMINUIR_VALOR_RESIDUAL
        ' and reset on confirmation.
        venda_de_mercadoria1.Valor_Residual = Leitor1.GetValue(33)

        venda_de_mercadoria1.NifDoCliente = Leitor1.GetValue(34)
        venda_de_mercadoria1.TelefoneDoCliente = Leitor1.GetValue(35)

        ' Index 36 is CodigoDoDocumentoNoSaft and index 37 is DataEnvioDaMercadoria, which fills
        ' the delivery-date property.
        venda_de_mercadoria1.NumeroDaFacturaAGT = Leitor1.GetValue(36)
        venda_de_mercadoria1.Data_de_entrega_da_mercadoria = Leitor1.GetValue(37)

        venda_de_mercadoria1.OrigemDoDocumento = Leitor1.GetValue(38)
        venda_de_mercadoria1.CodigoMoeda = Leitor1.GetValue(39)
        venda_de_mercadoria1.TaxaMoeda = Leitor1.GetValue(40)
        venda_de_mercadoria1.MotivoDaEmissao = Leitor1.GetValue(41)
        ' Indexes 42 and 43 are OrderReferencesAGT and ReferencesAGT, the two XML reference lists
        ' ADICIONAR stores.
        venda_de_mercadoria1.ReferenciasAoDocumentoAGT1 = Leitor1.GetValue(42)
        venda_de_mercadoria1.ReferenciasAGT1 = Leitor1.GetValue(43)

        venda_de_mercadoria1.TipoDeNota = Leitor1.GetValue(44)
        venda_de_mercadoria1.DataDocOrigem = Leitor1.GetValue(45)

        venda_de_mercadoria1.Valor_Troco = (venda_de_mercadoria1.Valor_Entregue -
                                                            venda_de_mercadoria1.Valor_Liquido)
        Dim numeroPorExtenso1 = New NumeroPorExtenso
        ' The words are produced from Valor_Total_Com_imposto, the ValorVenda column.
        venda_de_mercadoria1.Valor_Liquido_Extenso =
            numeroPorExtenso1.CONVERTER_PARA_EXTENSO_AOA(venda_de_mercadoria1.Valor_Total_Com_imposto)


        '----------
        'Fim do codigo


        'Finalmente
        'retornando o codigo

        Return venda_de_mercadoria1
        Finally
            Conexao1.Close()
        End Try

    End Function


    'BUSCAR A CONTRA VENDA QUE AINDA NAO FOI CONFIRMADA
    Public Shared Function BUSCAR_VENDA_QUE_ESTA_ABERTA() As ContraVenda

        ' Returns the first row whose Confirmada is False. The query has no ORDER BY, so with
        ' several unconfirmed notes the database decides which one comes first.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Condicao_A1, condicao_A2, Condicao_A3, Condicao_A4, Condicao_A5, Condicao_A6, Condicao_A7, Condicao_A8 As String

        'campo1
        Condicao_A1 = "CodigoContraVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"

        'campo6
        condicao_A2 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"

        'campo11
        Condicao_A3 = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"

        'v15
        Condicao_A4 = "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"

        'v20
        Condicao_A5 = "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"

        'Valor27
        Condicao_A6 = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"

        '33
        Condicao_A7 = "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"

        'CAMPOS DE AGT
        Condicao_A8 = "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, MotivoDaEmissao, OrderReferencesAGT, ReferencesAGT, TipoDeNota, DataDocumentoOrigem"

        Dim Condicao1, Condicao3 As String

        Condicao1 = Condicao_A1 & condicao_A2 & Condicao_A3 & Condicao_A4 & Condicao_A5 & Condicao_A6 &
            Condicao_A7 & Condicao_A8


        Condicao3 = " WHERE Confirmada = False"

        Dim QUERY1 As String

        QUERY1 = "SELECT " & Condicao1 & " FROM tb03ContraVendasMercadoria" & Condicao3 & ""

        Comando1.CommandText = QUERY1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1

        Leitor1 = Comando1.ExecuteReader()
        ' With no unconfirmed note, Read returns False and GetValue(0) throws. The connection is
        ' closed only on the normal path.
        Leitor1.Read()

        Dim venda_de_mercadoria1 As New ContraVenda
        venda_de_mercadoria1.Numero_venda = 1
        venda_de_mercadoria1.Codigo_Venda = Leitor1.GetValue(0)
        venda_de_mercadoria1.Codigo_Cliente = Leitor1.GetValue(1)
        venda_de_mercadoria1.Nome_Cliente = Leitor1.GetValue(2)
        venda_de_mercadoria1.Valor_Total_Com_imposto = Leitor1.GetValue(3)
        venda_de_mercadoria1.ValorTributavel = Leitor1.GetValue(4)

        venda_de_mercadoria1.DataVenda = Leitor1.GetValue(5)
        venda_de_mercadoria1.Prazo_em_dias = Leitor1.GetValue(6)
        venda_de_mercadoria1.Username = Leitor1.GetValue(7)
        venda_de_mercadoria1.Valor_a_prazo = Leitor1.GetValue(8)
        venda_de_mercadoria1.Valor_a_caixa = Leitor1.GetValue(9)
        venda_de_mercadoria1.Valor_a_banco = Leitor1.GetValue(10)
        venda_de_mercadoria1.Valor_Desconto_Comercial = Leitor1.GetValue(11)
        venda_de_mercadoria1.Valor_Desconto_Financeiro = Leitor1.GetValue(12)
        venda_de_mercadoria1.AnoEconomico = Leitor1.GetValue(13)
        venda_de_mercadoria1.Valor_Entregue = Leitor1.GetValue(14)

        venda_de_mercadoria1.Taxa_de_Juros = Leitor1.GetValue(15)
        venda_de_mercadoria1.Numero_de_prestacoes = Leitor1.GetValue(16)

        venda_de_mercadoria1.Foi_Confirmada = Leitor1.GetValue(17)

        venda_de_mercadoria1.CMV = Leitor1.GetValue(18)

        venda_de_mercadoria1.Valor_Total_IVA = Leitor1.GetValue(19)
        venda_de_mercadoria1.Hora_Venda = Leitor1.GetValue(20)
        venda_de_mercadoria1.Minuto_Venda = Leitor1.GetValue(21)

        venda_de_mercadoria1.Estado_do_documento = Leitor1.GetValue(22)
        venda_de_mercadoria1.Lancado_na_tesouraria = Leitor1.GetValue(23)
        venda_de_mercadoria1.Lancado_na_Contabilidade = Leitor1.GetValue(24)
        venda_de_mercadoria1.Codigo_Encomenda = Leitor1.GetValue(25)

        venda_de_mercadoria1.Valor_adiantado = Leitor1.GetValue(26)

        venda_de_mercadoria1.DataUltimaModificacao = Leitor1.GetValue(27)
        venda_de_mercadoria1.Motivo_da_modificacao = Leitor1.GetValue(28)
        venda_de_mercadoria1.UsernameUltimaModificacao = Leitor1.GetValue(29)

        venda_de_mercadoria1.Codigo_de_barras = Leitor1.GetValue(30)
        venda_de_mercadoria1.segundo = Leitor1.GetValue(31)
        venda_de_mercadoria1.Tipo_de_documento = Leitor1.GetValue(32)
        venda_de_mercadoria1.Valor_Residual = Leitor1.GetValue(33)

        venda_de_mercadoria1.NifDoCliente = Leitor1.GetValue(34)
        venda_de_mercadoria1.TelefoneDoCliente = Leitor1.GetValue(35)

        venda_de_mercadoria1.NumeroDaFacturaAGT = Leitor1.GetValue(36)
        venda_de_mercadoria1.Data_de_entrega_da_mercadoria = Leitor1.GetValue(37)

        venda_de_mercadoria1.OrigemDoDocumento = Leitor1.GetValue(38)
        venda_de_mercadoria1.CodigoMoeda = Leitor1.GetValue(39)
        venda_de_mercadoria1.TaxaMoeda = Leitor1.GetValue(40)
        venda_de_mercadoria1.MotivoDaEmissao = Leitor1.GetValue(41)
        venda_de_mercadoria1.ReferenciasAoDocumentoAGT1 = Leitor1.GetValue(42)
        venda_de_mercadoria1.ReferenciasAGT1 = Leitor1.GetValue(43)

        venda_de_mercadoria1.TipoDeNota = Leitor1.GetValue(44)
        venda_de_mercadoria1.DataDocOrigem = Leitor1.GetValue(45)

        venda_de_mercadoria1.Valor_Troco = (venda_de_mercadoria1.Valor_Entregue -
                                                            venda_de_mercadoria1.Valor_Liquido)
        Dim numeroPorExtenso1 = New NumeroPorExtenso
        venda_de_mercadoria1.Valor_Liquido_Extenso =
            numeroPorExtenso1.CONVERTER_PARA_EXTENSO_AOA(venda_de_mercadoria1.Valor_Total_Com_imposto)

        ' The mapping above matches BUSCAR_UMA_VENDA1 index for index. Only the WHERE clause
        ' differs.
        Conexao1.Close()

        Return venda_de_mercadoria1

    End Function


    Public Shared Function BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA(ByVal Codigo_eNCOMENDA50 As String) As ContraVenda
        ' Checks first with a COUNT query on a separate connection. When no note carries this
        ' CodigoEncomenda, the method returns an empty ContraVenda instead of throwing.
        Dim ExisteVenda = EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA(Codigo_eNCOMENDA50)
        If ExisteVenda = True Then
            'BUSCAREMOS A INFORMACAO DESTA VENDA

            Dim Conexao1 As New OleDbConnection
            Dim Comando1 As New OleDbCommand
            Dim Leitor1 As OleDbDataReader

            Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            Conexao1.Open()

            Dim Condicao_A1, condicao_A2, Condicao_A3, Condicao_A4, Condicao_A5, Condicao_A6,
                Condicao_A7, Condicao_A8 As String

            'campo1
            Condicao_A1 = "CodigoContraVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"

            'campo6
            condicao_A2 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"

            'campo11
            Condicao_A3 = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"

            'v15
            Condicao_A4 = "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"

            'v20
            Condicao_A5 = "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"

            'Valor27
            Condicao_A6 = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"

            '33
            Condicao_A7 = "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"

            'CAMPOS DE AGT
            Condicao_A8 = "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, MotivoDaEmissao, OrderReferencesAGT, ReferencesAGT, TipoDeNota, DataDocumentoOrigem"


            Dim Condicao1, Condicao3 As String

            Condicao1 = Condicao_A1 & condicao_A2 & Condicao_A3 & Condicao_A4 & Condicao_A5 & Condicao_A6 &
                Condicao_A7 & Condicao_A8


            ' Matches on CodigoEncomenda. ADICIONAR always writes '0' there, so passing "0" finds
            ' notes created by ADICIONAR, in whatever order the database returns them.
            Condicao3 = " WHERE CodigoEncomenda = ?"

            Dim QUERY1 As String

            QUERY1 =
            "SELECT " & Condicao1 & " FROM tb03ContraVendasMercadoria" & Condicao3 &
            ""


            Comando1.CommandText = QUERY1

            Comando1.CommandType = CommandType.Text
            Comando1.Connection = Conexao1
            Comando1.Parameters.AddWithValue("?", Codigo_eNCOMENDA50 & "")

            Leitor1 = Comando1.ExecuteReader()
            ' The COUNT above guarantees a match, so Read finds a row unless the table changed
            ' between the two queries.
            Leitor1.Read()

            Dim venda_de_mercadoria1 As New ContraVenda
            venda_de_mercadoria1.Numero_venda = 1
            venda_de_mercadoria1.Codigo_Venda = Leitor1.GetValue(0)
            venda_de_mercadoria1.Codigo_Cliente = Leitor1.GetValue(1)
            venda_de_mercadoria1.Nome_Cliente = Leitor1.GetValue(2)
            venda_de_mercadoria1.Valor_Total_Com_imposto = Leitor1.GetValue(3)
            venda_de_mercadoria1.ValorTributavel = Leitor1.GetValue(4)
            venda_de_mercadoria1.DataVenda = Leitor1.GetValue(5)
            venda_de_mercadoria1.Prazo_em_dias = Leitor1.GetValue(6)
            venda_de_mercadoria1.Username = Leitor1.GetValue(7)
            venda_de_mercadoria1.Valor_a_prazo = Leitor1.GetValue(8)
            venda_de_mercadoria1.Valor_a_caixa = Leitor1.GetValue(9)
            venda_de_mercadoria1.Valor_a_banco = Leitor1.GetValue(10)
            venda_de_mercadoria1.Valor_Desconto_Comercial = Leitor1.GetValue(11)
            venda_de_mercadoria1.Valor_Desconto_Financeiro = Leitor1.GetValue(12)
            venda_de_mercadoria1.AnoEconomico = Leitor1.GetValue(13)
            venda_de_mercadoria1.Valor_Entregue = Leitor1.GetValue(14)

            venda_de_mercadoria1.Taxa_de_Juros = Leitor1.GetValue(15)
            venda_de_mercadoria1.Numero_de_prestacoes = Leitor1.GetValue(16)
            venda_de_mercadoria1.Foi_Confirmada = Leitor1.GetValue(17)

            venda_de_mercadoria1.CMV = Leitor1.GetValue(18)

            venda_de_mercadoria1.Valor_Total_IVA = Leitor1.GetValue(19)
            venda_de_mercadoria1.Hora_Venda = Leitor1.GetValue(20)
            venda_de_mercadoria1.Minuto_Venda = Leitor1.GetValue(21)

            venda_de_mercadoria1.Estado_do_documento = Leitor1.GetValue(22)
            venda_de_mercadoria1.Lancado_na_tesouraria = Leitor1.GetValue(23)
            venda_de_mercadoria1.Lancado_na_Contabilidade = Leitor1.GetValue(24)
            venda_de_mercadoria1.Codigo_Encomenda = Leitor1.GetValue(25)

            venda_de_mercadoria1.Valor_adiantado = Leitor1.GetValue(26)

            venda_de_mercadoria1.DataUltimaModificacao = Leitor1.GetValue(27)
            venda_de_mercadoria1.Motivo_da_modificacao = Leitor1.GetValue(28)
            venda_de_mercadoria1.UsernameUltimaModificacao = Leitor1.GetValue(29)

            venda_de_mercadoria1.Codigo_de_barras = Leitor1.GetValue(30)
            venda_de_mercadoria1.segundo = Leitor1.GetValue(31)
            venda_de_mercadoria1.Tipo_de_documento = Leitor1.GetValue(32)
            venda_de_mercadoria1.Valor_Residual = Leitor1.GetValue(33)

            venda_de_mercadoria1.NifDoCliente = Leitor1.GetValue(34)
            venda_de_mercadoria1.TelefoneDoCliente = Leitor1.GetValue(35)

            venda_de_mercadoria1.NumeroDaFacturaAGT = Leitor1.GetValue(36)
            venda_de_mercadoria1.Data_de_entrega_da_mercadoria = Leitor1.GetValue(37)

            venda_de_mercadoria1.OrigemDoDocumento = Leitor1.GetValue(38)
            venda_de_mercadoria1.CodigoMoeda = Leitor1.GetValue(39)
            venda_de_mercadoria1.TaxaMoeda = Leitor1.GetValue(40)
            venda_de_mercadoria1.MotivoDaEmissao = Leitor1.GetValue(41)
            venda_de_mercadoria1.ReferenciasAoDocumentoAGT1 = Leitor1.GetValue(42)
            venda_de_mercadoria1.ReferenciasAGT1 = Leitor1.GetValue(43)
            venda_de_mercadoria1.TipoDeNota = Leitor1.GetValue(44)
            venda_de_mercadoria1.DataDocOrigem = Leitor1.GetValue(45)

            venda_de_mercadoria1.Valor_Troco = (venda_de_mercadoria1.Valor_Entregue -
                                                                venda_de_mercadoria1.Valor_Liquido)
            Dim numeroPorExtenso1 = New NumeroPorExtenso
            venda_de_mercadoria1.Valor_Liquido_Extenso =
                numeroPorExtenso1.CONVERTER_PARA_EXTENSO_AOA(venda_de_mercadoria1.Valor_Total_Com_imposto)


            '----------
            'Fim do codigo
            Conexao1.Close()

            Return venda_de_mercadoria1

        Else
            ' The empty object has Valor_JaLiquidado and Valor_a_prazo at 0, other numbers at 0,
            ' strings at Nothing and dates at Date.MinValue. Callers can test Codigo_Venda for
            ' Nothing to detect it.
            Dim venda_de_mercadoria1 As New ContraVenda
            Return venda_de_mercadoria1
        End If

    End Function

    '_____________________________________
    'Listar todas as contra vendas de mercadoria de um periodo
    '___________________________________________________________________________________
    Public Shared Function LISTAR_VENDAS_DE_UM_PERIODO(ByVal Data_Inicio50 As Date,
                                                       Data_Fim50 As Date) As List(Of ContraVenda)

        ' Returns every note whose DataRegistoDiario falls between the two dates, one ContraVenda
        ' per row. An empty period yields an empty list rather than an exception.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim Condicao_A1, condicao_A2, Condicao_A3, Condicao_A4, Condicao_A5, Condicao_A6, Condicao_A7, Condicao_A8 As String

        'campo1
        Condicao_A1 = "CodigoContraVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"

        'campo6
        condicao_A2 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"

        'campo11
        Condicao_A3 = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"

        'v15
        Condicao_A4 = "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"

        'v20
        Condicao_A5 = "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"

        'Valor27
        Condicao_A6 = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"

        '33
        Condicao_A7 = "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"

        'CAMPOS DE AGT
        Condicao_A8 = "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, MotivoDaEmissao, OrderReferencesAGT, ReferencesAGT, TipoDeNota, DataDocumentoOrigem"

        Dim Condicao1, Condicao3 As String

        Condicao1 = Condicao_A1 & condicao_A2 & Condicao_A3 & Condicao_A4 & Condicao_A5 & Condicao_A6 &
            Condicao_A7 & Condicao_A8


        ' Both ends are included by BETWEEN. The dates are written into the SQL as text in the
        ' current culture's format and converted back by CDATE, and the stored column is converted
        ' too before comparing.
        Condicao3 = " WHERE CDATE(DataRegistoDiario) BETWEEN CDATE('" & Data_Inicio50 & "') AND CDATE('" & Data_Fim50 & "')"

        Dim QUERY1 As String

        QUERY1 = "SELECT " & Condicao1 & " FROM tb03ContraVendasMercadoria" & Condicao3 & ""

        Comando1.CommandText = QUERY1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1

        Leitor1 = Comando1.ExecuteReader()

        Dim Listas_das_vendas As New List(Of ContraVenda)
        ' Unlike the single-row readers, this loop stops cleanly when Read returns False, so zero
        ' rows is a normal outcome.
        While Leitor1.Read = True
            Dim venda_de_mercadoria1 As New ContraVenda
            ' Each row gets the same 46-index mapping as BUSCAR_UMA_VENDA1. Every entry receives
            ' Numero_venda 1 whatever its position in the list.
            venda_de_mercadoria1.Numero_venda = 1
            venda_de_mercadoria1.Codigo_Venda = Leitor1.GetValue(0)
            venda_de_mercadoria1.Codigo_Cliente = Leitor1.GetValue(1)
            venda_de_mercadoria1.Nome_Cliente = Leitor1.GetValue(2)
            venda_de_mercadoria1.Valor_Total_Com_imposto = Leitor1.GetValue(3)
            venda_de_mercadoria1.ValorTributavel = Leitor1.GetValue(4)

            venda_de_mercadoria1.DataVenda = Leitor1.GetValue(5)
            venda_de_mercadoria1.Prazo_em_dias = Leitor1.GetValue(6)
            venda_de_mercadoria1.Username = Leitor1.GetValue(7)
            venda_de_mercadoria1.Valor_a_prazo = Leitor1.GetValue(8)
            venda_de_mercadoria1.Valor_a_caixa = Leitor1.GetValue(9)
            venda_de_mercadoria1.Valor_a_banco = Leitor1.GetValue(10)
            venda_de_mercadoria1.Valor_Desconto_Comercial = Leitor1.GetValue(11)
            venda_de_mercadoria1.Valor_Desconto_Financeiro = Leitor1.GetValue(12)
            venda_de_mercadoria1.AnoEconomico = Leitor1.GetValue(13)
            venda_de_mercadoria1.Valor_Entregue = Leitor1.GetValue(14)

            venda_de_mercadoria1.Taxa_de_Juros = Leitor1.GetValue(15)
            venda_de_mercadoria1.Numero_de_prestacoes = Leitor1.GetValue(16)

            venda_de_mercadoria1.Foi_Confirmada = Leitor1.GetValue(17)

            venda_de_mercadoria1.CMV = Leitor1.GetValue(18)

            venda_de_mercadoria1.Valor_Total_IVA = Leitor1.GetValue(19)
            venda_de_mercadoria1.Hora_Venda = Leitor1.GetValue(20)
            venda_de_mercadoria1.Minuto_Venda = Leitor1.GetValue(21)

            venda_de_mercadoria1.Estado_do_documento = Leitor1.GetValue(22)
            venda_de_mercadoria1.Lancado_na_tesouraria = Leitor1.GetValue(23)
            venda_de_mercadoria1.Lancado_na_Contabilidade = Leitor1.GetValue(24)
            venda_de_mercadoria1.Codigo_Encomenda = Leitor1.GetValue(25)

            venda_de_mercadoria1.Valor_adiantado = Leitor1.GetValue(26)

            venda_de_mercadoria1.DataUltimaModificacao = Leitor1.GetValue(27)
            venda_de_mercadoria1.Motivo_da_modificacao = Leitor1.GetValue(28)
            venda_de_mercadoria1.UsernameUltimaModificacao = Leitor1.GetValue(29)

            venda_de_mercadoria1.Codigo_de_barras = Leitor1.GetValue(30)
            venda_de_mercadoria1.segundo = Leitor1.GetValue(31)
            venda_de_mercadoria1.Tipo_de_documento = Leitor1.GetValue(32)
            venda_de_mercadoria1.Valor_Residual = Leitor1.GetValue(33)

            venda_de_mercadoria1.NifDoCliente = Leitor1.GetValue(34)
            venda_de_mercadoria1.TelefoneDoCliente = Leitor1.GetValue(35)

            venda_de_mercadoria1.NumeroDaFacturaAGT = Leitor1.GetValue(36)
            venda_de_mercadoria1.Data_de_entrega_da_mercadoria = Leitor1.GetValue(37)

            venda_de_mercadoria1.OrigemDoDocumento = Leitor1.GetValue(38)
            venda_de_mercadoria1.CodigoMoeda = Leitor1.GetValue(39)
            venda_de_mercadoria1.TaxaMoeda = Leitor1.GetValue(40)
            venda_de_mercadoria1.MotivoDaEmissao = Leitor1.GetValue(41)
            venda_de_mercadoria1.ReferenciasAoDocumentoAGT1 = Leitor1.GetValue(42)
            venda_de_mercadoria1.ReferenciasAGT1 = Leitor1.GetValue(43)
            venda_de_mercadoria1.TipoDeNota = Leitor1.GetValue(44)
            venda_de_mercadoria1.DataDocOrigem = Leitor1.GetValue(45)

            venda_de_mercadoria1.Valor_Troco = (venda_de_mercadoria1.Valor_Entregue -
                                                                venda_de_mercadoria1.Valor_Liquido)
            Dim numeroPorExtenso1 = New NumeroPorExtenso
            venda_de_mercadoria1.Valor_Liquido_Extenso =
                numeroPorExtenso1.CONVERTER_PARA_EXTENSO_AOA(venda_de_mercadoria1.Valor_Total_Com_imposto)
            ' Entries are added in reader order. Without ORDER BY, that order is not guaranteed to
            ' follow the date or the numbering.
            Listas_das_vendas.Add(venda_de_mercadoria1)

        End While

        '----------
        'Fim do codigo
        Conexao1.Close()

        'Finalmente
        'retornando o codigo
        Return Listas_das_vendas


    End Function

    '_________________________________________________
    'BUSCAR O ULTIMO NUMERO DE FACTURA A SER INSERIDO
    'DO ANO ECONOMICO EM VIGENTE 13/06/2023
    Public Shared Function BUSCA_NUMERO_DA_FACTURA_DESTE_ANO(ByVal Ano_Economico50 As Integer) As Integer

        'Inicio do codigo
        Dim Conexao1 As New OleDbConnection
        ' Returns the next Numeracao for the given financial year. For example, if the highest
        ' stored number for the year is 41, it returns 42.
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        ' The year is concatenated as an integer literal. Only rows of that year count toward MAX.
        QUERY1 =
            "SELECT MAX(Numeracao) FROM tb03ContraVendasMercadoria" & " WHERE AnoEconomico = " &
             Ano_Economico50 & ""

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1

        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim NumeroDaLinha As Integer
        ' With no rows for the year, MAX yields Null and GetInt32 throws. The Catch turns that
        ' into 0, so the first number of a new year is 1.
        Try
            NumeroDaLinha = Leitor1.GetInt32(0)
        Catch
            NumeroDaLinha = 0
        End Try


        'Retornando a linha

        Conexao1.Close()


        Return NumeroDaLinha + 1


    End Function


    'BUSCAR UM ENDERECO XML DESTA VENDA
    Public Shared Function BUSCAR_UM_ENDERECO_XML_DESTA_VENDA(ByVal NomeDoCampo50 As String,
                                                             ByVal Codigo_Venda50 As String) As String

        'Inicio do codigo
        Dim Conexao1 As New OleDbConnection
        ' Reads a single text column, chosen by name, from one note. It is the read side of
        ' ACTUALIZAR_UM_ENDERECO_XML.
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        ' The column name goes into the SQL text as given, so it must name an existing column.
        ' Only the note code is a parameter.
        QUERY1 = "SELECT " & NomeDoCampo50 & " FROM tb03ContraVendasMercadoria WHERE CodigoContraVenda = ?"

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda50 & "")

        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim POrtatEndereco As String
        ' GetString throws on a Null column, and also when no row matches because Read returned
        ' False.
        POrtatEndereco = Leitor1.GetString(0)

        Conexao1.Close()
        Return POrtatEndereco


    End Function

    '________________________________
    'buscar o codigo da venda aberta
    '_______________________________
    Public Shared Function buscar_codigo_da_venda_aberta() As String

        ' Returns the code of an unconfirmed note. It throws when none exists, so
        ' EXISTE_UMA_VENDA_NAO_CONCLUIDA can be used first to check.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        QUERY1 = "SELECT CodigoContraVenda FROM tb03ContraVendasMercadoria WHERE Confirmada = False"

        Comando1.CommandText = QUERY1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1

        Leitor1 = Comando1.ExecuteReader
        ' Without ORDER BY, the code returned among several unconfirmed notes is whichever row the
        ' database yields first.
        Leitor1.Read()

        Dim Codigo_eNCOMENDA
        Codigo_eNCOMENDA = Leitor1.GetString(0)
        Conexao1.Close()

        Return Codigo_eNCOMENDA

    End Function

    '_________________________________________________
    'BUSCAR A SOMA DE UM CAMPO DE TODAS AS
    'CONTRA VENDAS EMITIDAS DE UMA VENDA DE ORIGEM
    '27/08/2022
    'Usado apenas nos CAMPOS DOUBLE
    '-----------------------------------------
    Public Shared Function BUSCAR_SOMA_DE_UM_CAMPO_DOUBLE(ByVal IdVendaOrigem50 As String,
                                                          ByVal Campo50 As String) As Double

        'INICIO DO CODIGO
        Dim Conexao1 As New OleDbConnection
        ' Sums one numeric column over all notes issued against an origin. For example, with notes
        ' of 300 and 200 against the same origin, summing ValorVenda gives 500.
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        ' The column name is placed into the SQL text. Only the origin code is bound as a
        ' parameter.
        QUERY1 = "SELECT sum(" & Campo50 & ")" &
         " FROM tb03ContraVendasMercadoria WHERE CodigoVendaOrigem = ?"

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", IdVendaOrigem50 & "")

        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        ' When no note points at the origin, SUM yields Null and GetDouble throws. It is not
        ' mapped to 0 here.
        Dim Conta1 = Leitor1.GetDouble(0)
        Conexao1.Close()
        Return Conta1

    End Function

    'DEVOLVE O VALOR LIQUIDO ENTREGUE NESTA CONTRA VENDA
    Public Shared Function BUSCA_VALOR_ENTREGUE_NA_NA_VENDA(ByVal Codigo_Venda_de_Origem50 As String) As Double
        'INICIO DO CODIGO
        Dim Conexao1 As New OleDbConnection
        ' Despite the parameter name, the filter is CodigoContraVenda, so the code of the note
        ' itself is expected, not the code of its origin.
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        QUERY1 = "SELECT ValorLiquidoEntregue" &
         " FROM tb03ContraVendasMercadoria WHERE CodigoContraVenda = ?"

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda_de_Origem50 & "")

        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        ' GetDouble throws when the column is Null or when no row matched.
        Dim TaxaDeDolar = Leitor1.GetDouble(0)

        Dim Retorno1 = TaxaDeDolar
        Conexao1.Close()

        Return Retorno1
    End Function


    'FUNCAO USADA PARA VERIFICAR SE ALGUMA NOTA DE CREDITO FOI EMITIDA DESTA VENDA ANTIGA
    Public Shared Function EXISTE_ALGUMA_NOTA_DE_CREDITO_DESTA_VENDA(ByVal Codigo_Venda_de_Origem50 As String) As Integer
        'CRITERIO:CODIGO_VENDA_DE_ORIGEM
        'INICIO DO CODIGO
        Dim Conexao1 As New OleDbConnection
        ' Tells whether any note was issued against the given origin code.
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String = "SELECT COUNT(CodigoContraVenda)" &
         " FROM tb03ContraVendasMercadoria WHERE CodigoVendaOrigem = ?"

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Venda_de_Origem50 & "")
        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        ' CInt of a Boolean gives -1 for True and 0 for False. One or more notes therefore yield
        ' -1, not 1, and none yields 0.
        Dim Retorno1 = CInt(Leitor1.GetInt32(0) > 0)

        Conexao1.Close()

        Return Retorno1

    End Function

    '________________________________________
    'CONTAR QUANTAS VENDAS REALIZADAS NESTA
    'CAIXA
    '______________________________________
    Public Shared Function QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXA(ByVal Codigo_Caixa50 As String) As Integer


        ' Counts the notes recorded against a cash register through the CodigoCaixa column that
        ' ADICIONAR fills from CodigoCaixa50.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String


        ' COUNT always returns one row, so a register with no notes gives 0 rather than an
        ' exception.
        QUERY1 = "SELECT COUNT(CodigoContraVenda)" &
         " FROM tb03ContraVendasMercadoria WHERE CodigoCaixa = ?"


        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_Caixa50 & "")
        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim Quantas_Vendas_realizadas_nesta_Caixas = Leitor1.GetInt32(0)

        Conexao1.Close()

        Return Quantas_Vendas_realizadas_nesta_Caixas

    End Function

    'CONTAR QUANTAS VENDAS REALIZADAS no sistema
    Public Shared Function QUANTAR_VENDAS_REALIZADAS() As Integer


        ' Counts every row in the table, the default note included.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String


        QUERY1 = "SELECT COUNT(CodigoContraVenda)" &
         " FROM tb03ContraVendasMercadoria" & ""


        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim Quantas_Vendas_realizadas_nesta_Caixas = Leitor1.GetInt32(0)

        Conexao1.Close()

        Return Quantas_Vendas_realizadas_nesta_Caixas

    End Function

    'VERIFICA SE EXISTE UMA CONTRA VENDA AINDA NAO CONFIRMADA
    Public Shared Function EXISTE_UMA_VENDA_NAO_CONCLUIDA() As Boolean

        ' True when at least one note still has Confirmada False. ADICIONAR inserts notes as
        ' already confirmed, so its notes never make this True.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        Dim X1 As String

        X1 = " WHERE Confirmada = False"

        QUERY1 = "SELECT COUNT(CodigoContraVenda)" &
                     " FROM tb03ContraVendasMercadoria" & X1 & ""

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim Quantas = Leitor1.GetInt32(0)

        Conexao1.Close()

        If Quantas > 0 Then
            Return True
        Else
            Return False
        End If




    End Function


    'VERIFICA SE EXISTE UMA VENDA QUE VEIO DESTA ENCOMENDA
    Public Shared Function EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA(ByVal Codigo_eNCOMENDA50 As String) As Boolean

        ' This is the check BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA runs before reading, so the
        ' two must filter on the same column.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        Dim X1 As String

        X1 = " WHERE CodigoEncomenda = ?"

        ' COUNT(CodigoContraVenda) leaves out rows whose CodigoContraVenda is Null.
        QUERY1 = "SELECT COUNT(CodigoContraVenda)" &
                     " FROM tb03ContraVendasMercadoria" & X1 & ""

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Comando1.Parameters.AddWithValue("?", Codigo_eNCOMENDA50 & "")
        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim Quantas = Leitor1.GetInt32(0)

        Conexao1.Close()

        ' Any count above zero gives True. With duplicates, the reader method returns only the
        ' first matching row.
        If Quantas > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    '__
    'EXISTE VENDA FEITA 05/09/2020
    Public Shared Function EXISTE_VENDA_REALIZADA() As Boolean

        ' True as soon as the table holds any note, the default note with code "0" included.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        ' COUNT(CodigoContraVenda) leaves out rows whose CodigoContraVenda is Null.
        QUERY1 = "SELECT COUNT(CodigoContraVenda)" &
         " FROM tb03ContraVendasMercadoria"

        Comando1.CommandText = QUERY1
        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1
        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        Dim Quantas_Contas = Leitor1.GetInt32(0)

        Conexao1.Close()

        If Quantas_Contas > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    'BUSCAR_DATA_DA_PRIMEIRA_VENDA
    Public Shared Function BUSCAR_DATA_DA_PRIMEIRA_VENDA() As Date

        ' Returns DataRegistoDiario of the row with the lowest Numeracao, which is the date that
        ' note was registered.
        Dim Conexao1 As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        Dim Leitor1 As OleDbDataReader

        Conexao1.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conexao1.Open()

        Dim QUERY1 As String

        ' The order follows the numbering, not the date, so the result is the date of the
        ' first-numbered note.
        QUERY1 = "SELECT DataRegistoDiario" &
         " FROM tb03ContraVendasMercadoria" & " ORDER BY Numeracao ASC"

        Comando1.CommandText = QUERY1

        Comando1.CommandType = CommandType.Text
        Comando1.Connection = Conexao1

        Leitor1 = Comando1.ExecuteReader
        Leitor1.Read()

        ' GetValue returns Object, which is converted to Date on return. An empty table makes
        ' GetValue throw, and a Null date fails the conversion.
        Dim Porto_porto = Leitor1.GetValue(0)
        Conexao1.Close()

        Return Porto_porto
    End Function


End Class
