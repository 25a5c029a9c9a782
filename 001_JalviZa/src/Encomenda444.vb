''' <summary>
''' Creates, updates and reads the rows of table tb03Encomendas through OleDb, and also serves as
''' the in-memory record those rows are loaded into. A sale follows a fixed path through the
''' methods. ADICIONAR_VENDA_INICIALIZADA inserts a zeroed, unconfirmed row and returns its
''' CodigoVenda. CONFIRMAR_VENDA_ACTUALIZANDO_A2 fills in the amounts and sets Confirmada, and
''' single-purpose updates later change discounts, agreements, the residual debt, the rectification
''' state, annulment or the invoice codes, each keyed by CodigoVenda. The loaders read a fixed
''' column list by position into fresh Encomenda444 objects and derive totals, change and the amount
''' in words; every method opens and closes its own connection from the string given to the
''' constructor.
''' </summary>
Public Class Encomenda444

    ''' <summary>
    ''' Every loader here sets this to 1 whatever the row, so it never carries the table's
    ''' Numeracao.
    ''' </summary>
    Public Property Numero_venda As Integer
    Public Property Codigo_Venda As String
    Public Property Codigo_Cliente As String
    Public Property Nome_Cliente As String
    Public Property DataVenda As Date
    Public Property DataUltimaModificacao As Date
    Public Property Username As String
    Public Property UsernameUltimaModificacao As String
    Public Property AnoEconomico As Integer
    ''' <summary>
    ''' Not read from the table: the loaders compute it as Valor_Total_sem_imposto plus
    ''' Valor_Total_IVA, e.g. 1000 + 140 = 1140.
    ''' </summary>
    Public Property Valor_Total_Com_imposto As Double
    Public Property Valor_Liquido As Double
    ''' <summary>
    ''' The loaders fill this with the words for Valor_Total_Com_imposto, not for Valor_Liquido, so
    ''' for the example above it holds the text for 1140.
    ''' </summary>
    Public Property Valor_Liquido_Extenso As String
    Public Property Valor_Entregue As Double
    ''' <summary>
    ''' Derived as Valor_Entregue minus Valor_Liquido: with 6000 handed over against 5000 paid
    ''' through cash and bank it is 1000, and it turns negative when less than Valor_Liquido is
    ''' handed over.
    ''' </summary>
    Public Property Valor_Troco As Double
    Public Property Valor_Desconto_Comercial As Double
    Public Property Valor_Desconto_Financeiro As Double
    Public Property Valor_JaLiquidado As Double = 0
    ''' <summary>
    ''' Loaded from ValorCliente, which CONFIRMAR_VENDA_ACTUALIZANDO_A2 sets to the amount left to
    ''' pay on credit; the insert leaves it at zero.
    ''' </summary>
    Public Property Valor_a_prazo As Double = 0
    ''' <summary>
    ''' Loaded from ValorCaixa; together with Valor_a_banco it forms Valor_Liquido in every loader.
    ''' </summary>
    Public Property Valor_a_caixa As Double
    Public Property Valor_a_banco As Double
    ''' <summary>
    ''' Loaded from DataEnvioDaMercadoria, which confirmation writes with the same date it gives
    ''' DataDaEntrega.
    ''' </summary>
    Public Property Data_de_entrega_da_mercadoria As Date
    ''' <summary>
    ''' Mirrors Confirmada: False from the insert until CONFIRMAR_VENDA_ACTUALIZANDO_A2 sets it
    ''' True, and the open-sale lookups and checks search for False.
    ''' </summary>
    Public Property Foi_Confirmada As Boolean
    ''' <summary>
    ''' True only when EstadoDeRectificacao, already upper-cased, equals "T"; any other value,
    ''' including the "N" written at insert, gives False.
    ''' </summary>
    Public Property Foi_Rectificada As Boolean
    ''' <summary>
    ''' Loaded from ValorVenda, which stays 0 until confirmation;
    ''' EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA deletes a row only while that column is still 0.
    ''' </summary>
    Public Property Valor_Total_sem_imposto As Double
    Public Property Valor_Adiantado_na_encomenda As Double
    ''' <summary>
    ''' Loaded from the ImpostoDeConsumo column, which
    ''' ACTUALIZAR_SO_O_DESCONTO_e_o_Imposto_de_Consumo and confirmation overwrite.
    ''' </summary>
    Public Property Valor_Total_IVA As Double
    ''' <summary>
    ''' Loaded from PrazoEmDias, zero at insert and set from Prazo_Pagamento50 at confirmation.
    ''' </summary>
    Public Property Prazo_em_dias As Integer
    Public Property Numero_de_prestacoes As Integer
    Public Property Taxa_de_Juros As Double
    Public Property Valor_adiantado As Double
    ''' <summary>
    ''' Hora_Venda and Minuto_Venda hold the clock time of the insert until confirmation overwrites
    ''' Hora and Minuto with the time of confirmation.
    ''' </summary>
    Public Property Hora_Venda As Integer
    Public Property Minuto_Venda As Integer
    Public Property CMV As Double
    ''' <summary>
    ''' Loaded from CodigoDoDocumentoNoSaft, which holds the text "Vazio" from the insert until
    ''' confirmation stores the document code.
    ''' </summary>
    Public Property NumeroDaFacturaAGT As String
    Public Property ValorTributavel As Double
    Public Property NifDoCliente As String
    Public Property TelefoneDoCliente As String
    ''' <summary>
    ''' The insert writes 'N'; ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A changes it to 'A'.
    ''' </summary>
    Public Property Estado_do_documento As String
    Public Property Lancado_na_tesouraria As Boolean
    Public Property Lancado_na_Contabilidade As Boolean
    ''' <summary>
    ''' Loaded from CodigoEncomenda, which the insert sets to 0; lookups by order code compare
    ''' against this column.
    ''' </summary>
    Public Property Codigo_Encomenda As String
    Public Property Motivo_da_modificacao As String
    ''' <summary>
    ''' At insert CodigoDeBarrasDaVenda receives the same text as CodigoVenda, e.g. "0057".
    ''' </summary>
    Public Property Codigo_de_barras As String
    Public Property segundo As Integer
    ''' <summary>
    ''' Loaded from TipoDeEmissao; an emission type of "0" at insert is what marks the standard sale
    ''' with CodigoVenda "0".
    ''' </summary>
    Public Property Tipo_de_documento As String
    ''' <summary>
    ''' Loaded from ValorAindaNaoLiquidado, set at confirmation to the credit amount and reduced by
    ''' each DIMINUIR_VALOR_RESIDUAL call.
    ''' </summary>
    Public Property Valor_Residual As Double
    Public Property Quatro_digitos_da_assinatura As String

    Public Property OrigemDoDocumento As String
    ''' <summary>
    ''' CodigoMoeda and TaxaMoeda come from CodigoMoeda and TaxaDeCambio, columns written only by
    ''' confirmation.
    ''' </summary>
    Public Property CodigoMoeda As String
    Public Property TaxaMoeda As Double
    Public Property ValorMoedaExtrangeira As Double
    ''' <summary>
    ''' Declared without As, so it is Object; the agreements text is read on its own by
    ''' BUSCAR_OS_ACORDOS_XML.
    ''' </summary>
    Public Property AcordoXML
    ''' <summary>
    ''' Loaded from CodigoActividadeEconomicaAGT.
    ''' </summary>
    Public Property CodigoCAE As String
    Public Property EnderecoDeCargaXML As String
    Public Property EnderecoDeDescargaXML As String
    Public Property MoradaDoClienteXML As String
    Public Property ReferenciasAoDocumentoAGT1
    Public Property ReferenciasAGT1
    ''' <summary>
    ''' Stored upper-cased by the loaders so the "T" test behind Foi_Rectificada ignores case, e.g.
    ''' "t" becomes "T".
    ''' </summary>
    Public Property EstadoDeRectificacao As String

    ''' <summary>
    ''' Each method opens its own OleDbConnection with this string, and every Encomenda444 created
    ''' inside the class is given the same string; only the constructor sets it.
    ''' </summary>
    Private Property String_de_conexao_local80 As String


    ''' <summary>
    ''' Only stores the connection string; nothing touches the database until a method runs, so a
    ''' bad string first fails at the first Open.
    ''' </summary>
    Sub New(String_de_conexao_local50 As String)
        '-------------------esta clase serve para definir um objecto Encomenda que contem as sua propriedades

        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Inserts a new unconfirmed row with every amount zero and most text fields set to "Vazio",
    ''' and returns its CodigoVenda. Numeracao comes from BUSCAR_NOVA_NUMERACAO over
    ''' tb03Encomendas.Numeracao and the code is "00" followed by it, e.g. 57 gives "0057". The
    ''' row's dates are today's date and its hour, minute and second are read from the clock while
    ''' the values are built.
    ''' </summary>
    Public Function ADICIONAR_VENDA_INICIALIZADA(CodigoCaixa50 As String, CodigoCaixaIndividual50 As String, Ano_Economico50 As Integer, CodigoCliente50 As String, Nome_Cliente50 As String, DataVenda50 As Date, Tipo_de_Emissao50 As String, Nif_Cli50 As String, Telefone_Cli50 As String, Origem_P_ou_M_ou_I50 As String, NossoEnderecoXML50 As Object, EnderecoXMLDoCliente50 As Object, User50 As String, UserAcess50 As String, NomeCompletoDoUsuario50 As String, CAEdaActividade50 As String, LocalDeEntregaDosProdutos50 As String) As String

        Dim Endereco_de_DESCARGA_XML_AUTOMATICO As New Torvalor.EnderecoAGT
        Dim Desconto_financeiro_zero As Double = 0
        Dim Imposto_de_consumo_zero As Double = 0
        Dim MotivoDaIsencao As String = "IVA"
        Dim CodigoDaExencao As String = ""
        Dim ValorZero As Double = 0
        Dim Data_Envio As Date
        Dim Data_desta_alteracao_de_estado As Date
        Dim Numeracao_Pronta As Integer
        Dim ZeroStrg As String = "Vazio"
        Dim Username50 As String
        Dim Novo_Estado_2 As String = "N"
        Dim Descricao_Alteracao As String = "Inicialização da venda"
        Dim Codigo_da_Foto, Novo_Estado1, Tempo_Actual As String
        Dim Novo_N_de_documento As Integer
        Dim Codigo_da_venda_Pronto As String
        Dim D_Ano, D_Codigo_usuario, D_Codigo_Caixa, D_Codigo_Caixa_Ind, D_Codigo_Cliente, D_Apelido_Cliente As String
        Dim D_Valor_Venda, Hora_Venda, Min_Venda, Seg_Venda As Integer
        Dim D_Valor_Tributavel As Integer
        Dim D_DataRegisDi, D_Data_Envio As Date
        Dim D_Prazo, D_Valor_Cliente, D_Valor_Caixa, D_Valor_Banco, D_Desc, D_Descfi, D_Ano_Eco, D_Valor_Liq As String
        Dim D_taxa_de_juros, D_Num_Pre As String
        Dim D_conf As String
        Dim D_C_M_V, D_imposto, D_Hora, D_Min, D_EstaR As String
        Dim D_Foi_Entregue, D_Entrou_na_tesou, D_Lancado As String
        Dim D_Cod_Encomen, D_Valor_Adiantado As String
        Dim D_Ultima_modificacao As String
        Dim D_Motivo_da_mod, D_User_modificador As String
        Dim D_Codigo_de_barras As String
        Dim D_Seg, D_TiposDeEmis, D_Valor_aindaN0LiquidadoVenda As String
        Dim D_NifDoCliente, D_TelefoneDoCliente, D_Codigo_do_documento_no_Saft As String
        Dim D_NomeCompletoDo_Operador, D_MotivoDaIsencao, D_QuatroDigHash As String
        Dim D_DataEnvioDaMercadoria As String
        Dim D_DataDaEntrega As String
        Dim D_FormasDePagamento As String
        Dim D_EnderecoDeCargaXML As String
        Dim D_Endereco_de_Descarga As String
        Dim D_MoradaDoClienteXML As String 'N
        Dim D_OrigemDoDocumento As String
        Dim D_AcordosXML As String 'N
        Dim D_OrderReferencesAGT As String 'N
        Dim D_ReferencesAGT As String 'N
        Dim D_CodigoActividadeEconomicaAGT As String
        Dim D_LocalDeEntregaDosprodutos As String
        Dim D_EstadoDeRectificacaoPorNC As String 'N
        Dim VendaPadrao As Boolean 'N
        Dim UsuarioMesmo As String 'N
        Dim FoiEfectivada As String
        Dim CodigoFacturaAGT As String
        Dim CodigoFacturaSige As String
        Dim Aux1 As String
        Dim Aux2 As String

        ' Now.Date drops the time, so DataRegistoDiario, DataDaUltimaModificacao,
        ' DataEnvioDaMercadoria and DataDaEntrega all get today's date with no time of day.
        Data_Envio = Now.Date
        Data_desta_alteracao_de_estado = Now.Date
        Tempo_Actual = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Data_desta_alteracao_de_estado, Now.Hour, Now.Minute, Now.Second)
        Username50 = User50
        ' The number and code are taken before the values are built because both are written
        ' literally into the INSERT text, and the code is reused for CodigoDeBarrasDaVenda.
        Numeracao_Pronta = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03Encomendas", "Numeracao")
        Codigo_da_venda_Pronto = "00" & Numeracao_Pronta
        VendaPadrao = False
        ' Only the exact text "0" selects the standard sale: the code becomes "0" and VendaPadrao
        ' is stored True, while Numeracao still takes the new number; any other emission type,
        ' including empty, keeps the numbered code.
        If Tipo_de_Emissao50 = "0" Then
            Codigo_da_venda_Pronto = "0"
            VendaPadrao = True
        End If


        Dim List1(), List2() As String


        Dim nova_caixa_conex = New OleDb.OleDbConnection
        Dim nova_caixa_conex_comando = New OleDb.OleDbCommand

        nova_caixa_conex.ConnectionString = String_de_conexao_local80

        nova_caixa_conex.Open()

        Dim Registos_afectados As Integer
        Dim D_Nao_Tem, D_Codigo_da_Foto, D_Regalia As String 'N
        Dim Reader_caixa As OleDb.OleDbDataReader
        Dim GarantiasProdutosCollumns, LinhasProdutosCollumns, EnderecosCollumns, SQL_Collumns, SQL_Values, SQL_Sentense_single As String
        Dim Blank_Collumns_General_Cx As String
        Dim CustomCollumns As String


        Dim Blank_Values_General_Cx As String

        ' The column list and the value list below match purely by position, 64 entries each;
        ' adding or moving a column means editing both lists at the same spot, and moving a '?'
        ' also changes the order the parameters must follow.
        Blank_Collumns_General_Cx = "Numeracao, CodigoVenda, CodigoCaixa, CodigoCliente, NomeCliente,"
        Blank_Collumns_General_Cx &= "ValorVenda, ValorTributaval, DataRegistoDiario, PrazoEmDias, Username,"
        Blank_Collumns_General_Cx &= "ValorCliente, ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro,"
        Blank_Collumns_General_Cx &= "AnoEconomico, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes, Confirmada,"
        Blank_Collumns_General_Cx &= "CMV, ImpostoDeConsumo, Hora, Minuto, EstadoDoDocumento,"
        Blank_Collumns_General_Cx &= "LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda, ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado,"
        Blank_Collumns_General_Cx &= "UsernameDoModificador, CodigoDeBarrasDaVenda, Segundo, TipoDeEmissao, ValorAindaNaoLiquidado,"
        Blank_Collumns_General_Cx &= "NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft,NomeCompletoDoUtilizador, MotivoDaIsencao, QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento, DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, AcordosXML, OrderReferencesAGT, ReferencesAGT, CodigoActividadeEconomicaAGT, LocalDeEntregaDosprodutos, EstadoDeRectificacaoPorNC, VendaPadrao, UsuarioMesmo, FoiEfectivada, CodigoFacturaAGT, CodigoFacturaSige, Aux1, Aux2, CodigoCaixaIndividual, NotificarVencimento"

        Blank_Values_General_Cx = Numeracao_Pronta & ", '" & Codigo_da_venda_Pronto & "', ?, ?, ?,"
        ' By position, PrazoEmDias receives Imposto_de_consumo_zero, and on the following lines
        ' NumeroDePrestacoes receives Desconto_financeiro_zero, CodigoEncomenda receives ValorZero
        ' and QuatroDigitosDoHash receives CodigoDaExencao; all are zero or empty, so the row
        ' still starts blank.
        Blank_Values_General_Cx &= "'" & ValorZero & "', '" & ValorZero & "', '" & Data_Envio & "', '" & Imposto_de_consumo_zero & "',?,"
        Blank_Values_General_Cx &= "'" & ValorZero & "', '" & ValorZero & "', '" & ValorZero & "', '" & ValorZero & "', '" & ValorZero & "',"
        Blank_Values_General_Cx &= "" & Ano_Economico50 & ", '" & ValorZero & "', '" & ValorZero & "', '" & Desconto_financeiro_zero & "', False,"
        Blank_Values_General_Cx &= "'" & ValorZero & "', '" & ValorZero & "', " & Now.Hour & ", " & Now.Minute & ", '" & Novo_Estado_2 & "',"
        Blank_Values_General_Cx &= "False, False, '" & ValorZero & "', '" & ValorZero & "', '" & Data_Envio & "', '" & Descricao_Alteracao & "',"
        Blank_Values_General_Cx &= "?, '" & Codigo_da_venda_Pronto & "', " & Now.Second & ", ?, '" & ValorZero & "',"
        ' MotivoDaIsencao starts as the text "IVA" and confirmation replaces it with "Nenhum".
        Blank_Values_General_Cx &= "?, ?, '" & ZeroStrg & "', ?, '" & MotivoDaIsencao & "',"
        Blank_Values_General_Cx &= "'" & CodigoDaExencao & "', '" & Data_Envio & "', '" & ZeroStrg & "', '" & Data_Envio & "', ?,"
        Blank_Values_General_Cx &= "?, ?, ?, '" & ZeroStrg & "', '" & ZeroStrg & "',"
        ' EstadoDeRectificacaoPorNC starts as 'N', so loaders give Foi_Rectificada False until
        ' ACTUALIZAR_ESTADO_DE_RECTIFICACAO writes "T".
        Blank_Values_General_Cx &= "'" & ZeroStrg & "', ?, ?, 'N', " & VendaPadrao & ", ?,"
        Blank_Values_General_Cx &= "False, '" & ZeroStrg & "', '" & ZeroStrg & "', '" & ZeroStrg & "', '" & ZeroStrg & "', ?, False"

        SQL_Collumns = Blank_Collumns_General_Cx
        SQL_Values = Blank_Values_General_Cx
        SQL_Sentense_single = "INSERT INTO tb03Encomendas (" & SQL_Collumns & ") VALUES (" & SQL_Values & ")"

        nova_caixa_conex_comando.CommandText = SQL_Sentense_single
        nova_caixa_conex_comando.CommandType = CommandType.Text
        nova_caixa_conex_comando.Connection = nova_caixa_conex

        ' The values hold seventeen '?' and OleDb binds them by order, not by name, so these calls
        ' must follow this sequence: CodigoCaixa, CodigoCliente, NomeCliente, Username,
        ' UsernameDoModificador, TipoDeEmissao, NifDoCliente, TelefoneDoCliente,
        ' NomeCompletoDoUtilizador, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente,
        ' OrigemDoDocumento, CodigoActividadeEconomicaAGT, LocalDeEntregaDosprodutos,
        ' UsuarioMesmo, CodigoCaixaIndividual. If(x, "") replaces Nothing with an empty string
        ' before binding.
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CodigoCaixa50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CodigoCliente50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Nome_Cliente50, ""))
        ' User50 fills both Username and UsernameDoModificador, so the creator is recorded as the
        ' last modifier until confirmation overwrites it.
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Username50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Username50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Tipo_de_Emissao50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Nif_Cli50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Telefone_Cli50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(NomeCompletoDoUsuario50, ""))
        ' NossoEnderecoXML50 fills both EnderecoDeCargaXML and EnderecoDeDescargaXML, and the
        ' client's address goes only into MoradaDoCliente; confirmation or
        ' ACTUALIZAR_ENDERECO_DE_DESCARGA_XML can later replace the unloading address.
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(NossoEnderecoXML50), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(NossoEnderecoXML50), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(EnderecoXMLDoCliente50), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Origem_P_ou_M_ou_I50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CAEdaActividade50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(LocalDeEntregaDosProdutos50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(UserAcess50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CodigoCaixaIndividual50, ""))

        ' A failing INSERT surfaces as an exception from ExecuteReader, so reaching the Return
        ' means the statement ran.
        Reader_caixa = nova_caixa_conex_comando.ExecuteReader
        nova_caixa_conex.Close()


        Return Codigo_da_venda_Pronto

    End Function

    ''' <summary>
    ''' Creates the standard sale by calling ADICIONAR_VENDA_INICIALIZADA with emission type "0", so
    ''' the row gets CodigoVenda "0" and VendaPadrao True, and the returned "0" is passed back.
    ''' Client fields are fixed literals, and Username50 is recorded as both the user and
    ''' UsuarioMesmo. No existence check runs first, so each call adds another row with code "0".
    ''' </summary>
    Public Function CHAMAR_VENDA_PADRAO(Ano50 As Integer, IdCx50 As String, IdCaixaInd50 As String, EnderecoXML80 As Object, Username50 As String, NomeFunc50 As String) As String
        '-----------------procedimeneto padrao de inicializacao da venda eh invocado
        '-----------pode ser feito a partir da app Movel ou a partir de uma finalizacao doutra venda que nao esta concluida
        Dim VendaPadrao As New Encomenda444(String_de_conexao_local80)
        Dim CodigoVenda, CodigoCliente As String
        Dim Ano_Economico As Integer
        Dim DataVendaActual As Date = Now
        Dim Nif_Cli, Telefone_Cli As String
        Dim Numeracao50 As String
        Dim NomeDoCliente As String
        Dim EnderecoXML90, EnderecoXML99
        Dim Estado50 As String
        Dim origemDoDocumento As String
        Dim Novo_Codigo_da_venda1 As String

        CodigoVenda = "0"
        CodigoCliente = "FR"
        Numeracao50 = CodigoVenda
        Ano_Economico = Ano50
        Nif_Cli = "999999999"
        Telefone_Cli = "9xxxxxxxx"
        Estado50 = "0"
        EnderecoXML90 = EnderecoXML80
        EnderecoXML99 = EnderecoXML80
        origemDoDocumento = "P"
        NomeDoCliente = "Aqui"

        Dim Quatro_dig_AAA = "xxxx"

        ' Arguments match by position: Quatro_dig_AAA lands in CAEdaActividade50 and so in
        ' CodigoActividadeEconomicaAGT, NomeDoCliente goes to both NomeCliente and
        ' LocalDeEntregaDosprodutos, and EnderecoXML80 goes to the loading, unloading and client
        ' address columns.
        Novo_Codigo_da_venda1 = VendaPadrao.ADICIONAR_VENDA_INICIALIZADA(IdCx50, IdCaixaInd50, Ano_Economico, CodigoCliente, NomeDoCliente, DataVendaActual, Estado50, Nif_Cli, Telefone_Cli, origemDoDocumento, EnderecoXML90, EnderecoXML99, Username50, Username50, NomeFunc50, Quatro_dig_AAA, NomeDoCliente)

        Return Novo_Codigo_da_venda1
    End Function

    ''' <summary>
    ''' Turns a row created by ADICIONAR_VENDA_INICIALIZADA into a confirmed sale with one UPDATE
    ''' keyed by Codigo_Venda50. It writes amounts, client data, the document code, addresses and
    ''' currency, and sets Confirmada and NotificarVencimento to True. It returns True only when
    ''' exactly one row changed, so an unknown code yields False rather than an error.
    ''' </summary>
    Public Function CONFIRMAR_VENDA_ACTUALIZANDO_A2(Codigo_Caixa50 As String, CodigoCaixaInd50 As String, Codigo_do_no_saft50 As String, Codigo_Venda50 As String, Novo_codigo_do_Cliente50 As String, Apelido_do_Cliente50 As String, Valor_da_Venda50 As Double, Imposto_de_consumo50 As Double, Prazo_Pagamento50 As Integer, Valor_pago_no_Banco50 As Double, Valor_pago_na_Caixa50 As Double, Valor_a_pagar_a_Prazo50 As Double, Valor_Entregue50 As Double, Taxa_de_Juros50 As Double, Numero_de_prestacoes50 As Integer, CMV50 As Double, Desconto_Comercial50 As Double, Desconto_financeiro50 As Double, Tipo_de_Documento50 As String, Nif_Cli50 As String, Telef_Cli5 As String, Valor_Tributavel50 As Double, Quatro_digitos_da_Assinatura50 As String, Data_Envio50 As Date, Formas_de_pagamento50 As String, Endereco_de_DescargaXML51 As Object, Morada_do_ClienteXML52 As Object, OrigemDoDocumento_P_ou_M50 As String, Username50 As String, UsuarioMesmo50 As String, LancarTodaVenda50 As Boolean, cODIGOmOEDA50 As String, tAXACAMBIO50 As Double, OrderReferencesXML50 As Object, ReferencesXML50 As Object, CodigoDaActividadeEconomica50 As String, LocalDeEntregaDosProdutos50 As String, DataEntregaPrevista50 As Date) As Boolean
        '------------------esta clase so serve para confirmar uma venda. Ou quando esta eh uma venda que veio duma encomenda


        Dim Codigo_da_venda_Pronto As String 'N
        Dim MotivoDaIsencao As String
        Dim CodigoDaExencao As String
        Dim Quarto_dig_da_Assinatura_AAA As String
        Dim Data_desta_alteracao_de_estado As Date
        Dim Numeracao_Pronta As String
        Dim Username_Modificador As String
        Dim Novo_Estado_2 As String
        Dim Descricao_Alteracao As String
        Dim Codigo_da_Foto, Novo_Estado1, Tempo_Actual As String
        Dim Novo_N_de_documento As Integer
        Dim D_Ano, D_Codigo_usuario, D_Codigo_Caixa, D_Codigo_Caixa_Ind, D_Codigo_Cliente, D_Apelido_Cliente As String
        Dim D_Valor_Venda, Hora_Venda, Min_Venda, Seg_Venda As Integer
        Dim D_Valor_Tributavel As Integer
        Dim D_DataRegisDi, D_Data_Envio As Date
        Dim D_Prazo, D_Valor_Cliente, D_Valor_Caixa, D_Valor_Banco, D_Desc, D_Descfi, D_Ano_Eco, D_Valor_Liq As String
        Dim D_taxa_de_juros, D_Num_Pre As String
        Dim D_conf As String
        Dim D_C_M_V, D_imposto, D_Hora, D_Min, D_EstaR As String
        Dim D_Foi_Entregue, D_Entrou_na_tesou, D_Lancado As String
        Dim D_Cod_Encomen, D_Valor_Adiantado As String
        Dim D_Ultima_modificacao As String
        Dim D_Motivo_da_mod, D_User_modificador As String
        Dim D_Codigo_de_barras As String
        Dim D_Seg, D_TiposDeEmis, D_Valor_aindaN0LiquidadoVenda As String
        Dim D_NifDoCliente, D_TelefoneDoCliente, D_Codigo_do_documento_no_Saft As String
        Dim D_NomeCompletoDo_Operador, D_MotivoDaIsencao, D_QuatroDigHash As String
        Dim D_DataEnvioDaMercadoria As String
        Dim D_DataDaEntrega As String
        Dim D_FormasDePagamento As String
        Dim D_EnderecoDeCargaXML As String
        Dim D_Endereco_de_Descarga As String
        Dim D_MoradaDoClienteXML As String 'N
        Dim D_OrigemDoDocumento As String
        Dim D_AcordosXML As String 'N
        Dim D_OrderReferencesAGT As String 'N
        Dim D_ReferencesAGT As String 'N
        Dim D_CodigoActividadeEconomicaAGT As String
        Dim D_LocalDeEntregaDosprodutos As String
        Dim D_EstadoDeRectificacaoPorNC As String 'N
        Dim D_VendaPadrao As String 'N
        Dim D_UsuarioMesmo As String 'N
        Dim D_NotificarVencimento As String
        Dim D_FoiEfectivada As String
        Dim D_CodigoFacturaAGT As String
        Dim D_CodigoFacturaSige As String
        Dim D_CodigoCaixaInd As String


        Data_desta_alteracao_de_estado = Now.Date
        ' Tempo_Actual is built by COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT from today's date and
        ' the current hour, minute and second, and becomes DataDaUltimaModificacao.
        Tempo_Actual = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Data_desta_alteracao_de_estado, Now.Hour, Now.Minute, Now.Second)
        Username_Modificador = Username50
        Descricao_Alteracao = "Finalização da venda"
        MotivoDaIsencao = "Nenhum"


        Dim Hora, Minuto, Segundo As Integer
        Hora = Now.Hour
        Minuto = Now.Minute
        Segundo = Now.Second
        Dim List1(), List2() As String


        Dim nova_caixa_conex = New OleDb.OleDbConnection
        Dim nova_caixa_conex_comando = New OleDb.OleDbCommand

        nova_caixa_conex.ConnectionString = String_de_conexao_local80

        nova_caixa_conex.Open()

        Dim NotificarVencimento50 As Boolean = True

        Dim Registos_afectados As Integer
        Dim D_Nao_Tem, D_Codigo_da_Foto, D_Regalia As String 'N
        Dim Reader_caixa As OleDb.OleDbDataReader
        Dim GarantiasProdutosCollumns, LinhasProdutosCollumns, EnderecosCollumns, ReferenciasCollumns, SQL_Collumns, SQL_Values, SQL_Sentense As String
        Dim Blank_Collumns_General_Cx As String
        Dim CustomCollumns As String


        Dim Blank_Values_General_Cx As String


        Dim VValor_Pago_Na_Caixa_e_Banco_para_confirmar, VValor_A_Prazoo_para_confirmar As Double
        ' ValorAdiantado is stored as cash plus bank, e.g. 3000 in cash and 2000 by bank gives
        ' 5000; the credit amount goes separately into ValorCliente and ValorAindaNaoLiquidado.
        VValor_Pago_Na_Caixa_e_Banco_para_confirmar = Valor_pago_no_Banco50 + Valor_pago_na_Caixa50

        SQL_Collumns = "CodigoCliente = ?, NomeCliente = ?, ValorVenda = '" & Valor_da_Venda50 & "', ValorTributaval = '" & Valor_Tributavel50 & "', PrazoEmDias = " & Prazo_Pagamento50 & ","
        SQL_Collumns &= "ValorCliente = '" & Valor_a_pagar_a_Prazo50 & "', ValorCaixa = '" & Valor_pago_na_Caixa50 & "',"
        SQL_Collumns &= "ValorBanco = '" & Valor_pago_no_Banco50 & "', DescontoComercial = '" & Desconto_Comercial50 & "', DescontoFinanceiro = '" & Desconto_financeiro50 & "', ValorLiquidoEntregue = '" & Valor_Entregue50 & "',"
        ' TaxaJuros is written without quotes, so InvariantCulture keeps a dot as decimal
        ' separator, e.g. 2.5 stays 2.5; a comma there would split the number into two SQL tokens.
        SQL_Collumns &= "TaxaJuros = " & Taxa_de_Juros50.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", NumeroDePrestacoes = " & Numero_de_prestacoes50 & ", "
        SQL_Collumns &= "Confirmada = True, CMV = '" & CMV50 & "', ImpostoDeConsumo = '" & Imposto_de_consumo50 & "', Hora = " & Hora & ","
        SQL_Collumns &= "Minuto = " & Minuto & ", ValorAdiantado = '" & VValor_Pago_Na_Caixa_e_Banco_para_confirmar & "', DataDaUltimaModificacao = '" & Tempo_Actual & "',"
        SQL_Collumns &= "MotivoDaAlteracaoDoEstado = '" & Descricao_Alteracao & "', UsernameDoModificador = ?,"
        SQL_Collumns &= "Segundo = " & Segundo & ", TipoDeEmissao = ?, ValorAindaNaoLiquidado = '" & Valor_a_pagar_a_Prazo50 & "',"
        SQL_Collumns &= "NifDoCliente = ?, TelefoneDoCliente = ?,"
        ' Data_Envio50 fills both DataEnvioDaMercadoria and DataDaEntrega; DataEntregaPrevista
        ' takes its own argument on the next line.
        SQL_Collumns &= "CodigoDoDocumentoNoSaft = ?, MotivoDaIsencao = '" & MotivoDaIsencao & "', QuatroDigitosDoHash = ?, DataEnvioDaMercadoria = '" & Data_Envio50 & "', DataDaEntrega = '" & Data_Envio50 & "', FormasDePagamento = ?, EnderecoDeDescargaXML = ?, MoradaDoCliente = ?, OrigemDoDocumento = ?, CodigoMoeda = ?, TaxaDeCambio = '" & tAXACAMBIO50 & "', OrderReferencesAGT = ?, ReferencesAGT = ?, CodigoActividadeEconomicaAGT = ?, LocalDeEntregaDosprodutos = ?,"
        SQL_Collumns &= "DataEntregaPrevista = '" & DataEntregaPrevista50 & "', NotificarVencimento = " & NotificarVencimento50 & ""

        ' OleDb binds the 18 '?' by order: CodigoCliente, NomeCliente, UsernameDoModificador,
        ' TipoDeEmissao, NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft,
        ' QuatroDigitosDoHash, FormasDePagamento, EnderecoDeDescargaXML, MoradaDoCliente,
        ' OrigemDoDocumento, CodigoMoeda, OrderReferencesAGT, ReferencesAGT,
        ' CodigoActividadeEconomicaAGT and LocalDeEntregaDosprodutos, then the CodigoVenda of the
        ' WHERE, which must stay the last parameter added.
        SQL_Sentense = "UPDATE tb03Encomendas SET " & SQL_Collumns & " WHERE CodigoVenda = ?"

        nova_caixa_conex_comando.CommandText = SQL_Sentense
        nova_caixa_conex_comando.CommandType = CommandType.Text
        nova_caixa_conex_comando.Connection = nova_caixa_conex

        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Novo_codigo_do_Cliente50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Apelido_do_Cliente50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Username_Modificador, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Tipo_de_Documento50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Nif_Cli50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Telef_Cli5, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Codigo_do_no_saft50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Quatro_digitos_da_Assinatura50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Formas_de_pagamento50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(Endereco_de_DescargaXML51), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(Morada_do_ClienteXML52), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(OrigemDoDocumento_P_ou_M50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(cODIGOmOEDA50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(OrderReferencesXML50), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CStr(ReferencesXML50), ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(CodigoDaActividadeEconomica50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(LocalDeEntregaDosProdutos50, ""))
        nova_caixa_conex_comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Reader_caixa = nova_caixa_conex_comando.ExecuteReader
        ' RecordsAffected reports how many rows the UPDATE changed and is read before the
        ' connection closes; 0 means no row had that CodigoVenda.
        Registos_afectados = Reader_caixa.RecordsAffected

        nova_caixa_conex.Close()

        ' Exactly one row is success. Zero rows, from an unknown code, returns False, and so do
        ' several rows, such as multiple standard sales sharing "0", even though those rows were
        ' all updated.
        If Registos_afectados = 1 Then

            Dim tipoT As String = "Venda"

            Dim tipoRef As String = Codigo_Venda50

            Dim entidade As String = Novo_codigo_do_Cliente50

            Dim DataActualNS As Date = Now.Date

            Dim Historico As String = "Venda de mercadoria"

            Dim Montante_tot_credito As Double = Valor_pago_na_Caixa50 + Valor_pago_no_Banco50

            If LancarTodaVenda50 And Montante_tot_credito > 0 Then

            End If
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Writes the financial discount and the agreements text of one sale in a single UPDATE and
    ''' returns True only when exactly one row matched. The discount is placed in the SQL text,
    ''' while the XML is bound first and the sale code second, matching the order of the two '?'.
    ''' </summary>
    Public Function ACTUALIZAR_ACORDOS_XML(CodigoVenda50 As String, DescontoGlobal50 As Double, AcordosXML50 As String) As Boolean


        Dim acordos_conec = New OleDb.OleDbConnection
        Dim acordos_comando = New OleDb.OleDbCommand
        Dim Reader_caixa As OleDb.OleDbDataReader

        acordos_conec.ConnectionString = String_de_conexao_local80

        acordos_conec.Open()

        Dim Registos_afectados As Integer
        Dim SQL_Sentense_col_values, SQL_sentence As String


        SQL_Sentense_col_values = "DescontoFinanceiro = '" & DescontoGlobal50 & "', AcordosXML = ?"

        SQL_sentence = "UPDATE tb03Encomendas SET " & SQL_Sentense_col_values & " WHERE CodigoVenda = ?"


        acordos_comando.CommandText = SQL_sentence
        acordos_comando.CommandType = CommandType.Text
        acordos_comando.Connection = acordos_conec
        acordos_comando.Parameters.AddWithValue("?", If(AcordosXML50, ""))
        acordos_comando.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        Reader_caixa = acordos_comando.ExecuteReader

        Registos_afectados = Reader_caixa.RecordsAffected

        acordos_conec.Close()


        If Registos_afectados = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Marks the row whose CodigoVenda equals CodigoEncomendaSige50 as carried out. It sets
    ''' FoiEfectivada True, stores both invoice codes, and turns NotificarVencimento off, undoing
    ''' the True that confirmation wrote. It returns True only when exactly one row matched.
    ''' </summary>
    Public Function ACTUALIZAR_EFECTIVACAO(CodigoEncomendaSige50 As String, CodigoVendaSIge50 As String, CodigoVendaAGT50 As String) As Boolean


        Dim acordos_conec = New OleDb.OleDbConnection
        Dim acordos_comando = New OleDb.OleDbCommand
        Dim Reader_caixa As OleDb.OleDbDataReader
        ' VenderPorKilos is a constant False whose only role here is to supply the
        ' NotificarVencimento value.
        Dim VenderPorKilos As Boolean = False
        acordos_conec.ConnectionString = String_de_conexao_local80

        acordos_conec.Open()

        Dim Registos_afectados As Integer
        Dim SQL_Sentense_col_values, SQL_sentence As String

        SQL_Sentense_col_values = "FoiEfectivada = True, CodigoFacturaSige = ?, CodigoFacturaAGT = ?, NotificarVencimento = " & VenderPorKilos & ""

        SQL_sentence = "UPDATE tb03Encomendas SET " & SQL_Sentense_col_values & " WHERE CodigoVenda = ?"


        acordos_comando.CommandText = SQL_sentence
        acordos_comando.CommandType = CommandType.Text
        acordos_comando.Connection = acordos_conec
        ' The parameter order follows the SQL: the Sige invoice code, the AGT invoice code, then
        ' the order code for the WHERE.
        acordos_comando.Parameters.AddWithValue("?", If(CodigoVendaSIge50, ""))
        acordos_comando.Parameters.AddWithValue("?", If(CodigoVendaAGT50, ""))
        acordos_comando.Parameters.AddWithValue("?", If(CodigoEncomendaSige50, ""))

        Reader_caixa = acordos_comando.ExecuteReader

        Registos_afectados = Reader_caixa.RecordsAffected

        acordos_conec.Close()


        If Registos_afectados = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the raw AcordosXML value as Object, since no return type is declared, so a NULL
    ''' column comes back as DBNull rather than Nothing. When no row has the code, Read returns
    ''' False and Item(0) throws.
    ''' </summary>
    Public Function BUSCAR_OS_ACORDOS_XML(Codigo_Venda50 As String)

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT AcordosXML FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5 & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim BUSCAR_OS_ACORDOS_XML_resp As Object

        BUSCAR_OS_ACORDOS_XML_resp = Leitor1_product.Item(0)

        agente1_Oleconex.Close()

        Return BUSCAR_OS_ACORDOS_XML_resp


    End Function

    ''' <summary>
    ''' Reads one numeric column of a sale, chosen by name at run time. A column name cannot be a
    ''' parameter, so NOME_DE_COLUNA_EXISTENTE checks it against the table schema and brackets it
    ''' before it enters the SQL text. The value is converted implicitly to Double, so a NULL or
    ''' non-numeric value throws, as does a code with no row.
    ''' </summary>
    Public Function buscar_valor_double_de_uma_venda(CodigoVenda50 As String, Coluna50 As String) As Double


        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        ' An unknown column raises ArgumentException; the Catch closes the connection opened just
        ' above and rethrows the same exception.
        Try
            TodasAsColunas5 = "SELECT " & NOME_DE_COLUNA_EXISTENTE(agente1_Oleconex, Coluna50) & " FROM tb03Encomendas"
        Catch
            agente1_Oleconex.Close()
            Throw
        End Try

        Verificacao5 = TodasAsColunas5 & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim BUSCAR_OS_ACORDOS_XML_resp As Double

        BUSCAR_OS_ACORDOS_XML_resp = Leitor1_product.Item(0)

        agente1_Oleconex.Close()

        Return BUSCAR_OS_ACORDOS_XML_resp


    End Function

    ''' <summary>
    ''' Subtracts a payment from ValorAindaNaoLiquidado inside the UPDATE, so the database works
    ''' from its current balance instead of a value read earlier; e.g. 10000 owed and 2500 paid
    ''' leaves 7500. Nothing bounds the result, so paying 12000 on 10000 leaves -2000. It returns
    ''' True only when exactly one row changed.
    ''' </summary>
    Public Function DIMINUIR_VALOR_RESIDUAL(Codigo_Venda0 As String, Valor_pago_agora50 As Double) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim SQL_Sentense_colv As String
        Dim Quantos_campi_foram_modificado As Integer

        Dim SQL_Sentense_col2 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        SQL_Sentense_colv = "ValorAindaNaoLiquidado = ValorAindaNaoLiquidado - '" & Valor_pago_agora50 & "'"

        SQL_Sentense_col2 = "UPDATE tb03Encomendas SET " & SQL_Sentense_colv & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = SQL_Sentense_col2

        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda0, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader


        Quantos_campi_foram_modificado = Leitor1_product.RecordsAffected

        agente1_Oleconex.Close()

        If Quantos_campi_foram_modificado = 1 Then

            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Flags a sale as annulled by setting EstadoDoDocumento to 'A' and storing Motivo50 as the
    ''' reason; no other column is touched. It returns True only when exactly one row changed.
    ''' </summary>
    Public Function ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A(Codigo_Venda50 As String, Motivo50 As String) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim SQL_Sentense_colv As String
        Dim Quantos_campi_foram_modificado As Integer

        Dim SQL_Sentense_col2 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()


        SQL_Sentense_colv = "EstadoDoDocumento = 'A', MotivoDaAlteracaoDoEstado = ?"

        SQL_Sentense_col2 = "UPDATE tb03Encomendas SET " & SQL_Sentense_colv & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = SQL_Sentense_col2

        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        ' The reason is bound first and the sale code second, the order of the '?' in the
        ' statement.
        agente1_Olecoman.Parameters.AddWithValue("?", If(Motivo50, ""))
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader


        Quantos_campi_foram_modificado = Leitor1_product.RecordsAffected

        agente1_Oleconex.Close()

        If Quantos_campi_foram_modificado = 1 Then

            Return True
        Else
            Return False

        End If

    End Function

    Public Function ANULAR_COMPLETAMENTE_A_ENCOMENDA(Codigo_Venda50 As String, CodigoAGT50 As String, Motivo50 As String, Username50 As String, UsuarioMesmo50 As String, cONTROLAR_DATA_EXPIRACAO50 As Boolean) As Boolean

        'aqui nao se pode anular pois para anular a Tesouraria deve ser chamada e ela que trata se pode anular ou nao

    End Function

    ''' <summary>
    ''' Overwrites the Desconto and ImpostoDeConsumo columns of one sale. The loaders read
    ''' ImpostoDeConsumo back as Valor_Total_IVA, so this also changes the Valor_Total_Com_imposto
    ''' they derive. It returns True only when exactly one row changed.
    ''' </summary>
    Public Function ACTUALIZAR_SO_O_DESCONTO_e_o_Imposto_de_Consumo(Codigo_Venda50 As String, Desconto50 As Double, Imposto_de_consumo50 As Double) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim SQL_Sentense_colv As String
        Dim Quantos_campi_foram_modificado As Integer

        Dim SQL_Sentense_col2 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        SQL_Sentense_colv = "Desconto = '" & Desconto50 & "', ImpostoDeConsumo = '" & Imposto_de_consumo50 & "'"

        SQL_Sentense_col2 = "UPDATE tb03Encomendas SET " & SQL_Sentense_colv & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = SQL_Sentense_col2

        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader


        Quantos_campi_foram_modificado = Leitor1_product.RecordsAffected

        agente1_Oleconex.Close()

        If Quantos_campi_foram_modificado = 1 Then

            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Stores the rectification state exactly as given, without changing its case. The loaders and
    ''' buscar_estado_de_rectificacao_string upper-case it, so "t" and "T" both read back as
    ''' rectified. It returns True only when exactly one row changed.
    ''' </summary>
    Public Function ACTUALIZAR_ESTADO_DE_RECTIFICACAO(Codigo_Venda50 As String, Estado50 As String) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim SQL_Sentense_colv As String
        Dim Quantos_campi_foram_modificado As Integer

        Dim SQL_Sentense_col2 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        SQL_Sentense_colv = "EstadoDeRectificacaoPorNC = ?"

        SQL_Sentense_col2 = "UPDATE tb03Encomendas SET " & SQL_Sentense_colv & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = SQL_Sentense_col2

        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Estado50, ""))
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader


        Quantos_campi_foram_modificado = Leitor1_product.RecordsAffected

        agente1_Oleconex.Close()

        If Quantos_campi_foram_modificado = 1 Then

            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Overwrites only DescontoFinanceiro. ACTUALIZAR_ACORDOS_XML writes the same column together
    ''' with the agreements, so whichever call runs last decides the stored discount. It returns
    ''' True only when exactly one row matched.
    ''' </summary>
    Public Function ACTUALIZAR_SO_O_DESCONTO_FINANCEIRO(Codigo_Venda50 As String, Desconto50 As Double) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim SQL_Sentense_colv As String
        Dim Quantos_campi_foram_modificado As Integer

        Dim SQL_Sentense_col2 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        SQL_Sentense_colv = "DescontoFinanceiro = '" & Desconto50 & "'"

        SQL_Sentense_col2 = "UPDATE tb03Encomendas SET " & SQL_Sentense_colv & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = SQL_Sentense_col2

        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader


        Quantos_campi_foram_modificado = Leitor1_product.RecordsAffected

        agente1_Oleconex.Close()

        If Quantos_campi_foram_modificado = 1 Then

            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Replaces a sale's unloading address and, in the same statement, sets
    ''' LocalDeEntregaDosprodutos to the fixed text "Ali"; the Object argument is turned into text
    ''' with CStr before binding. It returns True only when exactly one row matched.
    ''' </summary>
    Public Function ACTUALIZAR_ENDERECO_DE_DESCARGA_XML(IdVenda50 As String, EnderecoDeDescargaxML50 As Object) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim SQL_Sentense_colv As String
        Dim Quantos_campi_foram_modificado As Integer

        Dim SQL_Sentense_col2 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        SQL_Sentense_colv = "EnderecoDeDescargaXML = ?, LocalDeEntregaDosprodutos = '" & "Ali" & "'"

        SQL_Sentense_col2 = "UPDATE tb03Encomendas SET " & SQL_Sentense_colv & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = SQL_Sentense_col2

        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(CStr(EnderecoDeDescargaxML50), ""))
        agente1_Olecoman.Parameters.AddWithValue("?", If(IdVenda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader


        Quantos_campi_foram_modificado = Leitor1_product.RecordsAffected

        agente1_Oleconex.Close()

        If Quantos_campi_foram_modificado = 1 Then

            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Deletes a sale only while ValorVenda is still 0, as ADICIONAR_VENDA_INICIALIZADA leaves it.
    ''' Once confirmation stores a non-zero value the same call deletes nothing and returns False.
    ''' It returns True only when exactly one row was removed.
    ''' </summary>
    Public Function EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA(Codigo_Venda50 As String) As Boolean

        Dim SQL_Sentense_1 As String
        Dim Agente1_Ole As New OleDb.OleDbConnection
        Dim Agente1_Olecom As New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim Numero_de_registos_afectados As Integer = 0

        SQL_Sentense_1 = "DELETE FROM tb03Encomendas WHERE CodigoVenda = ? and ValorVenda = 0"

        Agente1_Ole.ConnectionString = String_de_conexao_local80
        Agente1_Ole.Open()

        Agente1_Olecom.CommandText = SQL_Sentense_1
        Agente1_Olecom.CommandType = CommandType.Text
        Agente1_Olecom.Connection = Agente1_Ole
        Agente1_Olecom.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        Leitor1_product = Agente1_Olecom.ExecuteReader

        Numero_de_registos_afectados = Leitor1_product.RecordsAffected
        Agente1_Ole.Close()


        If Numero_de_registos_afectados = 1 Then

            Return True

        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Loads one sale by CodigoVenda into a new Encomenda444 with the same connection string.
    ''' Columns are read by index, so the order of the list below is binding: inserting a column
    ''' shifts every later index. Each Item is converted implicitly to its property's type, so a
    ''' NULL in any read column throws. The Finally closes the connection whether the load succeeds
    ''' or throws, including when no row matches and Item(0) fails.
    ''' </summary>
    Public Function BUSCAR_UMA_ENCOMENDA(Codigo_da_Venda50 As String) As Encomenda444

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        Dim Blank_Collumns_General_Cx2 As String
        Dim Blank_Collumns_General_Cx1 As String
        Dim Blank_Collumns_General_Cx As String
        Dim Restricao_geral As String
        Dim SQL_Sentense_1 As String

        ' The pieces are joined without spaces; each ends in a comma, so "ValorTributaval," runs
        ' straight into "DataRegistoDiario" and the list stays valid. A column's index is its
        ' position counted from 0, e.g. CodigoDoDocumentoNoSaft is 36 and
        ' EstadoDeRectificacaoPorNC is 45.
        Blank_Collumns_General_Cx2 = "CodigoVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"
        Blank_Collumns_General_Cx1 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"
        Blank_Collumns_General_Cx = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"
        Blank_Collumns_General_Cx &= "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"
        Blank_Collumns_General_Cx &= "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
        Blank_Collumns_General_Cx &= "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"
        Blank_Collumns_General_Cx &= "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"
        Blank_Collumns_General_Cx &= "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoActividadeEconomicaAGT, EstadoDeRectificacaoPorNC, FoiRectificada"


        Restricao_geral = " WHERE CodigoVenda = ?"

        TodasAsColunas5 = Blank_Collumns_General_Cx2 & Blank_Collumns_General_Cx1 & Blank_Collumns_General_Cx

        SQL_Sentense_1 = "SELECT " & TodasAsColunas5 & " FROM tb03Encomendas"


        Verificacao5 = SQL_Sentense_1 & Restricao_geral


        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_da_Venda50, ""))

        Try
        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        ' The result is a new object, so the instance this method is called on keeps its own
        ' properties unchanged.
        Dim Esta_encomenda_Pronta As New Encomenda444(String_de_conexao_local80)
        Esta_encomenda_Pronta.Numero_venda = 1
        Esta_encomenda_Pronta.Codigo_Venda = Leitor1_product.Item(0)
        Esta_encomenda_Pronta.Codigo_Cliente = Leitor1_product.Item(1)
        Esta_encomenda_Pronta.Nome_Cliente = Leitor1_product.Item(2)
        Esta_encomenda_Pronta.Valor_Total_sem_imposto = Leitor1_product.Item(3)
        Esta_encomenda_Pronta.ValorTributavel = Leitor1_product.Item(4)
        Esta_encomenda_Pronta.DataVenda = Leitor1_product.Item(5)
        Esta_encomenda_Pronta.Prazo_em_dias = Leitor1_product.Item(6)
        Esta_encomenda_Pronta.Username = Leitor1_product.Item(7)
        Esta_encomenda_Pronta.Valor_a_prazo = Leitor1_product.Item(8)
        Esta_encomenda_Pronta.Valor_a_caixa = Leitor1_product.Item(9)
        Esta_encomenda_Pronta.Valor_a_banco = Leitor1_product.Item(10)
        Esta_encomenda_Pronta.Valor_Desconto_Comercial = Leitor1_product.Item(11)
        Esta_encomenda_Pronta.Valor_Desconto_Financeiro = Leitor1_product.Item(12)
        Esta_encomenda_Pronta.AnoEconomico = Leitor1_product.Item(13)
        Esta_encomenda_Pronta.Valor_Entregue = Leitor1_product.Item(14)
        Esta_encomenda_Pronta.Taxa_de_Juros = Leitor1_product.Item(15)
        Esta_encomenda_Pronta.Numero_de_prestacoes = Leitor1_product.Item(16)

        Esta_encomenda_Pronta.Foi_Confirmada = Leitor1_product.Item(17)
        Esta_encomenda_Pronta.CMV = Leitor1_product.Item(18)
        Esta_encomenda_Pronta.Valor_Total_IVA = Leitor1_product.Item(19)
        ' Computed only after index 19 is read: ValorVenda 1000 and ImpostoDeConsumo 140 give
        ' 1140.
        Esta_encomenda_Pronta.Valor_Total_Com_imposto = Esta_encomenda_Pronta.Valor_Total_sem_imposto + Esta_encomenda_Pronta.Valor_Total_IVA
        Esta_encomenda_Pronta.Hora_Venda = Leitor1_product.Item(20)


        Esta_encomenda_Pronta.Minuto_Venda = Leitor1_product.Item(21)
        Esta_encomenda_Pronta.Estado_do_documento = Leitor1_product.Item(22)

        Esta_encomenda_Pronta.Lancado_na_tesouraria = Leitor1_product.Item(23)

        Esta_encomenda_Pronta.Lancado_na_Contabilidade = Leitor1_product.Item(24)

        Esta_encomenda_Pronta.Codigo_Encomenda = Leitor1_product.Item(25)
        Esta_encomenda_Pronta.Valor_adiantado = Leitor1_product.Item(26)
        Esta_encomenda_Pronta.DataUltimaModificacao = Leitor1_product.Item(27)
        Esta_encomenda_Pronta.Motivo_da_modificacao = Leitor1_product.Item(28)
        Esta_encomenda_Pronta.UsernameUltimaModificacao = Leitor1_product.Item(29)


        Esta_encomenda_Pronta.Codigo_de_barras = Leitor1_product.Item(30)
        Esta_encomenda_Pronta.segundo = Leitor1_product.Item(31)
        Esta_encomenda_Pronta.Tipo_de_documento = Leitor1_product.Item(32)

        Esta_encomenda_Pronta.Valor_Residual = Leitor1_product.Item(33)

        Esta_encomenda_Pronta.NifDoCliente = Leitor1_product.Item(34)
        Esta_encomenda_Pronta.TelefoneDoCliente = Leitor1_product.Item(35)

        ' Index 36 is CodigoDoDocumentoNoSaft, so before confirmation this holds "Vazio".
        Esta_encomenda_Pronta.NumeroDaFacturaAGT = Leitor1_product.Item(36)

        '-------------------------agora inserir as que faltam------------
        Esta_encomenda_Pronta.Data_de_entrega_da_mercadoria = Leitor1_product.Item(37)
        Esta_encomenda_Pronta.EnderecoDeCargaXML = Leitor1_product.Item(38)
        Esta_encomenda_Pronta.EnderecoDeDescargaXML = Leitor1_product.Item(39)
        Esta_encomenda_Pronta.MoradaDoClienteXML = Leitor1_product.Item(40)
        Esta_encomenda_Pronta.OrigemDoDocumento = Leitor1_product.Item(41)
        Esta_encomenda_Pronta.CodigoMoeda = Leitor1_product.Item(42)
        Esta_encomenda_Pronta.TaxaMoeda = Leitor1_product.Item(43)
        Esta_encomenda_Pronta.CodigoCAE = Leitor1_product.Item(44)
        ' UCase turns the stored state into upper case, e.g. "t" into "T", which the next line
        ' compares with "T".
        Esta_encomenda_Pronta.EstadoDeRectificacao = UCase(Leitor1_product.Item(45))

        Esta_encomenda_Pronta.Foi_Rectificada = UCase(Esta_encomenda_Pronta.EstadoDeRectificacao) = "T"

        ' Valor_Liquido counts cash and bank only, e.g. 4000 + 1000 = 5000; with 6000 handed over,
        ' Valor_Troco on the next line is 1000.
        Esta_encomenda_Pronta.Valor_Liquido = Esta_encomenda_Pronta.Valor_a_caixa + Esta_encomenda_Pronta.Valor_a_banco
        Esta_encomenda_Pronta.Valor_Troco = Esta_encomenda_Pronta.Valor_Entregue - Esta_encomenda_Pronta.Valor_Liquido

        Dim Numero_extenso As New Torvalor.NumeroPorExtenso

        ' The words come from the with-tax total, so with the 1140 example
        ' CONVERTER_PARA_EXTENSO_AOA receives 1140.
        Esta_encomenda_Pronta.Valor_Liquido_Extenso = Numero_extenso.CONVERTER_PARA_EXTENSO_AOA(Esta_encomenda_Pronta.Valor_Total_Com_imposto)


        Return Esta_encomenda_Pronta
        Finally
            agente1_Oleconex.Close()
        End Try


    End Function

    ''' <summary>
    ''' Loads the first row the reader returns with Confirmada = False. There is no ORDER BY, so
    ''' when several rows are open the database decides which one comes back. The column list and
    ''' index mapping equal those of BUSCAR_UMA_ENCOMENDA without FoiRectificada, so both must
    ''' change together. With no open row, Item(0) throws after Read returns False.
    ''' </summary>
    Public Function BUSCAR_VENDA_QUE_ESTA_ABERTA() As Encomenda444

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        Dim Blank_Collumns_General_Cx2 As String
        Dim Blank_Collumns_General_Cx1 As String
        Dim Blank_Collumns_General_Cx As String
        Dim Restricao_geral As String
        Dim SQL_Sentense_1 As String

        Blank_Collumns_General_Cx2 = "CodigoVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"
        Blank_Collumns_General_Cx1 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"
        Blank_Collumns_General_Cx = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"
        Blank_Collumns_General_Cx &= "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"
        Blank_Collumns_General_Cx &= "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
        Blank_Collumns_General_Cx &= "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"
        Blank_Collumns_General_Cx &= "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"
        Blank_Collumns_General_Cx &= "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoActividadeEconomicaAGT, EstadoDeRectificacaoPorNC"


        ' Rows start unconfirmed at insert, the standard sale "0" included, and only
        ' CONFIRMAR_VENDA_ACTUALIZANDO_A2 sets Confirmada True, so a standard sale that was never
        ' confirmed can be the row returned.
        Restricao_geral = " WHERE Confirmada = False"

        TodasAsColunas5 = Blank_Collumns_General_Cx2 & Blank_Collumns_General_Cx1 & Blank_Collumns_General_Cx

        SQL_Sentense_1 = "SELECT " & TodasAsColunas5 & " FROM tb03Encomendas"


        Verificacao5 = SQL_Sentense_1 & Restricao_geral


        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim Esta_encomenda_Pronta As New Encomenda444(String_de_conexao_local80)
        Esta_encomenda_Pronta.Numero_venda = 1
        Esta_encomenda_Pronta.Codigo_Venda = Leitor1_product.Item(0)
        Esta_encomenda_Pronta.Codigo_Cliente = Leitor1_product.Item(1)
        Esta_encomenda_Pronta.Nome_Cliente = Leitor1_product.Item(2)
        Esta_encomenda_Pronta.Valor_Total_sem_imposto = Leitor1_product.Item(3)
        Esta_encomenda_Pronta.ValorTributavel = Leitor1_product.Item(4)
        Esta_encomenda_Pronta.DataVenda = Leitor1_product.Item(5)
        Esta_encomenda_Pronta.Prazo_em_dias = Leitor1_product.Item(6)
        Esta_encomenda_Pronta.Username = Leitor1_product.Item(7)
        Esta_encomenda_Pronta.Valor_a_prazo = Leitor1_product.Item(8)
        Esta_encomenda_Pronta.Valor_a_caixa = Leitor1_product.Item(9)
        Esta_encomenda_Pronta.Valor_a_banco = Leitor1_product.Item(10)
        Esta_encomenda_Pronta.Valor_Desconto_Comercial = Leitor1_product.Item(11)
        Esta_encomenda_Pronta.Valor_Desconto_Financeiro = Leitor1_product.Item(12)
        Esta_encomenda_Pronta.AnoEconomico = Leitor1_product.Item(13)
        Esta_encomenda_Pronta.Valor_Entregue = Leitor1_product.Item(14)
        Esta_encomenda_Pronta.Taxa_de_Juros = Leitor1_product.Item(15)
        Esta_encomenda_Pronta.Numero_de_prestacoes = Leitor1_product.Item(16)

        Esta_encomenda_Pronta.Foi_Confirmada = Leitor1_product.Item(17)
        Esta_encomenda_Pronta.CMV = Leitor1_product.Item(18)
        Esta_encomenda_Pronta.Valor_Total_IVA = Leitor1_product.Item(19)
        Esta_encomenda_Pronta.Valor_Total_Com_imposto = Esta_encomenda_Pronta.Valor_Total_sem_imposto + Esta_encomenda_Pronta.Valor_Total_IVA
        Esta_encomenda_Pronta.Hora_Venda = Leitor1_product.Item(20)


        Esta_encomenda_Pronta.Minuto_Venda = Leitor1_product.Item(21)
        Esta_encomenda_Pronta.Estado_do_documento = Leitor1_product.Item(22)

        Esta_encomenda_Pronta.Lancado_na_tesouraria = Leitor1_product.Item(23)

        Esta_encomenda_Pronta.Lancado_na_Contabilidade = Leitor1_product.Item(24)

        Esta_encomenda_Pronta.Codigo_Encomenda = Leitor1_product.Item(25)
        Esta_encomenda_Pronta.Valor_adiantado = Leitor1_product.Item(26)
        Esta_encomenda_Pronta.DataUltimaModificacao = Leitor1_product.Item(27)
        Esta_encomenda_Pronta.Motivo_da_modificacao = Leitor1_product.Item(28)
        Esta_encomenda_Pronta.UsernameUltimaModificacao = Leitor1_product.Item(29)


        Esta_encomenda_Pronta.Codigo_de_barras = Leitor1_product.Item(30)
        Esta_encomenda_Pronta.segundo = Leitor1_product.Item(31)
        Esta_encomenda_Pronta.Tipo_de_documento = Leitor1_product.Item(32)

        Esta_encomenda_Pronta.Valor_Residual = Leitor1_product.Item(33)

        Esta_encomenda_Pronta.NifDoCliente = Leitor1_product.Item(34)
        Esta_encomenda_Pronta.TelefoneDoCliente = Leitor1_product.Item(35)

        Esta_encomenda_Pronta.NumeroDaFacturaAGT = Leitor1_product.Item(36)

        '-------------------------agora inserir as que faltam------------
        Esta_encomenda_Pronta.Data_de_entrega_da_mercadoria = Leitor1_product.Item(37)
        Esta_encomenda_Pronta.EnderecoDeCargaXML = Leitor1_product.Item(38)
        Esta_encomenda_Pronta.EnderecoDeDescargaXML = Leitor1_product.Item(39)
        Esta_encomenda_Pronta.MoradaDoClienteXML = Leitor1_product.Item(40)
        Esta_encomenda_Pronta.OrigemDoDocumento = Leitor1_product.Item(41)
        Esta_encomenda_Pronta.CodigoMoeda = Leitor1_product.Item(42)
        Esta_encomenda_Pronta.TaxaMoeda = Leitor1_product.Item(43)
        Esta_encomenda_Pronta.CodigoCAE = Leitor1_product.Item(44)
        Esta_encomenda_Pronta.EstadoDeRectificacao = UCase(Leitor1_product.Item(45))

        Esta_encomenda_Pronta.Foi_Rectificada = UCase(Esta_encomenda_Pronta.EstadoDeRectificacao) = "T"

        Esta_encomenda_Pronta.Valor_Liquido = Esta_encomenda_Pronta.Valor_a_caixa + Esta_encomenda_Pronta.Valor_a_banco
        Esta_encomenda_Pronta.Valor_Troco = Esta_encomenda_Pronta.Valor_Entregue - Esta_encomenda_Pronta.Valor_Liquido

        Dim Numero_extenso As New Torvalor.NumeroPorExtenso

        Esta_encomenda_Pronta.Valor_Liquido_Extenso = Numero_extenso.CONVERTER_PARA_EXTENSO_AOA(Esta_encomenda_Pronta.Valor_Total_Com_imposto)


        agente1_Oleconex.Close()

        Return Esta_encomenda_Pronta


    End Function

    ''' <summary>
    ''' Loads the sale carrying a given CodigoEncomenda. It first asks
    ''' EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA, on its own connection, whether any row matches. When
    ''' none does it returns an empty Encomenda444 with default properties, e.g. Codigo_Venda is
    ''' Nothing, which callers can test instead of catching an exception. When several rows match,
    ''' the first one read is used.
    ''' </summary>
    Public Function BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA(Codigo_eNCOMENDA50 As String) As Encomenda444
        Dim Encomendaz As New Encomenda444(String_de_conexao_local80)
        'primeiro ver se a encomenda existe

        Dim EXISTE_VENDA_qUE_VEIO_DA_ENCOMENDA1 As Boolean = Encomendaz.EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA(Codigo_eNCOMENDA50)

        If EXISTE_VENDA_qUE_VEIO_DA_ENCOMENDA1 Then
            Dim agente1_Oleconex = New OleDb.OleDbConnection
            Dim agente1_Olecoman = New OleDb.OleDbCommand
            Dim Leitor1_product As OleDb.OleDbDataReader
            Dim TodasAsColunas5, Verificacao5 As String

            Dim Blank_Collumns_General_Cx2 As String
            Dim Blank_Collumns_General_Cx1 As String
            Dim Blank_Collumns_General_Cx As String
            Dim Restricao_geral As String
            Dim SQL_Sentense_1 As String

            Blank_Collumns_General_Cx2 = "CodigoVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"
            Blank_Collumns_General_Cx1 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"
            Blank_Collumns_General_Cx = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"
            Blank_Collumns_General_Cx &= "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"
            Blank_Collumns_General_Cx &= "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
            Blank_Collumns_General_Cx &= "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"
            Blank_Collumns_General_Cx &= "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"
            Blank_Collumns_General_Cx &= "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoActividadeEconomicaAGT, EstadoDeRectificacaoPorNC"


            ' ADICIONAR_VENDA_INICIALIZADA writes 0 into CodigoEncomenda, so asking for "0"
            ' matches every row still holding that value.
            Restricao_geral = " WHERE CodigoEncomenda = ?"

            TodasAsColunas5 = Blank_Collumns_General_Cx2 & Blank_Collumns_General_Cx1 & Blank_Collumns_General_Cx

            SQL_Sentense_1 = "SELECT " & TodasAsColunas5 & " FROM tb03Encomendas"


            Verificacao5 = SQL_Sentense_1 & Restricao_geral


            agente1_Oleconex.ConnectionString = String_de_conexao_local80
            agente1_Oleconex.Open()

            agente1_Olecoman.CommandText = Verificacao5
            agente1_Olecoman.CommandType = CommandType.Text
            agente1_Olecoman.Connection = agente1_Oleconex
            ' The order code is the only parameter and binds to the single '?' of the WHERE.
            agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_eNCOMENDA50, ""))

            Leitor1_product = agente1_Olecoman.ExecuteReader

            Leitor1_product.Read()

            Dim Esta_encomenda_Pronta As New Encomenda444(String_de_conexao_local80)
            Esta_encomenda_Pronta.Numero_venda = 1
            Esta_encomenda_Pronta.Codigo_Venda = Leitor1_product.Item(0)
            Esta_encomenda_Pronta.Codigo_Cliente = Leitor1_product.Item(1)
            Esta_encomenda_Pronta.Nome_Cliente = Leitor1_product.Item(2)
            Esta_encomenda_Pronta.Valor_Total_sem_imposto = Leitor1_product.Item(3)
            Esta_encomenda_Pronta.ValorTributavel = Leitor1_product.Item(4)
            Esta_encomenda_Pronta.DataVenda = Leitor1_product.Item(5)
            Esta_encomenda_Pronta.Prazo_em_dias = Leitor1_product.Item(6)
            Esta_encomenda_Pronta.Username = Leitor1_product.Item(7)
            Esta_encomenda_Pronta.Valor_a_prazo = Leitor1_product.Item(8)
            Esta_encomenda_Pronta.Valor_a_caixa = Leitor1_product.Item(9)
            Esta_encomenda_Pronta.Valor_a_banco = Leitor1_product.Item(10)
            Esta_encomenda_Pronta.Valor_Desconto_Comercial = Leitor1_product.Item(11)
            Esta_encomenda_Pronta.Valor_Desconto_Financeiro = Leitor1_product.Item(12)
            Esta_encomenda_Pronta.AnoEconomico = Leitor1_product.Item(13)
            Esta_encomenda_Pronta.Valor_Entregue = Leitor1_product.Item(14)
            Esta_encomenda_Pronta.Taxa_de_Juros = Leitor1_product.Item(15)
            Esta_encomenda_Pronta.Numero_de_prestacoes = Leitor1_product.Item(16)

            Esta_encomenda_Pronta.Foi_Confirmada = Leitor1_product.Item(17)
            Esta_encomenda_Pronta.CMV = Leitor1_product.Item(18)
            Esta_encomenda_Pronta.Valor_Total_IVA = Leitor1_product.Item(19)
            Esta_encomenda_Pronta.Valor_Total_Com_imposto = Esta_encomenda_Pronta.Valor_Total_sem_imposto + Esta_encomenda_Pronta.Valor_Total_IVA
            Esta_encomenda_Pronta.Hora_Venda = Leitor1_product.Item(20)


            Esta_encomenda_Pronta.Minuto_Venda = Leitor1_product.Item(21)
            Esta_encomenda_Pronta.Estado_do_documento = Leitor1_product.Item(22)

            Esta_encomenda_Pronta.Lancado_na_tesouraria = Leitor1_product.Item(23)

            Esta_encomenda_Pronta.Lancado_na_Contabilidade = Leitor1_product.Item(24)

            Esta_encomenda_Pronta.Codigo_Encomenda = Leitor1_product.Item(25)
            Esta_encomenda_Pronta.Valor_adiantado = Leitor1_product.Item(26)
            Esta_encomenda_Pronta.DataUltimaModificacao = Leitor1_product.Item(27)
            Esta_encomenda_Pronta.Motivo_da_modificacao = Leitor1_product.Item(28)
            Esta_encomenda_Pronta.UsernameUltimaModificacao = Leitor1_product.Item(29)


            Esta_encomenda_Pronta.Codigo_de_barras = Leitor1_product.Item(30)
            Esta_encomenda_Pronta.segundo = Leitor1_product.Item(31)
            Esta_encomenda_Pronta.Tipo_de_documento = Leitor1_product.Item(32)

            Esta_encomenda_Pronta.Valor_Residual = Leitor1_product.Item(33)

            Esta_encomenda_Pronta.NifDoCliente = Leitor1_product.Item(34)
            Esta_encomenda_Pronta.TelefoneDoCliente = Leitor1_product.Item(35)

            Esta_encomenda_Pronta.NumeroDaFacturaAGT = Leitor1_product.Item(36)

            '-------------------------agora inserir as que faltam------------
            Esta_encomenda_Pronta.Data_de_entrega_da_mercadoria = Leitor1_product.Item(37)
            Esta_encomenda_Pronta.EnderecoDeCargaXML = Leitor1_product.Item(38)
            Esta_encomenda_Pronta.EnderecoDeDescargaXML = Leitor1_product.Item(39)
            Esta_encomenda_Pronta.MoradaDoClienteXML = Leitor1_product.Item(40)
            Esta_encomenda_Pronta.OrigemDoDocumento = Leitor1_product.Item(41)
            Esta_encomenda_Pronta.CodigoMoeda = Leitor1_product.Item(42)
            Esta_encomenda_Pronta.TaxaMoeda = Leitor1_product.Item(43)
            Esta_encomenda_Pronta.CodigoCAE = Leitor1_product.Item(44)
            Esta_encomenda_Pronta.EstadoDeRectificacao = UCase(Leitor1_product.Item(45))

            Esta_encomenda_Pronta.Foi_Rectificada = UCase(Esta_encomenda_Pronta.EstadoDeRectificacao) = "T"

            Esta_encomenda_Pronta.Valor_Liquido = Esta_encomenda_Pronta.Valor_a_caixa + Esta_encomenda_Pronta.Valor_a_banco
            Esta_encomenda_Pronta.Valor_Troco = Esta_encomenda_Pronta.Valor_Entregue - Esta_encomenda_Pronta.Valor_Liquido

            Dim Numero_extenso As New Torvalor.NumeroPorExtenso

            Esta_encomenda_Pronta.Valor_Liquido_Extenso = Numero_extenso.CONVERTER_PARA_EXTENSO_AOA(Esta_encomenda_Pronta.Valor_Total_Com_imposto)


            agente1_Oleconex.Close()

            Return Esta_encomenda_Pronta

        Else
            Dim Encomendaz1 As New Encomenda444(String_de_conexao_local80)
            Return Encomendaz1
        End If


    End Function
    ''' <summary>
    ''' Returns a fixed sample sale built from literals and the clock, without opening a connection.
    ''' Derived fields follow the loaders' rules: Valor_Total_Com_imposto = 0 + 2 = 2, Valor_Liquido
    ''' = 2 + 2 = 4 and Valor_Troco = 2 - 4 = -2.
    ''' </summary>
    Public Function BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA_TESTE(Codigo_eNCOMENDA50 As String) As Encomenda444
        Dim Encomenda1 As New Encomenda444(String_de_conexao_local80)
        Dim Esta_encomenda_Pronta As New Encomenda444(String_de_conexao_local80)
        Esta_encomenda_Pronta.Numero_venda = 1
        Esta_encomenda_Pronta.Codigo_Venda = "0"
        Esta_encomenda_Pronta.Codigo_Cliente = "0"
        Esta_encomenda_Pronta.Nome_Cliente = "Joana Exemplo"
        Esta_encomenda_Pronta.Valor_Total_sem_imposto = 0
        Esta_encomenda_Pronta.ValorTributavel = 0
        Esta_encomenda_Pronta.DataVenda = Now.Date
        Esta_encomenda_Pronta.Prazo_em_dias = 1
        Esta_encomenda_Pronta.Username = "0"
        Esta_encomenda_Pronta.Valor_a_prazo = 2
        Esta_encomenda_Pronta.Valor_a_caixa = 2
        Esta_encomenda_Pronta.Valor_a_banco = 2
        Esta_encomenda_Pronta.Valor_Desconto_Comercial = 2
        Esta_encomenda_Pronta.Valor_Desconto_Financeiro = 2
        Esta_encomenda_Pronta.AnoEconomico = Now.Year
        Esta_encomenda_Pronta.Valor_Entregue = 2
        Esta_encomenda_Pronta.Taxa_de_Juros = 2
        Esta_encomenda_Pronta.Numero_de_prestacoes = 2
        Esta_encomenda_Pronta.Foi_Confirmada = False

        Esta_encomenda_Pronta.CMV = 2
        Esta_encomenda_Pronta.Valor_Total_IVA = 2
        Esta_encomenda_Pronta.Valor_Total_Com_imposto = Esta_encomenda_Pronta.Valor_Total_sem_imposto + Esta_encomenda_Pronta.Valor_Total_IVA
        Esta_encomenda_Pronta.Hora_Venda = 2


        Esta_encomenda_Pronta.Minuto_Venda = 2
        Esta_encomenda_Pronta.Estado_do_documento = "N"

        Esta_encomenda_Pronta.Lancado_na_tesouraria = False

        Esta_encomenda_Pronta.Lancado_na_Contabilidade = False

        Esta_encomenda_Pronta.Codigo_Encomenda = "0"
        Esta_encomenda_Pronta.Valor_adiantado = 3
        Esta_encomenda_Pronta.DataUltimaModificacao = Now.Date
        ' The number 3 is converted implicitly to the text "3" for these two String properties.
        Esta_encomenda_Pronta.Motivo_da_modificacao = 3
        Esta_encomenda_Pronta.UsernameUltimaModificacao = 3


        Esta_encomenda_Pronta.Codigo_de_barras = "0"
        Esta_encomenda_Pronta.segundo = 0
        Esta_encomenda_Pronta.Tipo_de_documento = "EC"

        Esta_encomenda_Pronta.Valor_Residual = 0

        Esta_encomenda_Pronta.NifDoCliente = "999999999"
        Esta_encomenda_Pronta.TelefoneDoCliente = "900000000"

        Esta_encomenda_Pronta.NumeroDaFacturaAGT = "EC 2022/001"

        '-------------------------agora inserir as que faltam------------
        Esta_encomenda_Pronta.Data_de_entrega_da_mercadoria = Now.Date
        Esta_encomenda_Pronta.EnderecoDeCargaXML = "Vazio"
        Esta_encomenda_Pronta.EnderecoDeDescargaXML = "Vazio"
        Esta_encomenda_Pronta.MoradaDoClienteXML = "Vazio"
        Esta_encomenda_Pronta.OrigemDoDocumento = "M"
        Esta_encomenda_Pronta.CodigoMoeda = "AOA"
        Esta_encomenda_Pronta.TaxaMoeda = 1
        Esta_encomenda_Pronta.CodigoCAE = "0"
        Esta_encomenda_Pronta.EstadoDeRectificacao = "N"
        Esta_encomenda_Pronta.Foi_Rectificada = UCase(Esta_encomenda_Pronta.EstadoDeRectificacao) = "T"

        Esta_encomenda_Pronta.Valor_Liquido = Esta_encomenda_Pronta.Valor_a_caixa + Esta_encomenda_Pronta.Valor_a_banco
        Esta_encomenda_Pronta.Valor_Troco = Esta_encomenda_Pronta.Valor_Entregue - Esta_encomenda_Pronta.Valor_Liquido

        Dim Numero_extenso As New Torvalor.NumeroPorExtenso

        Esta_encomenda_Pronta.Valor_Liquido_Extenso = Numero_extenso.CONVERTER_PARA_EXTENSO_AOA(Esta_encomenda_Pronta.Valor_Total_Com_imposto)


        Return Esta_encomenda_Pronta

    End Function

    ''' <summary>
    ''' Lists every sale except the standard one ("0") whose DataRegistoDiario falls between the two
    ''' dates, both ends included. Each row becomes one Encomenda444, using the same index mapping
    ''' as BUSCAR_UMA_ENCOMENDA. A range with no rows gives an empty list, not Nothing.
    ''' </summary>
    Public Function LISTAR_VENDAS_DE_UM_PERIODO(Data_Inicio50 As Date, Data_Fim50 As Date) As List(Of Encomenda444)

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader

        Dim Blank_Collumns_General_Cx2 As String
        Dim Blank_Collumns_General_Cx1 As String
        Dim Blank_Collumns_General_Cx As String
        Dim Restricao_geral As String
        Dim SQL_Sentense_1 As String
        Dim Verificacao5 As String
        Dim TodasAsColunas5 As String

        Blank_Collumns_General_Cx2 = "CodigoVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"
        Blank_Collumns_General_Cx1 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"
        Blank_Collumns_General_Cx = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"
        Blank_Collumns_General_Cx &= "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"
        Blank_Collumns_General_Cx &= "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
        Blank_Collumns_General_Cx &= "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"
        Blank_Collumns_General_Cx &= "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"
        Blank_Collumns_General_Cx &= "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoActividadeEconomicaAGT, EstadoDeRectificacaoPorNC"


        ' The dates are concatenated as text in the current culture and turned back into dates by
        ' CDATE in the query. ADICIONAR_VENDA_INICIALIZADA stores DataRegistoDiario without a
        ' time, so a sale from the Data_Fim50 day is included when Data_Fim50 itself carries no
        ' time.
        Restricao_geral = " WHERE CodigoVenda <> '0' and (CDATE(DataRegistoDiario) BETWEEN CDATE('" & Data_Inicio50 & "') AND CDATE('" & Data_Fim50 & "'))"

        TodasAsColunas5 = Blank_Collumns_General_Cx2 & Blank_Collumns_General_Cx1 & Blank_Collumns_General_Cx

        SQL_Sentense_1 = "SELECT " & TodasAsColunas5 & " FROM tb03Encomendas"


        Verificacao5 = SQL_Sentense_1 & Restricao_geral


        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Dim Lista_todas_vendas_feitas As New List(Of Encomenda444)

        ' Each pass creates a new object, so list entries never share state; Numero_venda is 1 for
        ' all of them.
        While Leitor1_product.Read
            Dim Esta_encomenda_Pronta As New Encomenda444(String_de_conexao_local80)
            Esta_encomenda_Pronta.Numero_venda = 1
            Esta_encomenda_Pronta.Codigo_Venda = Leitor1_product.Item(0)
            Esta_encomenda_Pronta.Codigo_Cliente = Leitor1_product.Item(1)
            Esta_encomenda_Pronta.Nome_Cliente = Leitor1_product.Item(2)
            Esta_encomenda_Pronta.Valor_Total_sem_imposto = Leitor1_product.Item(3)
            Esta_encomenda_Pronta.ValorTributavel = Leitor1_product.Item(4)
            Esta_encomenda_Pronta.DataVenda = Leitor1_product.Item(5)
            Esta_encomenda_Pronta.Prazo_em_dias = Leitor1_product.Item(6)
            Esta_encomenda_Pronta.Username = Leitor1_product.Item(7)
            Esta_encomenda_Pronta.Valor_a_prazo = Leitor1_product.Item(8)
            Esta_encomenda_Pronta.Valor_a_caixa = Leitor1_product.Item(9)
            Esta_encomenda_Pronta.Valor_a_banco = Leitor1_product.Item(10)
            Esta_encomenda_Pronta.Valor_Desconto_Comercial = Leitor1_product.Item(11)
            Esta_encomenda_Pronta.Valor_Desconto_Financeiro = Leitor1_product.Item(12)
            Esta_encomenda_Pronta.AnoEconomico = Leitor1_product.Item(13)
            Esta_encomenda_Pronta.Valor_Entregue = Leitor1_product.Item(14)
            Esta_encomenda_Pronta.Taxa_de_Juros = Leitor1_product.Item(15)
            Esta_encomenda_Pronta.Numero_de_prestacoes = Leitor1_product.Item(16)

            Esta_encomenda_Pronta.Foi_Confirmada = Leitor1_product.Item(17)
            Esta_encomenda_Pronta.CMV = Leitor1_product.Item(18)
            Esta_encomenda_Pronta.Valor_Total_IVA = Leitor1_product.Item(19)
            Esta_encomenda_Pronta.Valor_Total_Com_imposto = Esta_encomenda_Pronta.Valor_Total_sem_imposto + Esta_encomenda_Pronta.Valor_Total_IVA
            Esta_encomenda_Pronta.Hora_Venda = Leitor1_product.Item(20)


            Esta_encomenda_Pronta.Minuto_Venda = Leitor1_product.Item(21)
            Esta_encomenda_Pronta.Estado_do_documento = Leitor1_product.Item(22)

            Esta_encomenda_Pronta.Lancado_na_tesouraria = Leitor1_product.Item(23)

            Esta_encomenda_Pronta.Lancado_na_Contabilidade = Leitor1_product.Item(24)

            Esta_encomenda_Pronta.Codigo_Encomenda = Leitor1_product.Item(25)
            Esta_encomenda_Pronta.Valor_adiantado = Leitor1_product.Item(26)
            Esta_encomenda_Pronta.DataUltimaModificacao = Leitor1_product.Item(27)
            Esta_encomenda_Pronta.Motivo_da_modificacao = Leitor1_product.Item(28)
            Esta_encomenda_Pronta.UsernameUltimaModificacao = Leitor1_product.Item(29)


            Esta_encomenda_Pronta.Codigo_de_barras = Leitor1_product.Item(30)
            Esta_encomenda_Pronta.segundo = Leitor1_product.Item(31)
            Esta_encomenda_Pronta.Tipo_de_documento = Leitor1_product.Item(32)

            Esta_encomenda_Pronta.Valor_Residual = Leitor1_product.Item(33)

            Esta_encomenda_Pronta.NifDoCliente = Leitor1_product.Item(34)
            Esta_encomenda_Pronta.TelefoneDoCliente = Leitor1_product.Item(35)

            Esta_encomenda_Pronta.NumeroDaFacturaAGT = Leitor1_product.Item(36)

            '-------------------------agora inserir as que faltam------------
            Esta_encomenda_Pronta.Data_de_entrega_da_mercadoria = Leitor1_product.Item(37)
            Esta_encomenda_Pronta.EnderecoDeCargaXML = Leitor1_product.Item(38)
            Esta_encomenda_Pronta.EnderecoDeDescargaXML = Leitor1_product.Item(39)
            Esta_encomenda_Pronta.MoradaDoClienteXML = Leitor1_product.Item(40)
            Esta_encomenda_Pronta.OrigemDoDocumento = Leitor1_product.Item(41)
            Esta_encomenda_Pronta.CodigoMoeda = Leitor1_product.Item(42)
            Esta_encomenda_Pronta.TaxaMoeda = Leitor1_product.Item(43)
            Esta_encomenda_Pronta.CodigoCAE = Leitor1_product.Item(44)
            Esta_encomenda_Pronta.EstadoDeRectificacao = UCase(Leitor1_product.Item(45))

            Esta_encomenda_Pronta.Foi_Rectificada = UCase(Esta_encomenda_Pronta.EstadoDeRectificacao) = "T"

            Esta_encomenda_Pronta.Valor_Liquido = Esta_encomenda_Pronta.Valor_a_caixa + Esta_encomenda_Pronta.Valor_a_banco
            Esta_encomenda_Pronta.Valor_Troco = Esta_encomenda_Pronta.Valor_Entregue - Esta_encomenda_Pronta.Valor_Liquido

            Dim Numero_extenso As New Torvalor.NumeroPorExtenso

            Esta_encomenda_Pronta.Valor_Liquido_Extenso = Numero_extenso.CONVERTER_PARA_EXTENSO_AOA(Esta_encomenda_Pronta.Valor_Total_Com_imposto)
            Lista_todas_vendas_feitas.Add(Esta_encomenda_Pronta)
        End While

        agente1_Oleconex.Close()

        Return Lista_todas_vendas_feitas
    End Function

    ''' <summary>
    ''' Returns the next Numeracao for a fiscal year: the largest stored for that year plus one,
    ''' e.g. 41 gives 42. When the year has no rows, MAX returns NULL, GetInt32 throws, the Catch
    ''' turns that into 0 and the result is 1.
    ''' </summary>
    Public Function BUSCA_NUMERO_DA_FACTURA_DESTE_ANO(Ano_Economico50 As Integer) As Integer

        Dim nova_caixa_conex = New OleDb.OleDbConnection
        Dim nova_caixa_conex_comando = New OleDb.OleDbCommand
        Dim Reader_caixa As OleDb.OleDbDataReader
        Dim SQL_Sentense_Single As String
        Dim Numeracao_maxima As Integer

        nova_caixa_conex.ConnectionString = String_de_conexao_local80
        nova_caixa_conex.Open()

        SQL_Sentense_Single = "SELECT MAX(Numeracao) FROM tb03Encomendas WHERE AnoEconomico = " & Ano_Economico50 & ""

        nova_caixa_conex_comando.CommandText = SQL_Sentense_Single
        nova_caixa_conex_comando.CommandType = CommandType.Text
        nova_caixa_conex_comando.Connection = nova_caixa_conex

        Reader_caixa = nova_caixa_conex_comando.ExecuteReader
        Reader_caixa.Read()

        Try
            Numeracao_maxima = Reader_caixa.GetInt32(0)
        Catch
            Numeracao_maxima = 0
        End Try

        nova_caixa_conex.Close()

        Return Numeracao_maxima + 1


    End Function

    ''' <summary>
    ''' Returns one text column of a sale, named at run time and checked by NOME_DE_COLUNA_EXISTENTE
    ''' before it enters the SQL text. GetString needs a non-NULL text value, so a NULL or non-text
    ''' column throws, as do an unknown column name and a code with no row.
    ''' </summary>
    Public Function BUSCAR_UM_ENDERECO_XML_DESTA_VENDA(NomeDoCampo50 As String, Codigo_Venda50 As String) As String


        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT " & NOME_DE_COLUNA_EXISTENTE(agente1_Oleconex, NomeDoCampo50) & " FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5 & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim CODIGO_Esta_venda_Pronta As String

        CODIGO_Esta_venda_Pronta = Leitor1_product.GetString(0)

        agente1_Oleconex.Close()

        Return CODIGO_Esta_venda_Pronta

    End Function

    ''' <summary>
    ''' Returns the CodigoVenda of the first unconfirmed row read; the order is unspecified, so with
    ''' several open sales any of them may come back. With none, GetString throws after Read returns
    ''' False.
    ''' </summary>
    Public Function buscar_codigo_da_venda_aberta() As String

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT CodigoVenda FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5 & " WHERE Confirmada = False"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim CODIGO_Esta_venda_Pronta As String

        CODIGO_Esta_venda_Pronta = Leitor1_product.GetString(0)

        agente1_Oleconex.Close()

        Return CODIGO_Esta_venda_Pronta

    End Function

    ''' <summary>
    ''' Returns the EstadoDeRectificacaoPorNC column of the sale, upper-cased. A NULL value fails in GetString.
    ''' </summary>
    Public Function buscar_estado_de_rectificacao_string(CodigoVenda50 As String) As String

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT EstadoDeRectificacaoPorNC FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5 & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim CODIGO_Esta_venda_Pronta As String

        ' Upper-casing here matches what the loaders store in EstadoDeRectificacao, so both
        ' results can be compared directly with "T".
        CODIGO_Esta_venda_Pronta = UCase(Leitor1_product.GetString(0))

        agente1_Oleconex.Close()

        Return CODIGO_Esta_venda_Pronta

    End Function

    ''' <summary>
    ''' Reads ValorLiquidoEntregue with GetDouble, which requires a non-NULL double value. The
    ''' function returns it as String in the current culture, e.g. 2500.5 becomes "2500,5" where the
    ''' comma is the decimal separator.
    ''' </summary>
    Public Function BUSCA_VALOR_ENTREGUE_NA_NA_VENDA(Codigo_Venda50 As String) As String

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand
        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT ValorLiquidoEntregue FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5 & " WHERE CodigoVenda = ?"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim CODIGO_Esta_venda_Pronta As Double

        CODIGO_Esta_venda_Pronta = Leitor1_product.GetDouble(0)

        agente1_Oleconex.Close()

        Return CODIGO_Esta_venda_Pronta

    End Function

    ''' <summary>
    ''' Counts every row with the given CodigoCaixa, confirmed or not; standard sales created for
    ''' that till count too, because CHAMAR_VENDA_PADRAO stores its till code.
    ''' </summary>
    Public Function QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXA(Codigo_Caixa50 As String) As Integer

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT COUNT(CodigoVenda) FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5 & " WHERE CodigoCaixa = ?"

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_Caixa50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXAS As Integer

        QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXAS = Leitor1_product.GetInt32(0)

        agente1_Oleconex.Close()

        Return QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXAS

    End Function

    ''' <summary>
    ''' Counts every row in the table, unconfirmed and standard sales included;
    ''' EXISTE_VENDA_REALIZADA runs the same count and only compares it with zero.
    ''' </summary>
    Public Function QUANTAR_VENDAS_EXISTEM() As Integer

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT COUNT(CodigoVenda) FROM tb03Encomendas"

        Verificacao5 = TodasAsColunas5

        agente1_Olecoman.CommandText = Verificacao5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim QUANTAR_VENDAS_EXISTENS As Integer

        QUANTAR_VENDAS_EXISTENS = Leitor1_product.GetInt32(0)

        agente1_Oleconex.Close()

        Return QUANTAR_VENDAS_EXISTENS

    End Function

    ''' <summary>
    ''' True when at least one row still has Confirmada = False. Rows from
    ''' ADICIONAR_VENDA_INICIALIZADA count until CONFIRMAR_VENDA_ACTUALIZANDO_A2 sets the flag.
    ''' </summary>
    Public Function EXISTE_UMA_VENDA_NAO_CONCLUIDA() As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        Verificacao5 = " WHERE Confirmada = False"

        TodasAsColunas5 = "SELECT COUNT(CodigoVenda) FROM tb03Encomendas" & Verificacao5 & ""

        agente1_Olecoman.CommandText = TodasAsColunas5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim Numero_de_vendas_abertas As Integer
        Dim Resposta_Existe_venda_aberta As Boolean

        Numero_de_vendas_abertas = Leitor1_product.GetInt32(0)
        agente1_Oleconex.Close()

        Resposta_Existe_venda_aberta = Numero_de_vendas_abertas > 0


        Return Resposta_Existe_venda_aberta

    End Function

    ''' <summary>
    ''' True when at least one row has CodigoVenda "0", the code ADICIONAR_VENDA_INICIALIZADA
    ''' assigns for emission type "0", which CHAMAR_VENDA_PADRAO always passes. The literal stays
    ''' quoted so it is compared as text, like the stored code.
    ''' </summary>
    Public Function EXISTE_VENDA_PADRAO() As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        Verificacao5 = " WHERE CodigoVenda = '0'"

        TodasAsColunas5 = "SELECT COUNT(CodigoVenda) FROM tb03Encomendas" & Verificacao5 & ""

        agente1_Olecoman.CommandText = TodasAsColunas5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim Numero_de_vendas_abertas As Integer
        Dim Resposta_Existe_venda_aberta As Boolean

        Numero_de_vendas_abertas = Leitor1_product.GetInt32(0)
        agente1_Oleconex.Close()

        Resposta_Existe_venda_aberta = Numero_de_vendas_abertas > 0


        Return Resposta_Existe_venda_aberta

    End Function

    ''' <summary>
    ''' Counts rows whose CodigoEncomenda equals the argument and returns True above zero;
    ''' BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA uses it to choose between loading a row and
    ''' returning an empty object.
    ''' </summary>
    Public Function EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA(Codigo_eNCOMENDA50 As String) As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        Verificacao5 = " WHERE CodigoEncomenda = ?"

        TodasAsColunas5 = "SELECT COUNT(CodigoVenda) FROM tb03Encomendas" & Verificacao5 & ""

        agente1_Olecoman.CommandText = TodasAsColunas5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex
        agente1_Olecoman.Parameters.AddWithValue("?", If(Codigo_eNCOMENDA50, ""))

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim Numero_de_vendas_feitas As Integer
        Dim Resposta_Existe_venda_rela As Boolean

        Numero_de_vendas_feitas = Leitor1_product.GetInt32(0)
        agente1_Oleconex.Close()

        Resposta_Existe_venda_rela = Numero_de_vendas_feitas > 0


        Return Resposta_Existe_venda_rela

    End Function


    ''' <summary>
    ''' True as soon as the table holds any row at all, whatever its state, so one unconfirmed or
    ''' standard sale is enough.
    ''' </summary>
    Public Function EXISTE_VENDA_REALIZADA() As Boolean

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT COUNT(CodigoVenda) FROM tb03Encomendas"

        agente1_Olecoman.CommandText = TodasAsColunas5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Dim Numero_de_vendas_abertas As Integer
        Dim Resposta_Existe_venda_aberta As Boolean

        Numero_de_vendas_abertas = Leitor1_product.GetInt32(0)
        agente1_Oleconex.Close()

        Resposta_Existe_venda_aberta = Numero_de_vendas_abertas > 0


        Return Resposta_Existe_venda_aberta

    End Function

    ''' <summary>
    ''' Returns DataRegistoDiario of the row with the lowest Numeracao, taken as the first row of an
    ''' ascending sort. An empty table makes Item(0) throw after Read returns False.
    ''' </summary>
    Public Function BUSCAR_DATA_DA_PRIMEIRA_VENDA() As Date

        Dim Data_abertura As Date

        Dim agente1_Oleconex = New OleDb.OleDbConnection
        Dim agente1_Olecoman = New OleDb.OleDbCommand

        Dim Leitor1_product As OleDb.OleDbDataReader
        Dim TodasAsColunas5, Verificacao5 As String

        agente1_Oleconex.ConnectionString = String_de_conexao_local80
        agente1_Oleconex.Open()

        TodasAsColunas5 = "SELECT DataRegistoDiario FROM tb03Encomendas ORDER BY Numeracao ASC"

        agente1_Olecoman.CommandText = TodasAsColunas5
        agente1_Olecoman.CommandType = CommandType.Text
        agente1_Olecoman.Connection = agente1_Oleconex

        Leitor1_product = agente1_Olecoman.ExecuteReader

        Leitor1_product.Read()

        Data_abertura = Leitor1_product.Item(0)

        agente1_Oleconex.Close()

        Return Data_abertura

    End Function

    ''' <summary>
    ''' Maps a requested column name to its spelling in the table schema, wrapped in brackets, so
    ''' only an existing tb03Encomendas column is placed into SQL text. The request is trimmed and
    ''' compared without regard to case, e.g. " valorcaixa " returns "[ValorCaixa]". Nothing becomes
    ''' an empty name, matches no column and ends in ArgumentException. The connection must already
    ''' be open, since GetSchema queries it.
    ''' </summary>
    Private Function NOME_DE_COLUNA_EXISTENTE(Conexao50 As OleDb.OleDbConnection, Coluna50 As String) As String
        Dim NomePedido As String = If(Coluna50, "").Trim()
        ' The restriction array filters the Columns schema by its third entry, the table name, and
        ' leaves catalog, schema and column name open, so every column of tb03Encomendas is
        ' returned.
        Dim Colunas As DataTable = Conexao50.GetSchema("Columns", New String() {Nothing, Nothing, "tb03Encomendas", Nothing})
        For Each Linha As DataRow In Colunas.Rows
            Dim NomeDaColuna As String = CStr(Linha("COLUMN_NAME"))
            If String.Equals(NomeDaColuna, NomePedido, StringComparison.OrdinalIgnoreCase) Then
                Return "[" & NomeDaColuna & "]"
            End If
        Next
        Throw New ArgumentException("Coluna inexistente em tb03Encomendas.", NameOf(Coluna50))
    End Function

End Class
