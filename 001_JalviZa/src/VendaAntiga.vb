''' <summary>
''' Holds one row of the sales table tb03VendasMercadoria as a set of properties, and provides the
''' methods that create, change, read and count those rows. Each database method opens a new OleDb
''' connection from the string given to the constructor, runs one statement and closes the
''' connection. That string is therefore the only state the methods share, and they can be called in
''' any order once the target row exists. A sale is first created by ADICIONAR_VENDA_INICIALIZADA,
''' and the code it returns is the key that the update, delete and lookup methods match against
''' CodigoVenda. Text values reach the SQL as positional "?" parameters through
''' ADICIONAR_PARAMETRO_DE_TEXTO, while numbers and fixed flags are written into the statement text
''' itself.
''' </summary>
Public Class VendaAntiga
    ''' <summary>
    ''' Not read from the database: BUSCAR_UMA_VENDA_DE_MERCADORIA23 sets it to 1 for every sale it
    ''' loads, whatever the row's Numeracao column holds.
    ''' </summary>
    Public Property Numero_venda As Integer

    Public Property Codigo_Venda As String

    Public Property Codigo_Cliente As String

    Public Property Nome_Cliente As String

    ''' <summary>
    ''' Loaded from DataRegistoDiario, which ADICIONAR_VENDA_INICIALIZADA fills with the date of
    ''' insertion (Now.Date, so no time part).
    ''' </summary>
    Public Property DataVenda As Date

    Public Property DataUltimaModificacao As Date

    Public Property Username As String

    Public Property UsernameUltimaModificacao As String

    Public Property AnoEconomico As Integer

    ''' <summary>
    ''' Not a column of its own: on load it is Valor_Total_sem_imposto plus Valor_Total_IVA, so
    ''' ValorVenda 1000 and ImpostoDeConsumo 140 give 1140.
    ''' </summary>
    Public Property Valor_Total_Com_imposto As Double

    ''' <summary>
    ''' Derived on load as Valor_a_caixa plus Valor_a_banco, so the credit part (Valor_a_prazo) is
    ''' not included; 600 in cash and 400 by bank give 1000.
    ''' </summary>
    Public Property Valor_Liquido As Double

    ''' <summary>
    ''' Filled on load from Valor_Total_Com_imposto, converted to Decimal, through
    ''' Torvalor.NumeroPorExtenso.CONVERTER_PARA_EXTENSO_AOA.
    ''' </summary>
    Public Property Valor_Liquido_Extenso As String

    Public Property Valor_Entregue As Double

    ''' <summary>
    ''' Derived on load as Valor_Entregue minus Valor_Liquido, so 1200 handed over against 1000
    ''' gives 200, and a smaller amount handed over gives a negative value.
    ''' </summary>
    Public Property Valor_Troco As Double

    Public Property Valor_Desconto_Comercial As Double

    Public Property Valor_Desconto_Financeiro As Double

    Public Property Valor_JaLiquidado As Double = 0

    ''' <summary>
    ''' Starts at 0 on a new instance and, on load, takes the ValorCliente column.
    ''' </summary>
    Public Property Valor_a_prazo As Double = 0

    ''' <summary>
    ''' Loaded from ValorCaixa; together with Valor_a_banco it forms Valor_Liquido.
    ''' </summary>
    Public Property Valor_a_caixa As Double

    Public Property Valor_a_banco As Double

    Public Property Data_de_entrega_da_mercadoria As Date

    Public Property Foi_Confirmada As Boolean

    ''' <summary>
    ''' Set on load to True only when EstadoDeRectificacaoPorNC, uppercased, equals "T"; the
    ''' FoiRectificada column that the same query selects is not consulted.
    ''' </summary>
    Public Property Foi_Rectificada As Boolean

    ''' <summary>
    ''' Loaded from ValorVenda, which starts at 0 on insert and is the column
    ''' EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA checks before deleting.
    ''' </summary>
    Public Property Valor_Total_sem_imposto As Double

    Public Property Valor_Adiantado_na_encomenda As Double

    ''' <summary>
    ''' Loaded from ImpostoDeConsumo, the column that
    ''' ACTUALIZAR_SO_O_DESCONTO_e_o_Imposto_de_Consumo rewrites.
    ''' </summary>
    Public Property Valor_Total_IVA As Double

    Public Property Prazo_em_dias As Integer

    Public Property Numero_de_prestacoes As Integer

    Public Property Taxa_de_Juros As Double

    Public Property Valor_adiantado As Double

    ''' <summary>
    ''' Hora_Venda, Minuto_Venda and segundo come from the separate Hora, Minuto and Segundo
    ''' columns, which the insert fills from the clock when it builds the statement.
    ''' </summary>
    Public Property Hora_Venda As Integer

    Public Property Minuto_Venda As Integer

    Public Property CMV As Double

    ''' <summary>
    ''' Loaded from CodigoDoDocumentoNoSaft, which the insert fills with the text "Vazio".
    ''' </summary>
    Public Property NumeroDaFacturaAGT As String

    Public Property ValorTributavel As Double

    Public Property NifDoCliente As String

    Public Property TelefoneDoCliente As String

    ''' <summary>
    ''' Holds the EstadoDoDocumento letter: "N" is written at insertion, and
    ''' ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A replaces it with "A".
    ''' </summary>
    Public Property Estado_do_documento As String

    Public Property Lancado_na_tesouraria As Boolean

    Public Property Lancado_na_Contabilidade As Boolean

    Public Property Codigo_Encomenda As String

    Public Property Motivo_da_modificacao As String

    Public Property Codigo_de_barras As String

    Public Property segundo As Integer

    ''' <summary>
    ''' Loaded from TipoDeEmissao, the Tipo_de_Emissao50 text given at insertion, where "0" marks a
    ''' pre-document.
    ''' </summary>
    Public Property Tipo_de_documento As String

    ''' <summary>
    ''' Loaded from ValorAindaNaoLiquidado, the outstanding amount that DIMINUIR_VALOR_RESIDUAL
    ''' lowers with each payment.
    ''' </summary>
    Public Property Valor_Residual As Double

    Public Property Quatro_digitos_da_assinatura As String

    Public Property OrigemDoDocumento As String

    Public Property CodigoMoeda As String

    ''' <summary>
    ''' Loaded from the TaxaDeCambio column; this rate and CodigoMoeda are read on load but are not
    ''' among the columns ADICIONAR_VENDA_INICIALIZADA writes.
    ''' </summary>
    Public Property TaxaMoeda As Double

    Public Property ValorMoedaExtrangeira As Double

    ''' <summary>
    ''' Not filled by BUSCAR_UMA_VENDA_DE_MERCADORIA23; the AcordosXML column is read on its own by
    ''' BUSCAR_OS_ACORDOS_XML and written by ACTUALIZAR_ACORDOS_XML.
    ''' </summary>
    Public Property AcordoXML As Object

    ''' <summary>
    ''' Loaded from CodigoActividadeEconomicaAGT; CodigoCAENata comes from CaeNata, which the insert
    ''' fills with the text "VD".
    ''' </summary>
    Public Property CodigoCAE As String

    Public Property CodigoCAENata As String

    Public Property EnderecoDeCargaXML As String

    ''' <summary>
    ''' Starts equal to the loading address, because the insert binds the same value to both
    ''' columns; ACTUALIZAR_ENDERECO_DE_DESCARGA_XML can later replace it.
    ''' </summary>
    Public Property EnderecoDeDescargaXML As String

    Public Property MoradaDoClienteXML As String

    Public Property ReferenciasAoDocumentoAGT1 As Object

    Public Property ReferenciasAGT1 As Object

    ''' <summary>
    ''' Holds the uppercased EstadoDeRectificacaoPorNC value, which the insert sets to "N";
    ''' Foi_Rectificada is derived from it.
    ''' </summary>
    Public Property EstadoDeRectificacao As String

    ''' <summary>
    ''' Connection string used by every database method of the instance. It is set once by the
    ''' constructor and copied into any VendaAntiga that BUSCAR_UMA_VENDA_DE_MERCADORIA23 builds.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Nothing is opened here: each database method opens its own connection with this string when
    ''' called, so a wrong string only surfaces at the first query.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Binds one positional parameter. OleDb matches "?" markers by the order in which parameters
    ''' are added, not by name, so callers must add them in the same order as the markers appear.
    ''' Nothing and DBNull are stored as an empty string, and anything else goes through CStr, so an
    ''' object CStr cannot convert raises an exception before the command runs.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETRO_DE_TEXTO(Comando50 As OleDb.OleDbCommand, Valor50 As Object)
        If Valor50 Is Nothing OrElse TypeOf Valor50 Is DBNull Then
            Comando50.Parameters.AddWithValue("?", "")
        Else
            Comando50.Parameters.AddWithValue("?", CStr(Valor50))
        End If
    End Sub


    ''' <summary>
    ''' Inserts a placeholder sale row with its amount columns at 0, state "N", Confirmada False and
    ''' the current date and time, and returns the code written to CodigoVenda. The code is "00"
    ''' followed by the new number (number 57 gives "0057"), or "0" when Tipo_de_Emissao50 is "0".
    ''' The update, delete and lookup methods find the row by this returned code.
    ''' </summary>
    Public Function ADICIONAR_VENDA_INICIALIZADA(CodigoCaixa50 As String, CodigoCaixaIndividual50 As String, Ano_Economico50 As Integer, CodigoCliente50 As String, Nome_Cliente50 As String, DataVenda50 As Date, Tipo_de_Emissao50 As String, Nif_Cli50 As String, Telefone_Cli50 As String, Origem_P_ou_M_ou_I50 As String, NossoEnderecoXML50 As Object, EnderecoXMLDoCliente50 As Object, User50 As String, UserAcess50 As String, NomeCompletoDoUsuario50 As String, CAEdaActividade50 As String, LocalDeEntregaDosProdutos50 As String, CodigoPreFactura50 As String, CodigoPreFacturaAGT50 As String) As String

        ' By position in the value list below, this text lands in the CaeNata column.
        Dim SiglaDaVenda As String = "VD"
        Dim NetOperatio30 As New Torvalor.EnderecoAGT

        'Valores que não vamos mandar
        Dim FaltaAgarrante5435 As Double = 0
        Dim ValorLiquidoDaVenda353 As Double = 0

        ' By position, "IVA" is written to MotivoDaIsencao and IdTipoDeImposto2423 to
        ' QuatroDigitosDoHash.
        Dim TipoDeImposto2423 As String = "IVA"
        Dim IdTipoDeImposto2423 As String = ""
        ' The zero used for the amount columns of the insert, from ValorVenda through
        ' ValorAindaNaoLiquidado, so a new row starts with nothing sold, paid or owed.
        Dim DescontoDaVenda242 As Double = 0
        ' By position, this zero fills PrazoEmDias and NumeroDePrestacoes.
        Dim TaxaDoImposto234 As Double = 0
        ' By position, this text fills CodigoDoDocumentoNoSaft, which is later read back as
        ' NumeroDaFacturaAGT.
        Dim Motivo_da_isencao2688 As String = "Vazio"

        Dim CodigoVenda30 As String
        'GERAR UM CODIGO PARA A VENDA QUE QUEROS COLOCAR
        Dim DataDaVenda As Date = Now.Date
        CodigoVenda30 = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)

        ' This user name is bound twice, to Username and to UsernameDoModificador, so the creator
        ' is also recorded as the last modifier.
        Dim username112 As String = User50

        Dim Estado_do_documento114 As String = "N"
        ' Stored in MotivoDaAlteracaoDoEstado, while DataDaUltimaModificacao receives today's
        ' date.
        Dim Motivo_da_modificacao As String = "Inicialização da venda"

        ' The number comes from Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO for the Numeracao column of
        ' this table. It is written to Numeracao whether or not the row is a pre-document.
        Dim Numeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03VendasMercadoria", "Numeracao")
        ' Plain concatenation with no padding to a fixed width: 5 gives "005" and 1234 gives
        ' "001234".
        Dim CodigoVenda25 As String = "00" & Numeracao

        'Aqui confere se é pré-documento caso seja pré-documento ela não aumenta a numeração
        Dim Eh_pre_documento As Boolean = False
        ' A pre-document gets the fixed code "0", which EXISTE_VENDA_PADRAO looks for, and
        ' VendaPadrao is set to True. Several pre-documents therefore share the code "0", and
        ' code-keyed calls on "0" reach all of them.
        If Tipo_de_Emissao50 = "0" Then
            CodigoVenda25 = "0"
            Eh_pre_documento = True
        End If

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        'INSERIMO A NOVA VENDA
        Dim CodigoDoCliente45 As String = "0"
        Dim CodigoDoClienteDaVenda75 As Double = 0
        Dim Colunas As String
        Dim Valores As String
        Dim sqlll As String

        ' The 66 column names here must line up one to one with the 66 entries of the value list
        ' below, so adding or removing a column means editing both lists at the same position.
        Colunas = "Numeracao, CodigoVenda, CodigoCaixa, CodigoCliente, NomeCliente,"
        Colunas = Colunas & "ValorVenda, ValorTributaval, DataRegistoDiario, PrazoEmDias, Username,"
        Colunas = Colunas & "ValorCliente, ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro,"
        Colunas = Colunas & "AnoEconomico, ValorLiquidoEntregue, TaxaJuros, NumeroDePrestacoes, Confirmada,"
        Colunas = Colunas & "CMV, ImpostoDeConsumo, Hora, Minuto, EstadoDoDocumento,"
        Colunas = Colunas & "LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda, ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado,"
        Colunas = Colunas & "UsernameDoModificador, CodigoDeBarrasDaVenda, Segundo, TipoDeEmissao, ValorAindaNaoLiquidado,"
        Colunas = Colunas & "NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft,NomeCompletoDoUtilizador, MotivoDaIsencao, QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento, DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, AcordosXML, OrderReferencesAGT, ReferencesAGT, CodigoActividadeEconomicaAGT, CaeNata, LocalDeEntregaDosprodutos, EstadoDeRectificacaoPorNC, VendaPadrao, UsuarioMesmo, CodigoDaPreFactura, CodigoDaPreFacturaAGT, Observaca1, Observaca2, CodigoCaixaIndividual, NotificarVencimento, ValorImpostoPredial, ValorRetencaoNaFonte"

        ' Numeracao goes in unquoted as a number and the code as a quoted literal; the three
        ' markers take CodigoCaixa, CodigoCliente and NomeCliente from the first three parameters
        ' bound below.
        Valores = CStr(Numeracao) & ", '" & CodigoVenda25 & "', ?, ?, ?,"
        ' Zeros and the date are quoted literals. The date is turned into text by VB's conversion
        ' for the current culture, and because DataDaVenda is Now.Date only the date part appears.
        Valores = Valores & "'" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "', '" & DataDaVenda & "', '" & TaxaDoImposto234 & "',?,"
        Valores = Valores & "'" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "',"
        ' AnoEconomico is written unquoted from the Integer argument. Confirmada starts as False,
        ' the criterion that EXISTE_UMA_VENDA_NAO_CONCLUIDA and buscar_codigo_da_venda_aberta look
        ' for.
        Valores = Valores & Ano_Economico50 & ", '" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "', '" & TaxaDoImposto234 & "', False,"
        ' Hora and Minuto here, and Segundo two lines further down, are separate numeric columns
        ' filled from Now when the text is built.
        Valores = Valores & "'" & DescontoDaVenda242 & "', '" & DescontoDaVenda242 & "', " & Now.Hour & ", " & Now.Minute & ", '" & Estado_do_documento114 & "',"
        ' CodigoEncomenda starts as '0', so EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA("0") matches
        ' rows that have not been tied to an order.
        Valores = Valores & "False, False, '" & CodigoDoCliente45 & "', '" & DescontoDaVenda242 & "', '" & DataDaVenda & "', '" & Motivo_da_modificacao & "',"
        ' CodigoVenda25 appears again here for CodigoDeBarrasDaVenda, so a new row's bar code
        ' equals its sale code.
        Valores = Valores & "?, '" & CodigoVenda25 & "', " & Now.Second & ", ?, '" & DescontoDaVenda242 & "',"
        ' VendaPadrao receives the Boolean as the text True or False, and
        ' EstadoDeRectificacaoPorNC starts as 'N'. In order, the markers take NIF, phone, full
        ' user name, the three address texts, origin, activity code, delivery place, UserAcess50,
        ' the two pre-invoice codes and the individual cash-box code.
        Valores = Valores & "?, ?, '" & Motivo_da_isencao2688 & "', ?, '" & TipoDeImposto2423 & "', '" & IdTipoDeImposto2423 & "', '" & DataDaVenda & "', 'Vazio', '" & DataDaVenda & "', ?, ?, ?, ?, 'Vazio', 'Vazio', 'Vazio', ?, '" & SiglaDaVenda & "', ?, 'N', " & Eh_pre_documento & ", ?,?, ?, 'Vazio', 'Vazio', ?, False, '0', '0'"
        sqlll = "INSERT INTO tb03VendasMercadoria (" & Colunas & ") VALUES (" & Valores & ")"
        Comando_que_sera_executado_no_sql_acess330.CommandText = sqlll
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ' Nineteen parameters in total, one per "?" in the statement, bound in the order the
        ' markers appear from left to right; swapping two of these calls stores values in the
        ' wrong columns without any error.
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoCaixa50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoCliente50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Nome_Cliente50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, username112)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, username112)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Tipo_de_Emissao50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Nif_Cli50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Telefone_Cli50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, NomeCompletoDoUsuario50)
        ' Bound twice in a row because the two consecutive markers for EnderecoDeCargaXML and
        ' EnderecoDeDescargaXML both take it.
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, NossoEnderecoXML50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, NossoEnderecoXML50)
        ' The client's address goes into the MoradaDoCliente column, which is read back as
        ' MoradaDoClienteXML.
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, EnderecoXMLDoCliente50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Origem_P_ou_M_ou_I50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CAEdaActividade50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, LocalDeEntregaDosProdutos50)
        ' UserAcess50 is stored in UsuarioMesmo.
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, UserAcess50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoPreFactura50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoPreFacturaAGT50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoCaixaIndividual50)

        'Aqui executa tudo
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader

        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return CodigoVenda25

    End Function

    Public Function CONFIRMAR_VENDA_ACTUALIZANDO_A2(Codigo_Caixa50 As String, CodigoCaixaInd50 As String, Codigo_do_no_saft50 As String, Codigo_Venda50 As String, Novo_codigo_do_Cliente50 As String, Apelido_do_Cliente50 As String, Valor_da_Venda50 As Double, Imposto_de_consumo50 As Double, Prazo_Pagamento50 As Integer, Valor_pago_no_Banco50 As Double, Valor_pago_na_Caixa50 As Double, Valor_a_pagar_a_Prazo50 As Double, ValorAdiantado50 As Double, Valor_Entregue50 As Double, Taxa_de_Juros50 As Double, Numero_de_prestacoes50 As Integer, CMV50 As Double, Desconto_Comercial50 As Double, Desconto_financeiro50 As Double, Tipo_de_Documento50 As String, Nif_Cli50 As String, Telef_Cli5 As String, Valor_Tributavel50 As Double, Quatro_digitos_da_Assinatura50 As String, Data_Envio50 As Date, Formas_de_pagamento50 As String, Endereco_de_DescargaXML51 As Object, Morada_do_ClienteXML52 As Object, OrigemDoDocumento_P_ou_M50 As String, Username50 As String, UsuarioMesmo50 As String, LancarTodaVenda50 As Boolean, cODIGOmOEDA50 As String, tAXACAMBIO50 As Double, OrderReferencesXML50 As Object, ReferencesXML50 As Object, CodigoDaActividadeEconomica50 As String, LocalDeEntregaDosProdutos50 As String) As Boolean
        Return False

    End Function
    ''' <summary>
    ''' Writes the financial discount and the agreements XML for one sale. The discount is placed in
    ''' the statement as a quoted literal, while AcordosXML50 and the code are bound in that order.
    ''' The result is True only when exactly one row changed: an unknown code changes 0 rows and
    ''' gives False, and a code shared by several rows, such as "0", updates all of them yet returns
    ''' False.
    ''' </summary>
    Public Function ACTUALIZAR_ACORDOS_XML(CodigoVenda50 As String, DescontoGlobal50 As Double, AcordosXML50 As String) As Boolean
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "DescontoFinanceiro = '" & DescontoGlobal50 & "', AcordosXML = ?"
        Dim declaracao_sql As String = "UPDATE tb03VendasMercadoria SET " & Parametros & " WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ' Order matters: the AcordosXML marker comes before the WHERE marker.
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, AcordosXML50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoVenda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        ' For an UPDATE run through ExecuteReader, RecordsAffected gives the number of rows
        ' changed; it is read before the connection is closed.
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA 
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the raw AcordosXML value as Object, so a NULL column comes back as DBNull rather
    ''' than Nothing. If no row has the code, Read returns False and indexing the reader throws; the
    ''' Finally block still closes the connection before the exception leaves.
    ''' </summary>
    Public Function BUSCAR_OS_ACORDOS_XML(Codigo_Venda50 As String) As Object
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim declaracao_sql As String = "SELECT AcordosXML FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim OrderXML As Object
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            OrderXML = Objecto_que_vai_ler_as_tuplas940(0)
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return OrderXML
    End Function

    ''' <summary>
    ''' Reads one column of one sale and converts it with CDbl. Coluna50 is pasted into the SQL as a
    ''' column name, because OleDb parameters can stand only for values, so it must be an exact
    ''' column of tb03VendasMercadoria. A NULL value makes CDbl throw, a missing row makes the index
    ''' read throw, and Finally closes the connection in both cases.
    ''' </summary>
    Public Function buscar_valor_double_de_uma_venda(CodigoVenda50 As String, Coluna50 As String) As Double

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim declaracao_sql As String = "SELECT " & Coluna50 & " FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoVenda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Double
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            Numero_de_tuplas32 = CDbl(Objecto_que_vai_ler_as_tuplas940(0))
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return Numero_de_tuplas32

    End Function

    ''' <summary>
    ''' Subtracts a payment from ValorAindaNaoLiquidado inside the database: 3000 outstanding minus
    ''' 1000 paid leaves 2000. No lower limit is applied, so paying 3500 against 3000 stores -500.
    ''' When FoiPagoTudo50 is True, the same statement also sets NotificarVencimento to False.
    ''' Returns True only when exactly one row changed.
    ''' </summary>
    Public Function DIMINUIR_VALOR_RESIDUAL(Codigo_Venda0 As String, Valor_pago_agora50 As Double, FoiPagoTudo50 As Boolean) As Boolean
        'Aqui estabelecemos a conexão com a base de dados
        Dim Tudo_foi_pago As String = ""
        ' The extra assignment begins with a comma so it can be appended straight after the
        ' subtraction in the SET list.
        If FoiPagoTudo50 = True Then Tudo_foi_pago = ", NotificarVencimento = False"
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        ' The payment is written into the text as a quoted literal produced by VB's number-to-text
        ' conversion for the current culture; the sale code is the only bound parameter.
        Dim Parametros As String = "ValorAindaNaoLiquidado = ValorAindaNaoLiquidado - '" & Valor_pago_agora50 & "'" & Tudo_foi_pago & ""
        Dim declaracao_sql As String = "UPDATE tb03VendasMercadoria SET " & Parametros & " WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda0)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA 
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Marks a sale as annulled by setting EstadoDoDocumento to "A" and storing the reason; unlike
    ''' EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA, it keeps the row. The reason and the code are
    ''' bound in that order, and the method returns True only when exactly one row changed.
    ''' </summary>
    Public Function ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A(Codigo_Venda50 As String, Motivo50 As String) As Boolean

        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "EstadoDoDocumento = 'A', MotivoDaAlteracaoDoEstado = ?"
        Dim declaracao_sql As String = "UPDATE tb03VendasMercadoria SET " & Parametros & " WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Motivo50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA 
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If

    End Function



    Public Function ANULAR_COMPLETAMENTE_A_VENDA(Codigo_Venda50 As String, CodigoAGT50 As String, Motivo50 As String, Username50 As String, UsuarioMesmo50 As String, cONTROLAR_DATA_EXPIRACAO50 As Boolean, IdTipoDocumento50 As String) As Boolean
        Return Nothing

    End Function

    ''' <summary>
    ''' Overwrites the Desconto and ImpostoDeConsumo columns of one sale with the two amounts, both
    ''' written into the statement as quoted literals. The code is the sole bound parameter, and the
    ''' method returns True only for exactly one changed row.
    ''' </summary>
    Public Function ACTUALIZAR_SO_O_DESCONTO_e_o_Imposto_de_Consumo(Codigo_Venda50 As String, Desconto50 As Double, Imposto_de_consumo50 As Double) As Boolean
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "Desconto = '" & Desconto50 & "', ImpostoDeConsumo = '" & Imposto_de_consumo50 & "'"
        Dim declaracao_sql As String = "UPDATE tb03VendasMercadoria SET " & Parametros & " WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA 
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Follows the same pattern for DescontoFinanceiro alone; ACTUALIZAR_ACORDOS_XML also sets this
    ''' column, together with the agreements XML.
    ''' </summary>
    Public Function ACTUALIZAR_SO_O_DESCONTO_FINANCEIRO(Codigo_Venda50 As String, Desconto50 As Double) As Boolean
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "DescontoFinanceiro = '" & Desconto50 & "'"
        Dim declaracao_sql As String = "UPDATE tb03VendasMercadoria SET " & Parametros & " WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA 
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Replaces EnderecoDeDescargaXML of one sale and sets LocalDeEntregaDosprodutos to the fixed
    ''' text 'Ali'. The XML object goes through ADICIONAR_PARAMETRO_DE_TEXTO, so it is stored as its
    ''' CStr text, and it is bound before the code to match the marker order. Returns True only for
    ''' exactly one changed row.
    ''' </summary>
    Public Function ACTUALIZAR_ENDERECO_DE_DESCARGA_XML(IdVenda50 As String, EnderecoDeDescargaxML50 As Object) As Boolean
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "EnderecoDeDescargaXML = ?, LocalDeEntregaDosprodutos = 'Ali'"
        Dim declaracao_sql As String = "UPDATE tb03VendasMercadoria SET " & Parametros & " WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, EnderecoDeDescargaxML50)
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, IdVenda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA 
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Deletes the sale only while ValorVenda is still 0, the value written by
    ''' ADICIONAR_VENDA_INICIALIZADA; once a nonzero value is stored, the row stays and the result
    ''' is False. When several rows share the code, such as "0", every matching row still at 0 is
    ''' deleted and the result is False, because more than one row went.
    ''' </summary>
    Public Function EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA(Codigo_Venda50 As String) As Boolean
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim declaracao_sql As String = "DELETE FROM tb03VendasMercadoria WHERE CodigoVenda = ? and ValorVenda = 0"
        Comando_que_sera_executado_no_sql_acess330.CommandText = declaracao_sql
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.RecordsAffected
        Objecto_de_conexao_com_o_sql_acess330.Close()

        'AUDITORIIAAA
        If Numero_de_tuplas32 = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Loads one sale into a new VendaAntiga. The SELECT lists 48 columns and the reader is read by
    ''' position, so reordering the column strings shifts every index below; index 47,
    ''' FoiRectificada, is selected but not read. If no row matches, the first index read throws,
    ''' and a NULL in a column assigned to a String, Date, Boolean or Double also throws. The
    ''' Finally block closes the connection in every case.
    ''' </summary>
    Public Function BUSCAR_UMA_VENDA_DE_MERCADORIA23(Codigo_da_Venda50 As String) As VendaAntiga
        'Aqui estabelecemos a conexão com a base de dados
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Colunas As String
        Dim Clausulas As String

        Dim Coluna1 As String
        Dim Coluna2 As String
        Dim Coluna3 As String
        Dim Coluna4 As String
        Dim Coluna5 As String

        Dim Coluna6 As String
        Dim Coluna7 As String
        Dim Coluna8 As String

        ' Every piece but the last ends with a comma, so the pieces join into one comma-separated
        ' list.
        Coluna1 = "CodigoVenda, CodigoCliente, NomeCliente, ValorVenda, ValorTributaval,"
        Coluna2 = "DataRegistoDiario, PrazoEmDias, Username, ValorCliente, ValorCaixa,"
        Coluna3 = "ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"
        Coluna4 = "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"
        Coluna5 = "Hora, Minuto, EstadoDoDocumento, LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
        Coluna6 = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador, CodigoDeBarrasDaVenda,"
        Coluna7 = "Segundo, TipoDeEmissao, ValorAindaNaoLiquidado, NifDoCliente, TelefoneDoCliente,"
        ' These twelve names occupy positions 36 to 47 of the joined list.
        Coluna8 = "CodigoDoDocumentoNoSaft, DataEnvioDaMercadoria, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, CodigoActividadeEconomicaAGT, CaeNata, EstadoDeRectificacaoPorNC, FoiRectificada"
        Colunas = Coluna1 & Coluna2 & Coluna3 & Coluna4 & Coluna5 & Coluna6 & Coluna7 & Coluna8

        Clausulas = " WHERE CodigoVenda = ?"
        Dim SeleccaoVenda14 As String = "SELECT " & Colunas & " FROM tb03VendasMercadoria" & Clausulas & ""
        Comando_que_sera_executado_no_sql_acess330.CommandText = SeleccaoVenda14
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_da_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Try
        Objecto_que_vai_ler_as_tuplas940.Read()

        'Aqui adicionamos uma nova venda com os dados capturados a cima
        Dim NovaVenda04 As New VendaAntiga(String_de_conexao_local80)
        NovaVenda04.Numero_venda = 1
        NovaVenda04.Codigo_Venda = Objecto_que_vai_ler_as_tuplas940(0)
        NovaVenda04.Codigo_Cliente = Objecto_que_vai_ler_as_tuplas940(1)
        NovaVenda04.Nome_Cliente = Objecto_que_vai_ler_as_tuplas940(2)
        NovaVenda04.Valor_Total_sem_imposto = CDbl(Objecto_que_vai_ler_as_tuplas940(3))

        NovaVenda04.ValorTributavel = CDbl(Objecto_que_vai_ler_as_tuplas940(4))

        NovaVenda04.DataVenda = Objecto_que_vai_ler_as_tuplas940(5)
        NovaVenda04.Prazo_em_dias = CInt(Objecto_que_vai_ler_as_tuplas940(6))
        NovaVenda04.Username = Objecto_que_vai_ler_as_tuplas940(7)
        ' Indexes 8 to 10 map ValorCliente, ValorCaixa and ValorBanco to the credit, cash and bank
        ' parts.
        NovaVenda04.Valor_a_prazo = Objecto_que_vai_ler_as_tuplas940(8)
        NovaVenda04.Valor_a_caixa = Objecto_que_vai_ler_as_tuplas940(9)
        NovaVenda04.Valor_a_banco = Objecto_que_vai_ler_as_tuplas940(10)
        NovaVenda04.Valor_Desconto_Comercial = CDbl(Objecto_que_vai_ler_as_tuplas940(11))
        NovaVenda04.Valor_Desconto_Financeiro = Objecto_que_vai_ler_as_tuplas940(12)
        NovaVenda04.AnoEconomico = CInt(Objecto_que_vai_ler_as_tuplas940(13))
        NovaVenda04.Valor_Entregue = CDbl(Objecto_que_vai_ler_as_tuplas940(14))
        NovaVenda04.Taxa_de_Juros = Objecto_que_vai_ler_as_tuplas940(15)
        NovaVenda04.Numero_de_prestacoes = CInt(Objecto_que_vai_ler_as_tuplas940(16))
        NovaVenda04.Foi_Confirmada = Objecto_que_vai_ler_as_tuplas940(17)
        NovaVenda04.CMV = Objecto_que_vai_ler_as_tuplas940(18)
        NovaVenda04.Valor_Total_IVA = CDbl(Objecto_que_vai_ler_as_tuplas940(19))
        ' Computed only after indexes 3 and 19 are both assigned; moving it higher would add
        ' values that are still zero.
        NovaVenda04.Valor_Total_Com_imposto = NovaVenda04.Valor_Total_sem_imposto + NovaVenda04.Valor_Total_IVA
        ' Also depends on the cash and bank assignments above, and Valor_Troco further down
        ' depends on this result.
        NovaVenda04.Valor_Liquido = NovaVenda04.Valor_a_caixa + NovaVenda04.Valor_a_banco
        NovaVenda04.Hora_Venda = CInt(Objecto_que_vai_ler_as_tuplas940(20))
        NovaVenda04.Minuto_Venda = CInt(Objecto_que_vai_ler_as_tuplas940(21))
        NovaVenda04.Estado_do_documento = Objecto_que_vai_ler_as_tuplas940(22)
        NovaVenda04.Lancado_na_tesouraria = Objecto_que_vai_ler_as_tuplas940(23)
        NovaVenda04.Lancado_na_Contabilidade = Objecto_que_vai_ler_as_tuplas940(24)
        NovaVenda04.Codigo_Encomenda = CStr(Objecto_que_vai_ler_as_tuplas940(25))
        NovaVenda04.Valor_adiantado = CDbl(Objecto_que_vai_ler_as_tuplas940(26))
        NovaVenda04.DataUltimaModificacao = Objecto_que_vai_ler_as_tuplas940(27)
        NovaVenda04.Motivo_da_modificacao = CStr(Objecto_que_vai_ler_as_tuplas940(28))
        NovaVenda04.UsernameUltimaModificacao = CStr(Objecto_que_vai_ler_as_tuplas940(29))
        NovaVenda04.Codigo_de_barras = Objecto_que_vai_ler_as_tuplas940(30)
        NovaVenda04.segundo = CInt(Objecto_que_vai_ler_as_tuplas940(31))

        ' TipoDeEmissao is the emission-type text passed at insertion, kept here as
        ' Tipo_de_documento.
        NovaVenda04.Tipo_de_documento = Objecto_que_vai_ler_as_tuplas940(32)
        NovaVenda04.Valor_Residual = CDbl(Objecto_que_vai_ler_as_tuplas940(33))
        NovaVenda04.NifDoCliente = Objecto_que_vai_ler_as_tuplas940(34)
        NovaVenda04.TelefoneDoCliente = Objecto_que_vai_ler_as_tuplas940(35)
        ' Index 36 is CodigoDoDocumentoNoSaft.
        NovaVenda04.NumeroDaFacturaAGT = Objecto_que_vai_ler_as_tuplas940(36)
        NovaVenda04.Data_de_entrega_da_mercadoria = Objecto_que_vai_ler_as_tuplas940(37)
        NovaVenda04.EnderecoDeCargaXML = Objecto_que_vai_ler_as_tuplas940(38)
        NovaVenda04.EnderecoDeDescargaXML = Objecto_que_vai_ler_as_tuplas940(39)
        NovaVenda04.MoradaDoClienteXML = Objecto_que_vai_ler_as_tuplas940(40)
        NovaVenda04.OrigemDoDocumento = Objecto_que_vai_ler_as_tuplas940(41)
        NovaVenda04.CodigoMoeda = Objecto_que_vai_ler_as_tuplas940(42)

        NovaVenda04.TaxaMoeda = Objecto_que_vai_ler_as_tuplas940(43)

        NovaVenda04.CodigoCAE = Objecto_que_vai_ler_as_tuplas940(44)
        NovaVenda04.CodigoCAENata = Objecto_que_vai_ler_as_tuplas940(45)
        ' UCase receives the column value converted to String, so a NULL here throws like the
        ' other unconverted reads.
        NovaVenda04.EstadoDeRectificacao = UCase(Objecto_que_vai_ler_as_tuplas940(46))
        ' Compared after uppercasing, so both "t" and "T" count as rectified, while the insert's
        ' "N" gives False.
        NovaVenda04.Foi_Rectificada = UCase(NovaVenda04.EstadoDeRectificacao) = "T"
        ' Uses Valor_Entregue (index 14, ValorLiquidoEntregue) and the Valor_Liquido computed
        ' above: 1200 - 1000 = 200.
        NovaVenda04.Valor_Troco = NovaVenda04.Valor_Entregue - NovaVenda04.Valor_Liquido

        Dim NumeroPorExtenso90 As New Torvalor.NumeroPorExtenso
        ' CDec turns the Double total into Decimal for the converter; for a row fresh from
        ' ADICIONAR_VENDA_INICIALIZADA, that total is 0.
        NovaVenda04.Valor_Liquido_Extenso = NumeroPorExtenso90.CONVERTER_PARA_EXTENSO_AOA(CDec(NovaVenda04.Valor_Total_Com_imposto))

        ' The Return inside Try still runs the Finally, so the connection is closed after the
        ' object is built.
        Return NovaVenda04
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try
    End Function

    Public Function BUSCAR_VENDA_QUE_ESTA_ABERTA() As Venda

    End Function

    Public Function BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA(Codigo_eNCOMENDA50 As String) As Venda

    End Function

    Public Function BUSCAR_UMA_VENDA_POR_CODIGO_DA_ENCOMENDA_TESTE(Codigo_eNCOMENDA50 As String) As Venda

    End Function

    Public Function LISTAR_VENDAS_DE_UM_PERIODO(Data_Inicio50 As Date, Data_Fim50 As Date) As List(Of Venda)

    End Function

    ''' <summary>
    ''' Returns the next invoice number for a fiscal year as the year's highest Numeracao plus one,
    ''' so 41 gives 42; the Integer year is written straight into the SQL. For a year with no rows,
    ''' MAX yields NULL, GetInt32 throws, the Catch sets 0 and the result is 1. Any other exception
    ''' from GetInt32 also ends in 1.
    ''' </summary>
    Public Function BUSCA_NUMERO_DA_FACTURA_DESTE_ANO(Ano_Economico50 As Integer) As Integer

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Clausulas As String = "SELECT MAX(Numeracao) FROM tb03VendasMercadoria WHERE AnoEconomico = " & Ano_Economico50 & ""
        Comando_que_sera_executado_no_sql_acess330.CommandText = Clausulas
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()
        Dim NumeroFacturaDestEanSemDoisZeros77 As Integer

        Try
            NumeroFacturaDestEanSemDoisZeros77 = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Catch ex As Exception

            NumeroFacturaDestEanSemDoisZeros77 = 0
        End Try

        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return NumeroFacturaDestEanSemDoisZeros77 + 1

    End Function

    ''' <summary>
    ''' Reads one text column of a sale. NomeDoCampo50 becomes part of the SQL text as a column name
    ''' and must exist in the table. GetString throws if the value is NULL or not text, or if no row
    ''' matched, and Finally closes the connection before the exception propagates.
    ''' </summary>
    Public Function BUSCAR_UM_ENDERECO_XML_DESTA_VENDA(NomeDoCampo50 As String, Codigo_Venda50 As String) As String
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT " & NomeDoCampo50 & " FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim valor_do_campo As String
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            valor_do_campo = Objecto_que_vai_ler_as_tuplas940.GetString(0)
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return valor_do_campo
    End Function

    ''' <summary>
    ''' Returns the code of an unconfirmed sale. The query has no ORDER BY, so when several rows
    ''' have Confirmada = False the code returned is whichever row the database yields first. When
    ''' there are none, Read returns False and GetString throws, after which Finally closes the
    ''' connection.
    ''' </summary>
    Public Function buscar_codigo_da_venda_aberta() As String

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT CodigoVenda FROM tb03VendasMercadoria WHERE Confirmada = False"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim valor_do_campo As String
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            valor_do_campo = Objecto_que_vai_ler_as_tuplas940.GetString(0)
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return valor_do_campo
    End Function

    ''' <summary>
    ''' Reads the EstadoDeRectificacaoPorNC column and returns it uppercased.
    ''' </summary>
    Public Function buscar_estado_de_rectificacao_string(CodigoVenda50 As String) As String

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT EstadoDeRectificacaoPorNC FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, CodigoVenda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim valor_do_campo As String
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            ' Uppercasing makes "t" and "T" compare alike, as BUSCAR_UMA_VENDA_DE_MERCADORIA23
            ' does when deriving Foi_Rectificada; a NULL value makes GetString throw.
            valor_do_campo = UCase(Objecto_que_vai_ler_as_tuplas940.GetString(0))
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return valor_do_campo
    End Function

    ''' <summary>
    ''' Reads ValorLiquidoEntregue with GetDouble, which needs a non-NULL Double column. The value
    ''' is returned through VB's implicit Double-to-String conversion, so 2500.5 becomes "2500.5" or
    ''' "2500,5" depending on the current culture's decimal separator.
    ''' </summary>
    Public Function BUSCA_VALOR_ENTREGUE_NA_NA_VENDA(Codigo_Venda50 As String) As String
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT ValorLiquidoEntregue FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_Venda50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim valor_do_campo As Double
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            valor_do_campo = Objecto_que_vai_ler_as_tuplas940.GetDouble(0)
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return valor_do_campo
    End Function

    ''' <summary>
    ''' Counts every row of tb03VendasMercadoria that has a non-NULL CodigoVenda, with no filter on
    ''' cash box, confirmation or state, so placeholders, pre-documents and annulled sales are
    ''' included.
    ''' </summary>
    Public Function QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXA() As Integer
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT COUNT(CodigoVenda) FROM tb03VendasMercadoria"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()

        Dim NumeroDeVendasRealizadasNestaCaixa87 As Integer = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return NumeroDeVendasRealizadasNestaCaixa87
    End Function

    ''' <summary>
    ''' Runs exactly the same count as QUANTAR_VENDAS_REALIZADAS_NESTA_CAIXA.
    ''' </summary>
    Public Function QUANTAR_VENDAS_EXISTEM() As Integer
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT COUNT(CodigoVenda) FROM tb03VendasMercadoria"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()

        Dim NumeroDeVendasRealizadasNestaCaixa87 As Integer = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return NumeroDeVendasRealizadasNestaCaixa87
    End Function

    ''' <summary>
    ''' True when at least one sale still has Confirmada = False, the value
    ''' ADICIONAR_VENDA_INICIALIZADA gives every row it inserts.
    ''' </summary>
    Public Function EXISTE_UMA_VENDA_NAO_CONCLUIDA() As Boolean
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Criterio As String = " WHERE Confirmada = False"
        Dim Parametros As String = "SELECT COUNT(CodigoVenda) FROM tb03VendasMercadoria" & Criterio & ""
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()

        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return Numero_de_tuplas32 > 0
    End Function

    ''' <summary>
    ''' True when at least one row has the code "0", which ADICIONAR_VENDA_INICIALIZADA gives to
    ''' rows inserted with Tipo_de_Emissao50 "0".
    ''' </summary>
    Public Function EXISTE_VENDA_PADRAO() As Boolean
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Criterio As String = " WHERE CodigoVenda = '0'"
        Dim Parametros As String = "SELECT COUNT(CodigoVenda) FROM tb03VendasMercadoria" & Criterio & ""
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()

        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return Numero_de_tuplas32 > 0
    End Function

    ''' <summary>
    ''' True when any sale carries this CodigoEncomenda. Because new rows start with '0', passing
    ''' "0" gives True whenever a row inserted by ADICIONAR_VENDA_INICIALIZADA still holds that
    ''' value.
    ''' </summary>
    Public Function EXISTE_UMA_VENDA_QUE_VEIO_DA_ENCOMENDA(Codigo_eNCOMENDA50 As String) As Boolean
        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Criterio As String = " WHERE CodigoEncomenda = ?"
        Dim Parametros As String = "SELECT COUNT(CodigoVenda) FROM tb03VendasMercadoria" & Criterio & ""
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        ADICIONAR_PARAMETRO_DE_TEXTO(Comando_que_sera_executado_no_sql_acess330, Codigo_eNCOMENDA50)
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()

        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return Numero_de_tuplas32 > 0
    End Function

    ''' <summary>
    ''' True when the table has at least one row with a non-NULL CodigoVenda, whatever its state or
    ''' confirmation.
    ''' </summary>
    Public Function EXISTE_VENDA_REALIZADA() As Boolean

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT COUNT(CodigoVenda) FROM tb03VendasMercadoria"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Objecto_que_vai_ler_as_tuplas940.Read()

        Dim Numero_de_tuplas32 As Integer = Objecto_que_vai_ler_as_tuplas940.GetInt32(0)
        Objecto_de_conexao_com_o_sql_acess330.Close()

        Return Numero_de_tuplas32 > 0
    End Function

    ''' <summary>
    ''' Returns DataRegistoDiario of the row with the lowest Numeracao, which is the earliest date
    ''' only if numbers grow with dates. On an empty table, Read returns False and indexing the
    ''' reader throws, and Finally closes the connection.
    ''' </summary>
    Public Function BUSCAR_DATA_DA_PRIMEIRA_VENDA() As Date

        Dim Objecto_de_conexao_com_o_sql_acess330 As New OleDb.OleDbConnection
        Dim Comando_que_sera_executado_no_sql_acess330 As New OleDb.OleDbCommand
        Dim Objecto_que_vai_ler_as_tuplas940 As OleDb.OleDbDataReader

        Objecto_de_conexao_com_o_sql_acess330.ConnectionString = String_de_conexao_local80
        Objecto_de_conexao_com_o_sql_acess330.Open()

        Dim Parametros As String = "SELECT DataRegistoDiario FROM tb03VendasMercadoria ORDER BY Numeracao ASC"
        Comando_que_sera_executado_no_sql_acess330.CommandText = Parametros
        Comando_que_sera_executado_no_sql_acess330.CommandType = CommandType.Text
        Comando_que_sera_executado_no_sql_acess330.Connection = Objecto_de_conexao_com_o_sql_acess330
        Objecto_que_vai_ler_as_tuplas940 = Comando_que_sera_executado_no_sql_acess330.ExecuteReader
        Dim PrimeiraDataFundacao73 As Date
        Try
            Objecto_que_vai_ler_as_tuplas940.Read()
            PrimeiraDataFundacao73 = Objecto_que_vai_ler_as_tuplas940(0)
        Finally
            Objecto_de_conexao_com_o_sql_acess330.Close()
        End Try

        Return PrimeiraDataFundacao73

    End Function

End Class
