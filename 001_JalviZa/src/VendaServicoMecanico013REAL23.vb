' Reads and writes rows of a service-sale table through OleDb. One class serves as both the
' record, through its properties, and the gateway, through its functions. The constructor picks
' the proforma or the normal table once, and the queries then go to that table through
' NomeDaTabela23. Each function opens its own connection from the stored connection string, runs
' one command and closes it, so calls share no open state. A sale is created by
' ADICIONAR_VENDA_INICIALIZADA with zeroed amounts, then changed by the narrow update functions,
' and matched by its CodigoVendaServico text.
Imports System.Data.OleDb


''' <summary>
''' Functions that build a result create a new instance with the same connection string and proforma
''' flag, so the returned object can itself run further queries against the same table.
''' </summary>
Public Class VendaServicoMecanico013REAL23
    'ESTE OBJECTO E REFEREE A TABELA tb11 para facilitar ao utilizador nao confundir os valores desta tabela e da tabela tb43.
    Public Property Numero_venda As Integer
    Public Property Codigo_Venda As String
    Public Property Codigo_Cliente As String
    Public Property Nome_Cliente As String
    Public Property Apelido_Cliente As String
    Public Property DataVenda As Date
    Public Property Username As String
    Public Property Codigo_Categoria As String
    Public Property Nome_Categoria As String


    ''' <summary>
    ''' LISTAR_VENDAS_DE_UM_PERIODO puts the ValorVenda column here, while
    ''' BUSCAR_UMA_VENDA_DE_SERVICO23 puts the same column into Valor_Total_sem_imposto, so which
    ''' property holds the sale value depends on the function that built the object.
    ''' </summary>
    Public Property Valor_Total_Com_imposto As Double
    ''' <summary>
    ''' Not stored in the table; the listing derives it as ValorVenda minus the DescontoFinanceiro
    ''' column, e.g. 10000 - 500 = 9500.
    ''' </summary>
    Public Property Valor_Liquido As Double

    Public Property Valor_das_pecas As Double
    Public Property Valor_dos_outros_servicos As Double
    Public Property Valor_do_Orcamento_total As Double

    Public Property Valor_Liquido_Extenso As String
    Public Property Valor_Entregue As Double
    ''' <summary>
    ''' Derived by the listing as Valor_Entregue minus Valor_Liquido: 10000 delivered on a 9500 net
    ''' sale gives 500, and it goes negative when less than the net value was delivered.
    ''' </summary>
    Public Property Valor_Troco As Double
    Public Property Valor_Mao_de_Obra As Double
    Public Property Valor_IVA As Double
    ''' <summary>
    ''' These four amounts start at 0 so an object built without a fetch still has defined values;
    ''' the fetch and the listing overwrite the discounts and ValorAPrazo, and only the listing sets
    ''' Valor_JaLiquidado.
    ''' </summary>
    Public Property DescontoComercial As Double = 0
    Public Property DescontoFinanceiro As Double = 0
    ''' <summary>
    ''' The listing sets it to the sum of the ValorCaixa and ValorBanco columns, e.g. 3000 + 6500 =
    ''' 9500.
    ''' </summary>
    Public Property Valor_JaLiquidado As Double = 0
    ''' <summary>
    ''' Both the fetch and the listing fill it from the ValorCliente column.
    ''' </summary>
    Public Property ValorAPrazo As Double = 0
    Public Property Valor_Total_sem_imposto As Double
    Public Property Valor_Total_IVA As Double

    Public Property ComentarioTextoZona1 As String 'ESTE ESTA NA MESMA CELULA DA TABELA COM COMENTARIOS ZONA 2
    Public Property ComentarioTextoZona2 As String 'ESTE ESTA NA MESMA CELULA DA TABELA COM COMENTARIOS ZONA 2
    Public Property ComentarioTextoZona3 As String 'ESTE ESTA NA MESMA CELULA DA TABELA COM COMENTARIOS ZONA 2
    Public Property ComentarioTextoZona4 As String 'ESTE ESTA NA MESMA CELULA DA TABELA COM COMENTARIOS ZONA 2
    Public Property CodigoVendaProformaMae As String
    Public Property CodigoVendaProformaMaeAGT As String
    Public Property NifCliente As String
    Public Property NomeCliente As String 'ESTA SERA IGUAL AO NOME DO CLIENTE
    Public Property TelefoneCliente As String

    ''' <summary>
    ''' Starts as "P"; ADICIONAR_VENDA_INICIALIZADA does not read it and takes the origin from its
    ''' own argument instead.
    ''' </summary>
    Public Property OrigemDocumento As String = "P" 'IMP OU MANUAL OU IMP AUTOMATICA, P MANUAL OU M AUTOMATICA
    Public Property CaeAGT As String
    Public Property CaeNata As String
    Public Property IdTipoDocumento As String
    Public Property OrderReference1 As String
    Public Property References1 As String
    Public Property LocalDeEntrega As String
    Public Property UsuarioMesmo As String
    Public Property CodigoTipoProjecto As String
    Public Property CodigoProjecto As String
    ''' <summary>
    ''' The constructor sets it, and every query function splices it into the SQL as the table name,
    ''' except BUSCAR_NOVA_NUMERACAO_DESTE_ANO, which takes the table name as an argument. Changing
    ''' it afterwards redirects all later queries of this instance.
    ''' </summary>
    Public Property NomeDaTabela23 As String
    ''' <summary>
    ''' Passed to each instance the class creates, so objects returned by fetches and listings keep
    ''' using the same table.
    ''' </summary>
    Public Property EhProforma23 As Boolean
    Public Property ValorTributavel As Double
    Public Property Prazo_em_dias As Integer
    Public Property Valor_a_caixa As Double
    Public Property Valor_a_banco As Double
    Public Property AnoEconomico As Integer
    Public Property Taxa_de_Juros As Double
    Public Property Numero_de_prestacoes As Integer
    Public Property Foi_Confirmada As Boolean
    Public Property CMV As Double   ' cusCosto das mercadorias vendidas
    Public Property Hora_Venda As Integer
    Public Property Minuto_Venda As Integer
    Public Property Estado_do_documento As String
    Public Property Lancado_na_tesouraria As Boolean
    Public Property Lancado_na_Contabilidade As Boolean
    Public Property Codigo_Encomenda As String
    Public Property Valor_adiantado As Double
    Public Property DataUltimaModificacao As Date
    Public Property Motivo_da_modificacao As String
    Public Property UsernameUltimaModificacao As String 'USERNAME DE QUEM MODIFICOU ESTA VENDA DEPOIS DO LANCAMENTO
    Public Property Codigo_de_barras As String
    Public Property segundo As Integer
    Public Property Tipo_de_documento As String
    Public Property NumeroDaFacturaAGT As String
    Public Property Data_de_entrega_da_mercadoria As Date
    Public Property EnderecoDeCargaXML As String
    Public Property EnderecoDeDescargaXML As String
    Public Property MoradaDoClienteXML As String
    Public Property CodigoMoeda As String
    Public Property TaxaMoeda As Double
    Public Property EstadoDeRectificacao As String
    ''' <summary>
    ''' Holds the ValorAindaNaoLiquidado column, the amount still owed. The insert starts it at the
    ''' full sale value, and DIMINUIR_VALOR_RESIDUAL lowers it in the table, not on this object.
    ''' </summary>
    Public Property Valor_Residual As Double

    ''' <summary>
    ''' Private and only handed on to new instances; code outside the class cannot read it back.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Only stores the connection string and opens nothing, so a bad connection string fails at the
    ''' first function call, not here.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String, EhProForma50 As Boolean)
        Me.String_de_conexao_local80 = String_de_conexao_local50
        Me.EhProforma23 = EhProForma50
        If EhProForma50 = True Then
            Me.NomeDaTabela23 = "tb011VendasServicosProf"
        Else
            Me.NomeDaTabela23 = "tb011VendasServicos"
        End If
    End Sub

    ''' <summary>
    ''' The header of one service sale, as the credit note copies it (VendaCompartilhada).
    ''' </summary>
    Public Function BUSCAR_UMA_VENDA_DE_SERVICO23(CodigoVenda50 As String) As VendaServicoMecanico013REAL23
        ' Fetches one sale header by its code and maps the columns by position into a new
        ' instance. Positions 0 to 24 follow the order of the three column strings below, so
        ' adding or moving a column there shifts every later index.
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim CommandoLeitor As OleDbDataReader
        ' Several columns land in properties with other names: ValorVenda in
        ' Valor_Total_sem_imposto, ValorCliente in ValorAPrazo, ImpostoDeConsumo in
        ' Valor_Total_IVA, TipoDeEmissao in IdTipoDocumento, ValorAindaNaoLiquidado in
        ' Valor_Residual, CodigoDoDocumentoNoSaft in NumeroDaFacturaAGT.
        Dim Atributo01 As String = "CodigoVendaServico, CodigoCliente, NomeCliente, ValorVenda, DataRegistoDiario, Username, ValorCliente, ValorCaixa, ValorBanco,"
        Dim Atributo02 As String = " DescontoComercial, DescontoFinanceiro, AnoEconomico, ImpostoDeConsumo, EstadoDoDocumento, TipoDeEmissao, ValorAindaNaoLiquidado,"
        Dim Atributo03 As String = " NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente, CodigoMoeda, TaxaDeCambio, EstadoDeRectificacaoPorNC"
        ' Only the sale code is sent as a parameter; the column list and the table name are fixed
        ' text joined into the statement.
        Comando.CommandText = "SELECT " & Atributo01 & Atributo02 & Atributo03 & " FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' A null code is sent as an empty string, which matches only a sale stored with an empty
        ' code.
        Comando.Parameters.AddWithValue("?", If(CodigoVenda50, ""))
        CommandoLeitor = Comando.ExecuteReader
        Try
        ' The result of Read is not checked. If no row matches, reading column 0 raises an
        ' exception instead of returning Nothing, and the Finally block still closes the
        ' connection.
        CommandoLeitor.Read()
        Dim VendaPS As New VendaServicoMecanico013REAL23(String_de_conexao_local80, Me.EhProforma23)
        ' Each assignment converts the column implicitly to the property type, so a null column
        ' raises a conversion error and ends the fetch.
        VendaPS.Codigo_Venda = CommandoLeitor(0)
        VendaPS.Codigo_Cliente = CommandoLeitor(1)
        VendaPS.Nome_Cliente = CommandoLeitor(2)
        VendaPS.Valor_Total_sem_imposto = CommandoLeitor(3)
        VendaPS.DataVenda = CommandoLeitor(4)
        VendaPS.Username = CommandoLeitor(5)
        VendaPS.ValorAPrazo = CommandoLeitor(6)
        VendaPS.Valor_a_caixa = CommandoLeitor(7)
        VendaPS.Valor_a_banco = CommandoLeitor(8)
        VendaPS.DescontoComercial = CommandoLeitor(9)
        VendaPS.DescontoFinanceiro = CommandoLeitor(10)
        VendaPS.AnoEconomico = CommandoLeitor(11)
        VendaPS.Valor_Total_IVA = CommandoLeitor(12)
        VendaPS.Estado_do_documento = CommandoLeitor(13)
        VendaPS.IdTipoDocumento = CommandoLeitor(14)
        VendaPS.Valor_Residual = CommandoLeitor(15)
        VendaPS.NifCliente = CommandoLeitor(16)
        VendaPS.TelefoneCliente = CommandoLeitor(17)
        VendaPS.NumeroDaFacturaAGT = CommandoLeitor(18)
        VendaPS.EnderecoDeCargaXML = CommandoLeitor(19)
        VendaPS.EnderecoDeDescargaXML = CommandoLeitor(20)
        VendaPS.MoradaDoClienteXML = CommandoLeitor(21)
        VendaPS.CodigoMoeda = CommandoLeitor(22)
        VendaPS.TaxaMoeda = CommandoLeitor(23)
        VendaPS.EstadoDeRectificacao = CommandoLeitor(24)
        Return VendaPS
        Finally
            Conexao.Close()
        End Try
    End Function

    Public Function BUSCAR_VENDA_QUE_ESTA_ABERTA() As VendaServicoMecanico013REAL23


    End Function
    Public Function BUSCAR_UMA_VENDA_DE_PS230000(Codigo_da_Venda50 As String) As Venda
        Dim VendaPS23 As New VendaServicoMecanico013REAL23(String_de_conexao_local80, Me.EhProforma23)
        Dim VendaPS0000sh As New VendaServicoMecanico013REAL23(String_de_conexao_local80, Me.EhProforma23)
        VendaPS0000sh = VendaPS23.BUSCAR_UMA_VENDA_DE_SERVICO23(Codigo_da_Venda50)

    End Function

    ''' <summary>
    ''' Reads one column of one sale as text. The column name goes into the SQL text as given, so it
    ''' must be an exact column of the table; the sale code goes in as a parameter.
    ''' </summary>
    Public Function BUSCAR_VALOR_DE_UM_ATRIBUTO_STRIN(IdVenda50 As String, NomeAtributo50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim SqlComando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim LeitorComando As OleDbDataReader

        Dim Condicao As String = " WHERE CodigoVendaServico = ?"
        ' With an unknown column name the provider rejects the statement at ExecuteReader, before
        ' the Try block, so that exception leaves the connection open.
        Dim QueryComando As String = "SELECT " & NomeAtributo50 & " FROM " & Me.NomeDaTabela23 & Condicao & ""
        SqlComando.CommandText = QueryComando
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = Conexao
        SqlComando.Parameters.AddWithValue("?", If(IdVenda50, ""))
        LeitorComando = SqlComando.ExecuteReader
        Try
            LeitorComando.Read()
            ' Returns the first matching row's value converted to String. With no matching row the
            ' read raises an exception, and a null value fails the conversion.
            Return LeitorComando(0)
        Finally
            Conexao.Close()
        End Try
    End Function



    ''' <summary>
    ''' Writes one text column of one sale. OleDb binds question marks by position, not by name, so
    ''' the value parameter is added before the code parameter, matching SET before WHERE.
    ''' </summary>
    Public Function ACTUALIZA_VALOR_DE_UMA_VARIAVEL_STRING(IdVenda50 As String, NomeAtributo50 As String, Valor50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim SqlComando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim LeitorComando As OleDbDataReader


        Dim Atribuicao As String = NomeAtributo50 & " = ?"
        Dim Condicao As String = " WHERE CodigoVendaServico = ?"
        Dim QueryComando As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & Atribuicao & "" & Condicao & ""
        SqlComando.CommandText = QueryComando
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = Conexao
        SqlComando.Parameters.AddWithValue("?", If(Valor50, ""))
        SqlComando.Parameters.AddWithValue("?", If(IdVenda50, ""))
        ' ExecuteReader is used for the UPDATE only to obtain RecordsAffected; no rows are read
        ' from it.
        LeitorComando = SqlComando.ExecuteReader
        Dim NumeroLinha As Integer = LeitorComando.RecordsAffected
        Conexao.Close()
        ' True means exactly one row changed. An unknown code gives 0 and False; two or more rows
        ' sharing the code also give False, although those rows were updated.
        If NumeroLinha = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Works like BUSCAR_VALOR_DE_UM_ATRIBUTO_STRIN, but converts the value to Double on return, so
    ''' the column must hold a number or numeric text.
    ''' </summary>
    Public Function buscar_valor_double_de_uma_venda23(CodigoVenda50 As String, Coluna50 As String) As Double
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim CommandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT " & Coluna50 & " FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoVenda50, ""))
        CommandoLeitor = Comando.ExecuteReader
        Try
            CommandoLeitor.Read()
            Return CommandoLeitor(0)
        Finally
            Conexao.Close()
        End Try

    End Function
    Public Function CONVERTER_PROFORMA_PARA_NORMAL(CodigoFacturaProforma50 As String, IdCxIndividual50 As String, CodigoCaixa50 As String, Data50 As Date,
                                                   Usuario50 As String, UsuarioMesmo50 As String, NomeUsuario50 As String, CodigoProjecto50 As String, CodigoTipoDocumento50 As String) As String

    End Function

    ''' <summary>
    ''' Computes the next number for a year in a table the caller names. Unlike the other functions
    ''' it ignores NomeDaTabela23, and the year is joined into the SQL as a plain number.
    ''' </summary>
    Public Function BUSCAR_NOVA_NUMERACAO_DESTE_ANO(Nome_da_Tabela50 As String, Ano50 As Integer) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT MAX(Numeracao) FROM " & Nome_da_Tabela50 & " where AnoEconomico = " & Ano50 & ""
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ComandoLeitor = Comando.ExecuteReader
        ' Read always finds a row because MAX returns one even with no matches.
        ComandoLeitor.Read()
        Dim Resultado As Integer
        Try
            ' With no row for that year MAX yields null, so GetInt32 throws and the Catch turns it
            ' into 0. The first number of a year is therefore 1, and a highest number of 41 gives
            ' 42. Any other read error, such as a non-Int32 column type, also becomes 0.
            Resultado = ComandoLeitor.GetInt32(0)
        Catch
            Resultado = 0

        End Try
        Conexao.Close()
        Return Resultado + 1
    End Function

    ''' <summary>
    ''' Same computation without a year filter, so numbering runs across all years of this table;
    ''' ADICIONAR_VENDA_INICIALIZADA uses this one.
    ''' </summary>
    Public Function BUSCAR_NOVA_NUMERACAO_DA_TABELA() As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT MAX(Numeracao) FROM " & Me.NomeDaTabela23 & ""
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ComandoLeitor = Comando.ExecuteReader
        ComandoLeitor.Read()
        Dim Resultado As Integer
        Try
            Resultado = ComandoLeitor.GetInt32(0)
        Catch
            Resultado = 0

        End Try
        Conexao.Close()
        ' Example: with a highest Numeracao of 120 the result is 121; an empty table gives 1.
        Return Resultado + 1
    End Function
    ''' <summary>
    ''' Inserts a new, unconfirmed sale and returns its document code. The row gets the next
    ''' table-wide number and zero for most amounts. ValorVenda and ValorAindaNaoLiquidado both get
    ''' ValorDaVenda50. State is 'N', Confirmada False, VendaPadrao False. The caller's texts are
    ''' bound as parameters; the remaining values are written straight into the SQL text.
    ''' </summary>
    Public Function ADICIONAR_VENDA_INICIALIZADA(CodigoCaixa50 As String, IdCaixaIndividual50 As String, CodigoCliente50 As String, Nome_Cliente50 As String, ValorDaVenda50 As Double, Data_Diario50 As Date,
                                                 Username50 As String, UsuarioMesmo50 As String, Codigo_Cat_Servico50 As String, ComentarioZona1 As String, ComentarioZona2 As String,
                                                 ComentarioZona3 As String, pREFIXOdAfACTURA50 As String, Ano50 As Integer, Nif_Cli50 As String, Telefone50 As String, IdTipoDOC50 As String,
                                                 NomeCompletoDoUsuario50 As String, CAEdaActividade50 As String, CaeNata50 As String, Origem_P_ou_M_ou_I50 As String, NossoEnderecoXML50 As String, EnderecoXMLDoCliente50 As String,
    LocalDeEntregaDosProdutos50 As String, CodigoVendaProForma50 As String, CodigoVendaProFormaAGT50 As String, CodigoProjecto50 As String) As String
        ' The Integer result is held in a String and used twice: as the input to the padded code
        ' and, unquoted, as the Numeracao value in the VALUES list.
        Dim NovaNumeracao As String = Me.BUSCAR_NOVA_NUMERACAO_DA_TABELA()
        ' The helper receives the number and a length of 8; its result becomes the numeric part of
        ' the document code.
        Dim NovaNumeracaoDefinitiva As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NovaNumeracao, 8)
        Dim ValorCliente As Double = 0
        Dim ValorCaixa As Double = 0
        Dim TaxaJuros As String = "IVA"
        Dim NumeroDePrestacoes As String = ""
        Dim Descontos As Double = 0
        Dim MaoDeObra As Double = 0
        Dim Valor_Entregue As Double = 0
        Dim Nome_Categoria As String = "Vazio"
        Dim Motivo As String = "Vazio"
        ' DataGeral is today's date without time and fills both DataEnvioDaMercadoria and
        ' DataDaEntrega.
        Dim DataGeral As Date = Now.Date
        ' SEGUNDO holds the current date and time formatted by the helper and is written to
        ' DataDaUltimaModificacao.
        Dim SEGUNDO As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)
        Dim EstadoRectificacao As String = "N"
        Dim ComentarioVenda As String = "Inicialização da venda"
        ' The prefix is "PS" unless the document type is "PP" in any letter case; because of
        ' UCase, "pp" also yields a code starting with "PP".
        Dim CodigoNoSAFT As String = "PS" & NovaNumeracaoDefinitiva
        If UCase(IdTipoDOC50) = "PP" Then
            CodigoNoSAFT = "PP" & NovaNumeracaoDefinitiva
        End If
        ' These locals fill columns with unrelated names: Ano ("0") fills CodigoEncomenda, NData
        ' ("---") fills ComentarioZona4, and ValorResidual (0) fills ValorAdiantado.
        Dim Ano As String = "0"
        Dim NData As String = "---"
        Dim Aos4Digitos As String = "0"
        Dim ValorResidual As Double = 0
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim CommandoLeitor As OleDbDataReader
        ' Hour and minute are read from the clock separately from SEGUNDO and from Now.Second
        ' below, so the stored Hora, Minuto and Segundo come from separate readings of the time.
        Dim Horas2 As Integer = Now.Hour
        Dim Minuto2 As Integer = Now.Minute
        Dim MotivoDaAlteracao As String = "Vazio"
        Dim campo01 As String = "Numeracao, CodigoVendaServico, CodigoCaixa, CodigoCliente, NomeCliente,"
        Dim Campo02 As String = "ValorVenda, DataRegistoDiario, PrazoEmDias, Username, ValorCliente,"
        Dim campo03 As String = "ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro, AnoEconomico, ValorLiquidoEntregue,"
        Dim Campo04 As String = "TaxaJuros, NumeroDePrestacoes, Confirmada, CMV, ImpostoDeConsumo,"
        Dim Campo05 As String = "Hora, Minuto, MaoDeObra, CodigoCategoriaServico, EstadoDoDocumento,"
        Dim campo06 As String = "ComentarioZona1, ComentarioZona2, ComentarioZona3, ComentarioZona4,"
        Dim Campo07 As String = "LancadaNaTesouraria, LancadaNaContabilidade, CodigoEncomenda,"
        Dim Campo08 As String = "ValorAdiantado, DataDaUltimaModificacao, MotivoDaAlteracaoDoEstado, UsernameDoModificador,"
        Dim Campo09 As String = "CodigoDeBarrasDaVenda, Segundo, TipoDeEmissao, ValorAindaNaoLiquidado,"
        Dim Campo10 As String = "NifDoCliente, TelefoneDoCliente, CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador,"
        Dim Campo11 As String = "MotivoDaIsencao, QuatroDigitosDoHash, DataEnvioDaMercadoria, FormasDePagamento, "
        Dim Campo12 As String = "DataDaEntrega, EnderecoDeCargaXML, EnderecoDeDescargaXML, MoradaDoCliente,"
        Dim Campo13 As String = "OrigemDoDocumento, CodigoMoeda, TaxaDeCambio, AcordosXML,"
        Dim campo14 As String = "OrderReferencesAGT, ReferencesAGT, CodigoActividadeEconomicaAGT, CaeNata, LocalDeEntregaDosprodutos,"
        Dim campo15 As String = "EstadoDeRectificacaoPorNC, VendaPadrao, UsuarioMesmo, CodigoTipoProjecto,"
        Dim campo16 As String = "CodigoProjecto, CodigoDaPreFactura, CodigoDaPreFacturaAGT, Aux1, Aux2, CodigoCaixaIndividual, NotificarVencimento, ValorImpostoPredial, ValorRetencaoNaFonte"
        Dim Campo17 As String = ""

        ' The 75 column names must pair one-to-one, in order, with the 75 values built below.
        ' Adding a column means adding its value at the same position; otherwise every later value
        ' lands in the wrong column.
        Dim Atributos As String = campo01 & Campo02 & campo03 & Campo04 & Campo05 & campo06 & Campo07 & Campo08 & Campo09 & Campo10 & Campo11 & Campo12 & Campo13 & campo14 & campo15 & campo16 & Campo17
        ' Pairing is positional, so local names don't show the target. TaxaJuros ("IVA") fills
        ' MotivoDaIsencao, NumeroDePrestacoes ("") fills QuatroDigitosDoHash, and Nome_Categoria
        ' ("Vazio") fills CodigoDoDocumentoNoSaft. MaoDeObra (0) fills TaxaDeCambio, and the last
        ' question mark of Valores_Do_Atributo15 fills CodigoProjecto.
        Dim Valores_Do_Atributo01 As String = NovaNumeracao & ", '" & CodigoNoSAFT & "', ?, ?, ?,"
        Dim Valores_Do_Atributo02 As String = "'" & ValorDaVenda50 & "', '" & Data_Diario50 & "', 0, ?, '" & Descontos & "',"
        Dim Valores_Do_Atributo03 As String = "'" & Descontos & "', '" & Descontos & "', '" & Descontos & "', '" & Descontos & "', " & Ano50 & ", '" & Descontos & "',"
        Dim Valores_Do_Atributo04 As String = "'" & Descontos & "', 0, False, '" & Descontos & "', '" & Descontos & "',"
        ' 'N' is the starting EstadoDoDocumento, which ESTA_VENDA_FOI_ANULADA reads as not
        ' annulled.
        Dim Valores_Do_Atributo05 As String = "" & Horas2 & ", " & Minuto2 & ", '" & Descontos & "', ?, 'N',"
        Dim Valores_Do_Atributo06 As String = "?, ?, ?, '" & NData & "',"
        Dim Valores_Do_Atributo07 As String = "False, False, '" & Ano & "',"
        Dim Valores_Do_Atributo08 As String = "'" & ValorResidual & "', '" & SEGUNDO & "','" & ComentarioVenda & "',?,"
        ' The document code also fills CodigoDeBarrasDaVenda, and ValorDaVenda50 fills
        ' ValorAindaNaoLiquidado, so a new sale starts fully owed.
        Dim Valores_Do_Atributo09 As String = "'" & CodigoNoSAFT & "', " & Now.Second & ", ?, '" & ValorDaVenda50 & "',"
        Dim Valores_Do_Atributo10 As String = "?, ?, '" & Nome_Categoria & "', ?,"
        Dim Valores_Do_Atributo11 As String = "'" & TaxaJuros & "', '" & NumeroDePrestacoes & "', '" & DataGeral & "', 'Vazio',"
        Dim Valores_Do_Atributo12 As String = "'" & DataGeral & "', ?, ?, ?,"
        Dim Valores_Do_Atributo13 As String = "?, 'AOA', '" & MaoDeObra & "','Vazio',"
        Dim Valores_Do_Atributo14 As String = "'Vazio', 'Vazio', ?, ?, ?,"
        ' False fills VendaPadrao, the flag ASSINAR_PROFORMA_EFECTIVADA later sets to True.
        Dim Valores_Do_Atributo15 As String = "'" & EstadoRectificacao & "', " & False & ", ?, ?, ?,"
        Dim Valores_Do_Atributo16 As String = "?, ?, '" & MotivoDaAlteracao & "', '" & MotivoDaAlteracao & "',"
        Dim Valores_Do_Atributo17 As String = "?, False, '0', '0'"

        Dim Todos_os_atributos As String = Valores_Do_Atributo01 & Valores_Do_Atributo02 & Valores_Do_Atributo03 & Valores_Do_Atributo04 & Valores_Do_Atributo05 & Valores_Do_Atributo06 & Valores_Do_Atributo07 & Valores_Do_Atributo08 & Valores_Do_Atributo09 & Valores_Do_Atributo10 & Valores_Do_Atributo11 & Valores_Do_Atributo12 & Valores_Do_Atributo13 & Valores_Do_Atributo14 & Valores_Do_Atributo15 & Valores_Do_Atributo16 & Valores_Do_Atributo17
        Dim Query As String = "INSERT INTO " & Me.NomeDaTabela23 & " (" & Atributos & ") VALUES (" & Todos_os_atributos & ")"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' The 26 parameters below must follow the order of the 26 question marks in the VALUES
        ' text. Username50 appears twice (Username and UsernameDoModificador), and
        ' NossoEnderecoXML50 twice (load and unload address).
        Comando.Parameters.AddWithValue("?", If(CodigoCaixa50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoCliente50, ""))
        Comando.Parameters.AddWithValue("?", If(Nome_Cliente50, ""))
        Comando.Parameters.AddWithValue("?", If(Username50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Cat_Servico50, ""))
        Comando.Parameters.AddWithValue("?", If(ComentarioZona1, ""))
        Comando.Parameters.AddWithValue("?", If(ComentarioZona2, ""))
        Comando.Parameters.AddWithValue("?", If(ComentarioZona3, ""))
        Comando.Parameters.AddWithValue("?", If(Username50, ""))
        Comando.Parameters.AddWithValue("?", If(IdTipoDOC50, ""))
        Comando.Parameters.AddWithValue("?", If(Nif_Cli50, ""))
        Comando.Parameters.AddWithValue("?", If(Telefone50, ""))
        Comando.Parameters.AddWithValue("?", If(NomeCompletoDoUsuario50, ""))
        Comando.Parameters.AddWithValue("?", If(NossoEnderecoXML50, ""))
        Comando.Parameters.AddWithValue("?", If(NossoEnderecoXML50, ""))
        Comando.Parameters.AddWithValue("?", If(EnderecoXMLDoCliente50, ""))
        Comando.Parameters.AddWithValue("?", If(Origem_P_ou_M_ou_I50, ""))
        Comando.Parameters.AddWithValue("?", If(CAEdaActividade50, ""))
        Comando.Parameters.AddWithValue("?", If(CaeNata50, ""))
        Comando.Parameters.AddWithValue("?", If(LocalDeEntregaDosProdutos50, ""))
        Comando.Parameters.AddWithValue("?", If(UsuarioMesmo50, ""))
        ' This value comes from the instance property, not from an argument. The caller sets
        ' CodigoTipoProjecto on this object before the call; left unset, it is stored as an empty
        ' string.
        Comando.Parameters.AddWithValue("?", If(Me.CodigoTipoProjecto, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoProjecto50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoVendaProForma50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoVendaProFormaAGT50, ""))
        Comando.Parameters.AddWithValue("?", If(IdCaixaIndividual50, ""))
        ' A failing insert raises an exception here. On success the computed code is returned
        ' without reading the row back.
        CommandoLeitor = Comando.ExecuteReader
        Conexao.Close()
        Return CodigoNoSAFT
    End Function
    ''' <summary>
    ''' Sets VendaPadrao, which the insert starts at False; returns True only when exactly one row
    ''' matched the code.
    ''' </summary>
    Public Function ASSINAR_PROFORMA_EFECTIVADA(Codigo_Venda50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader

        Dim mudanca As String = "VendaPadrao = True"
        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & mudanca & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function ACTUALIZAR_CONCLUINDO_A_VENDA(Codigo_Venda50 As String, Codigo_do_no_saft50 As String, Novo_codigo_do_Cliente50 As String, Apelido_do_Cliente50 As String, Valor_da_Venda50 As Double, Prazo_Pagamento50 As Integer, Valor_pago_no_Banco50 As Double, Valor_pago_na_Caixa50 As Double, Valor_a_pagar_a_Prazo50 As Double, Valor_Entregue50 As Double, Taxa_de_Juros50 As Double, Numero_de_prestacoes50 As Integer, Iva50 As Double, Hora50 As Integer, Minuto50 As Integer, Codigo_Caixa50 As String, CodigoCaixaInd50 As String, Ano50 As Integer, Username50 As String, UsuarioMesmo50 As String, Desconto_Comercial50 As Double, Desconto_financeiro50 As Double, Tipo_de_Documento50 As String, Nif_Cli50 As String, Telef_Cli5 As String, Valor_Tributavel50 As Double, Quatro_digitos_da_Assinatura50 As String, Data_Envio50 As Date, Formas_de_pagamento50 As String, Endereco_de_DescargaXML51 As String, Morada_do_ClienteXML52 As String, OrigemDoDocumento_P_ou_M50 As String, LancarTodaVenda50 As Boolean, cODIGOmOEDA50 As String, tAXACAMBIO50 As Double, OrderReferencesXML50 As String, ReferencesXML50 As String, CodigoDaActividadeEconomica50 As String, LocalDeEntregaDosProdutos50 As String, ReterNaFonte50 As Boolean) As Boolean


    End Function
    ''' <summary>
    ''' Replaces the project type and project of one sale. The three parameters follow the order of
    ''' the question marks: type, project, then sale code.
    ''' </summary>
    Public Function ACTUALIZAR_DADOS_DO_PROJECTO(Codigo_Venda50 As String, CodigoTipoProjecto50 As String, CodigoProjecto50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader

        Dim mudanca As String = "CodigoTipoProjecto = ?, " &
                                            "CodigoProjecto = ?"

        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & mudanca & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoTipoProjecto50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoProjecto50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Overwrites only DescontoFinanceiro. The amount goes into the SQL as a quoted number, and no
    ''' other value of the sale is recomputed.
    ''' </summary>
    Public Function ACTUALIZAR_SO_O_DESCONTO(Codigo_Venda50 As String, Desconto50 As Double) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader

        Dim mudanca As String = "DescontoFinanceiro = '" & Desconto50 & "'"

        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & mudanca & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Subtracts the payment from the stored ValorAindaNaoLiquidado inside the database, so the
    ''' result depends on the current value: 1000 owed minus 250 paid leaves 750, and a repeated
    ''' call subtracts again.
    ''' </summary>
    Public Function DIMINUIR_VALOR_RESIDUAL(Codigo_Venda_Sige50 As String, Valor_pago_agora50 As Double) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        ' No lower bound applies: paying 1200 on 1000 owed stores -200.
        Dim mudanca As String = "ValorAindaNaoLiquidado = ValorAindaNaoLiquidado - '" & Valor_pago_agora50 & "'"
        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & mudanca & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda_Sige50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Sets ValorVenda, MaoDeObra and DescontoFinanceiro in one statement. ValorAindaNaoLiquidado
    ''' is not touched and keeps the value written at insertion.
    ''' </summary>
    Public Function ACTUALIZAR_SO_VALOR_DA_VENDA_desconto_e_Mao_de_obra(Codigo_Venda50 As String, Novo_Valor_da_venda50 As Double, Mao_de_obra50 As Double, Desconto50 As Double) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader

        Dim mudanca As String = "ValorVenda = '" & Novo_Valor_da_venda50 & "', " & "MaoDeObra = '" & Mao_de_obra50 & "', DescontoFinanceiro = '" & Desconto50 & "'"
        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & mudanca & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Overwrites MaoDeObra alone; ValorVenda is not recomputed here, while the function above
    ''' changes both.
    ''' </summary>
    Public Function ACTUALIZAR_SO_Mao_de_obra(Codigo_Venda50 As String, Mao_de_obra50 As Double) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader

        Dim mudanca As String = "MaoDeObra = '" & Mao_de_obra50 & "'"
        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & mudanca & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Deletes a sale only while its ValorVenda is still 0. Once a value is set, the row stays and
    ''' the function returns False, the same answer as for an unknown code.
    ''' </summary>
    Public Function EXCLUIR_ESTA_VENDA_QUE_NAO_FOI_CONFIRMADA(Codigo_Venda50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Comando.CommandText = "DELETE FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ? and ValorVenda = 0"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        Dim LeitorComando As OleDbDataReader = Comando.ExecuteReader
        Dim NumeroLinhas As Integer = LeitorComando.RecordsAffected
        Conexao.Close()
        If NumeroLinhas = 1 Then
            Return True
        Else
            Return False

        End If
    End Function
    ''' <summary>
    ''' Lists the sales whose DataRegistoDiario lies between the two dates, both ends included,
    ''' joined to tb07CategoriaServicos for the category name. A sale whose category code has no
    ''' match there is left out.
    ''' </summary>
    Public Function LISTAR_VENDAS_DE_UM_PERIODO(Data_Inicio50 As Date, Data_Fim50 As Date) As List(Of VendaServicoMecanico013REAL23)

        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Atributo01 As String = "VS.Numeracao, VS.CodigoVendaServico, VS.CodigoCliente, VS.NomeCliente, VS.ValorVenda,"
        Dim Atributo02 As String = " VS.DescontoFinanceiro, VS.ValorLiquidoEntregue, VS.UsuarioMesmo, VS.ValorCliente, VS.ValorCaixa,"
        Dim Atributo03 As String = " VS.ValorBanco, VS.MaoDeObra, VS.ComentarioZona1, VS.ComentarioZona2, VS.ComentarioZona3, VS.TipoDeEmissao, ValorAindaNaoLiquidado, VS.CodigoDoDocumentoNoSaft,"
        Dim Atributo04 As String = "VS.NomeCliente, VS.CodigoCategoriaServico, F.Designacao"
        Dim Atributos As String = Atributo01 & Atributo02 & Atributo03 & Atributo04
        Dim Query As String = "SELECT " & Atributos & " FROM " & Me.NomeDaTabela23 & " as VS, tb07CategoriaServicos as F WHERE VS.CodigoCategoriaServico = F.CodigoCategoriaServico and CDATE(DataRegistoDiario) BETWEEN CDATE('" & Data_Inicio50 & "') AND CDATE('" & Data_Fim50 & "')"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ComandoLeitor = Comando.ExecuteReader
        ' Numeracao, CodigoVendaServico and the listed names must be read in the column order of
        ' Atributos, indices 0 to 20.
        Dim ListaVendas As New List(Of VendaServicoMecanico013REAL23)
        Dim Venda_Orcamento As New VendaServicoMecanico013REAL23(String_de_conexao_local80, Me.EhProforma23)
        Dim NomeCliente As String 'ESTA E A VARIAVEL PARCIAL
        Dim ValorCliente As Double
        Dim ValorCaixa As Double
        ' Index 5 is DescontoFinanceiro, stored in DescontoComercial; 7 is UsuarioMesmo, stored in
        ' Username; 8 is ValorCliente, stored in ValorAPrazo. The locals ValorCliente and
        ' ValorCaixa receive the ValorCaixa and ValorBanco columns.
        While ComandoLeitor.Read
            With Venda_Orcamento
                ' GetInt32, GetString and GetDouble need the exact column type and a non-null
                ' value; otherwise they raise an exception and the listing stops.
                Venda_Orcamento.Numero_venda = ComandoLeitor.GetInt32(0)
                Venda_Orcamento.Codigo_Venda = ComandoLeitor.GetString(1)
                Venda_Orcamento.Codigo_Cliente = ComandoLeitor.GetString(2)
                NomeCliente = ComandoLeitor.GetString(3)
                Venda_Orcamento.Nome_Cliente = NomeCliente
                Venda_Orcamento.Valor_Total_Com_imposto = ComandoLeitor.GetDouble(4)
                Venda_Orcamento.DescontoComercial = ComandoLeitor.GetDouble(5)
                ' Net value is the sale value minus the discount: ValorVenda 10000 with
                ' DescontoFinanceiro 500 gives 9500. With 10000 delivered, line below gives change
                ' of 500.
                Venda_Orcamento.Valor_Liquido = Venda_Orcamento.Valor_Total_Com_imposto - Venda_Orcamento.DescontoComercial
                Venda_Orcamento.Valor_Entregue = ComandoLeitor.GetDouble(6)
                Venda_Orcamento.Username = ComandoLeitor.GetString(7)
                Venda_Orcamento.ValorAPrazo = ComandoLeitor.GetDouble(8)
                ValorCliente = ComandoLeitor.GetDouble(9)
                ValorCaixa = ComandoLeitor.GetDouble(10)
                Venda_Orcamento.Valor_Mao_de_Obra = ComandoLeitor.GetDouble(11)
                Venda_Orcamento.ComentarioTextoZona1 = ComandoLeitor(12)
                Venda_Orcamento.ComentarioTextoZona2 = ComandoLeitor(13)
                Venda_Orcamento.ComentarioTextoZona3 = ComandoLeitor(14)
                Venda_Orcamento.Tipo_de_documento = ComandoLeitor(15)
                Venda_Orcamento.Valor_Residual = ComandoLeitor(16)
                Venda_Orcamento.NumeroDaFacturaAGT = ComandoLeitor(17)
                ' Replaces the name set above with the upper-cased NomeCliente column, so listed
                ' names appear in capitals.
                Venda_Orcamento.Nome_Cliente = UCase(ComandoLeitor.GetString(18))
                Venda_Orcamento.Codigo_Categoria = ComandoLeitor.GetString(19)
                Venda_Orcamento.Nome_Categoria = ComandoLeitor.GetString(20)

                ' Amount already settled, summing the cash and bank columns held in the two
                ' locals.
                Venda_Orcamento.Valor_JaLiquidado = ValorCliente + ValorCaixa
                Venda_Orcamento.Valor_Troco = Venda_Orcamento.Valor_Entregue - Venda_Orcamento.Valor_Liquido
                Dim Objeto As New Torvalor.NumeroPorExtenso
                ' The text in words is built from the gross sale value, not from Valor_Liquido, so
                ' a discounted sale shows the undiscounted amount.
                Venda_Orcamento.Valor_Liquido_Extenso = Objeto.CONVERTER_PARA_EXTENSO_AOA(Venda_Orcamento.Valor_Total_Com_imposto)

            End With
            ListaVendas.Add(Venda_Orcamento)
            ' A fresh instance per row is required because the list stores references; reusing one
            ' object would make every entry show the last row read.
            Venda_Orcamento = New VendaServicoMecanico013REAL23(String_de_conexao_local80, Me.EhProforma23)
        End While
        Conexao.Close()

        Return ListaVendas


    End Function
    ''' <summary>
    ''' Same per-year MAX plus 1 as BUSCAR_NOVA_NUMERACAO_DESTE_ANO, but fixed to this instance's
    ''' table; a year with no rows gives 1.
    ''' </summary>
    Public Function BUSCA_NUMERO_DA_FACTURA_DESTE_ANO(Ano_Economico50 As Integer) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT MAX(Numeracao) FROM " & Me.NomeDaTabela23 & " WHERE AnoEconomico = " & Ano_Economico50 & ""
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ComandoLeitor = Comando.ExecuteReader
        ComandoLeitor.Read()
        Dim NovoNumero As Integer
        Try
            NovoNumero = ComandoLeitor.GetInt32(0)
        Catch
            NovoNumero = 0

        End Try
        Conexao.Close()
        Return NovoNumero + 1

    End Function
    ''' <summary>
    ''' Returns the stored NomeCliente text of the sale; no other column is read.
    ''' </summary>
    Public Function BUSCA_NOME_APELIDO_DO_CLIENTE_DE_UMA_VENDA(Codigo_Venda50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT NomeCliente FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Return ComandoLeitor.GetString(0)
        Finally
            Conexao.Close()
        End Try


    End Function
    ''' <summary>
    ''' When several sales share the project, the first row the provider returns is used, with no
    ''' ORDER BY fixing which; with none, the read raises an exception.
    ''' </summary>
    Public Function BUSCAR_CODIGO_VENDA_POR_CODIGO_PROJECTO(CodigoProjecto50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT CodigoVendaServico FROM " & Me.NomeDaTabela23 & " WHERE CodigoProjecto = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoProjecto50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Return ComandoLeitor.GetString(0)
        Finally
            Conexao.Close()
        End Try

    End Function
    ''' <summary>
    ''' The Double read from ValorLiquidoEntregue is converted to String on return, using the
    ''' current culture's number format.
    ''' </summary>
    Public Function BUSCA_VALOR_ENTREGUE_NA_NA_VENDA(Codigo_Venda50 As String) As String

        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT ValorLiquidoEntregue FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Dim ResultadoFinal As Double = ComandoLeitor.GetDouble(0)
            Return ResultadoFinal
        Finally
            Conexao.Close()
        End Try


    End Function
    ''' <summary>
    ''' Returns the Confirmada flag, which the insert starts at False.
    ''' </summary>
    Public Function ESTA_CONFIRMADA12(Codigo_Venda50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT Confirmada FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Return ComandoLeitor(0)
        Finally
            Conexao.Close()
        End Try


    End Function
    ''' <summary>
    ''' Reads MaoDeObra with GetDouble, so the column must be stored as a double-precision number.
    ''' </summary>
    Public Function BUSCA_VALOR_da_mao_de_obra(Codigo_Venda50 As String) As Double
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT MaoDeObra FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Return ComandoLeitor.GetDouble(0)
        Finally
            Conexao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Compares the stored state with "A", the value ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A
    ''' writes. A new sale holds "N", so the answer is False until it is marked.
    ''' </summary>
    Public Function ESTA_VENDA_FOI_ANULADA(CodigoVendaServico50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Condicao As String = " WHERE CodigoVendaServico = ?"
        Dim QueryComando As String = "SELECT EstadoDoDocumento FROM " & Me.NomeDaTabela23 & Condicao & ""
        Comando.CommandText = QueryComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoVendaServico50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Valor12 As String
        Try
            ComandoLeitor.Read()
            ' If the read fails, the exception leaves the function after the Finally closes the
            ' connection, so the comparison below runs only with a value read.
            Valor12 = ComandoLeitor(0)
        Finally
            Conexao.Close()
        End Try
        Return Valor12 = "A"

    End Function
    ''' <summary>
    ''' Counts sales linked to one till code through CodigoCaixa, which the insert fills from its
    ''' CodigoCaixa50 argument.
    ''' </summary>
    Public Function QUANTOS_SERVICOS_FORAM_VENDIDOS_NESTA_CAIXA(Codigo_Caixa50 As String) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT COUNT(CodigoVendaServico) FROM " & Me.NomeDaTabela23 & " WHERE CodigoCaixa = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Caixa50, ""))
        ComandoLeitor = Comando.ExecuteReader
        ' COUNT returns one row even with no matches, so Read finds it and an unknown code gives
        ' 0.
        ComandoLeitor.Read()
        Dim Quatidade_de_clientes As Integer = ComandoLeitor.GetInt32(0)
        Conexao.Close()
        Return Quatidade_de_clientes


    End Function
    ''' <summary>
    ''' Counts rows with this code and tests for at least one, so a repeated code still counts as
    ''' existing.
    ''' </summary>
    Public Function ESTE_SERVICO_EXISTE(IdServico50 As String) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Query As String = "SELECT COUNT(CodigoVendaServico) FROM " & Me.NomeDaTabela23 & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdServico50, ""))
        ComandoLeitor = Comando.ExecuteReader
        ComandoLeitor.Read()
        Dim Quatidade_de_clientes As Integer = ComandoLeitor.GetInt32(0)
        Conexao.Close()
        Return Quatidade_de_clientes > 0

    End Function
    ''' <summary>
    ''' Checks whether any sale carries the project code, set at insertion or by
    ''' ACTUALIZAR_DADOS_DO_PROJECTO.
    ''' </summary>
    Public Function EXISTE_UMA_FACTURA_DESTE_PROJECTO(IdProjecto50 As String) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Condicao As String = " WHERE CodigoProjecto = ?"
        Dim QueryComando As String = "SELECT COUNT(CodigoVendaServico) FROM " & Me.NomeDaTabela23 & Condicao & ""
        Comando.CommandText = QueryComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdProjecto50, ""))
        ComandoLeitor = Comando.ExecuteReader
        ComandoLeitor.Read()
        Dim ValorFinal As Integer = ComandoLeitor(0)
        Conexao.Close()
        Return ValorFinal > 0


    End Function
    ''' <summary>
    ''' Same lookup as BUSCAR_CODIGO_VENDA_POR_CODIGO_PROJECTO, but the value is converted to String
    ''' implicitly instead of through GetString.
    ''' </summary>
    Public Function BUSCAR_CODIGO_VENDA_SERVICO_DESTE_PROJECTO(IdProjecto50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Condicao As String = " WHERE CodigoProjecto = ?"
        Dim QueryComando As String = "SELECT CodigoVendaServico FROM " & Me.NomeDaTabela23 & Condicao & ""
        Comando.CommandText = QueryComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdProjecto50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Return ComandoLeitor(0)
        Finally
            Conexao.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns TipoDeEmissao of the first sale with this project, the document type the insert
    ''' stored from IdTipoDOC50.
    ''' </summary>
    Public Function BUSCAR_CODIGO_TIOPO_DOCUMENTO_DESTE_PROJECTO(IdProjecto50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Condicao As String = " WHERE CodigoProjecto = ?"
        Dim QueryComando As String = "SELECT TipoDeEmissao FROM " & Me.NomeDaTabela23 & Condicao & ""
        Comando.CommandText = QueryComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdProjecto50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Try
            ComandoLeitor.Read()
            Return ComandoLeitor(0)
        Finally
            Conexao.Close()
        End Try

    End Function
    ''' <summary>
    ''' Looks across the whole table, not one till or user: any sale with Confirmada False makes it
    ''' True, and every sale starts that way at insertion.
    ''' </summary>
    Public Function EXISTE_UMA_VENDA_NAO_CONCLUIDA() As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Condicao As String = " WHERE Confirmada = False"
        Dim QueryComando As String = "SELECT COUNT(CodigoVendaServico) FROM " & Me.NomeDaTabela23 & Condicao & ""
        Comando.CommandText = QueryComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ComandoLeitor = Comando.ExecuteReader
        ComandoLeitor.Read()
        Dim ValorFinal As Integer = ComandoLeitor.GetInt32(0)
        Conexao.Close()
        Return ValorFinal > 0


    End Function

    ''' <summary>
    ''' Marks a sale as annulled by setting its state to "A" and storing the reason. The row and its
    ''' amounts stay, so ESTA_VENDA_FOI_ANULADA is how callers tell it apart.
    ''' </summary>
    Public Function ASSINALAR_O_ANULAMENTO_DE_VENDA_CHECKANDO_A(Codigo_Venda_Servico50 As String, Motivo50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim ComandoLeitor As OleDbDataReader
        Dim Atributo As String = "EstadoDoDocumento = 'A', MotivoDaAlteracaoDoEstado = ?"

        Dim Query As String = "UPDATE " & Me.NomeDaTabela23 & " SET " & Atributo & " WHERE CodigoVendaServico = ?"
        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' The reason is added before the code because the SET placeholder comes before the WHERE
        ' placeholder.
        Comando.Parameters.AddWithValue("?", If(Motivo50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Venda_Servico50, ""))
        ComandoLeitor = Comando.ExecuteReader
        Dim Linhas_afetadas As Integer = ComandoLeitor.RecordsAffected
        Conexao.Close()
        If Linhas_afetadas = 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    Public Function ANULAR_COMPLETAMENTE_A_VENDA(Codigo_Venda50 As String, CodigoAGT50 As String, Motivo50 As String, Username50 As String, IdTipoDocumento50 As String) As Boolean


    End Function

End Class
