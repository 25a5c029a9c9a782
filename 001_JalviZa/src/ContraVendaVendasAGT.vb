' Records sales documents in the SAF-T table tb100DocumentosSaft through OLE DB, and later queries
' and updates those rows. ADICIONAR_VENDA holds a shared lock while it does four things in order:
' it reads the series' previous signature and next number, builds the line XML from the sale's
' detail rows, gets a PreAssinatura, and inserts one row. The shared helpers count or find rows by
' client, by manual code, or by out-of-order manual numbering, and change a document's state or
' delivery address by CodigoDocumento. Each method opens its own connection from
' Navegacao.BUSCAR_STRING_DE_CONEXAO and closes it before returning.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Xml.Serialization
Imports Torvalor.RenletecRelatorios.RenletecAGTReports1
Imports Torvalor.RenletecRelatorios
Imports WeltaFen
Imports Torvalor
Imports ValteRix.RenletecRep
Imports JalviZa.ACCESS
Imports FacturacaoElectronica.ComunicacoesComAgt
Imports FacturacaoElectronica
Imports FacturacaoElectronica.WS_Faturacao_SAFT_AO
Imports FacturacaoElectronica.WS_Faturacao_SAFT_AO.SeriesWS
Imports FacturacaoElectronica.WS_Faturacao_SAFT_AO.UserInformationWS
Imports System

Public Class ContraVendaVendasAGT

    Public Property Num_Ordem As String
    Public Property CodigoDocumento As String
    Public Property CodigoTipoDocumento As String
    Public Property CodigoDaActividade As String

    'CABEÇALHO AGT
    Public Property DataRegistoDiario As String
    Public Property EstadoDoDocumento As String
    Public Property DataDaUltimaModificacaoAGT As String
    Public Property DataDaAssinaturaDigital As String
    Public Property MotivoDaAlteracaoDoEstado As String
    Public Property UsernameUltimoModificador As String
    Public Property UsernameEmissorDaFactura As String
    Public Property AssinaturaDigital As String


    Public Property Codigo_do_Cliente As String
    Public Property Cidade_do_cliente As String
    Public Property Codigo_do_Pais_do_Cliente As String

    Public Property Endereco_do_cliente As String
    Public Property EnderecoDeDescargaXML As String

    ''' <summary>
    ''' With no As clause this property is typed Object.
    ''' </summary>
    Public Property Lista_de_produtos_em_XML
    Public Property Codigo_da_Serie As String


    Public Property Ano_fiscal As Integer
    Public Property Valor_Debito As Double
    Public Property Valor_Credito As Double

    Public Property Versao_da_Chave_privada As String

    Public Property ValorTotalSemDesconto As Double
    ''' <summary>
    ''' Also declared without a type, so it holds an Object.
    ''' </summary>
    Public Property ValorDoDesconto
    Public Property ValorTotalComDescontoSemImposto As Double
    Public Property ValorDoImposto As Double
    Public Property ValorTotalComDescontoComImposto As Double
    Public Property Data_Envio As Date
    Public Property OrigemDoDocumento As String

    Public Property NumeroSequencia As Integer
    Public Property CodigoMoeda As String
    Public Property TaxaMoeda As Double
    Public Property ValorMoedaExtrangeira As Double
    ''' <summary>
    ''' Set only by the constructor. Used only when ADICIONAR_VENDA passes it to
    ''' ClasseGeralAGT.ACTUALIZAR_DATA_DO_ULTIMO_DOCUMENTO; every query in this class uses
    ''' Navegacao's connection string instead.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' Held from the read of a type and series' last number and signature until the next document
    ''' is inserted, so that two documents issued at once (one through the sales server, one on a
    ''' screen) do not take the same number and previous signature.
    ''' </summary>
    Friend Shared ReadOnly NumeracaoEmCurso As New Object
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' OLE DB binds "?" parameters by position, not by name, so the order of calls to this helper
    ''' must match the order of the placeholders in the SQL. A Nothing value is sent as an empty
    ''' string rather than as a database null.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETRO(Comm As OleDbCommand, Valor As Object)
        If Valor Is Nothing Then Valor = ""
        Comm.Parameters.AddWithValue("?", Valor)
    End Sub
    ''' <summary>
    ''' Returns the PreAssinatura built for the new document, so the caller gets the same signing
    ''' result that was stored in AssinaturaDigital. Several arguments reach the table unchanged,
    ''' because each one is bound to its own column.
    ''' </summary>
    Public Function ADICIONAR_VENDA(Username_de_quem_Emitiu_a_factura50 As String, UsuarioMesmo50 As String, Ano_Fiscal50 As Integer, MesContabilistico50 As String, Id_Tipo_Doc50 As String, NumeroSequencialManual_se_eh_manual50 As Integer, Serie_Automatica50 As String, Serie_Manual50 As String, CAE50 As String,
CodigoFactura50 As String,
DataVenda50 As Date, DataHoraVenda50 As Date, Codigo_do_Cliente50 As String, EnderecoDeCargaXML50 As Object, EnderecoDeDescargaXML50 As Object, TotalSemDesconto50 As Double, TotalDesconto50 As Double, TotalDoImposto50 As Double, Debito50 As Double, Credito50 As Double, DataEntrega50 As String,
Formas_de_pagamento50 As String, OrigeDoDocumento_P_ou_M50 As String, Informacao_de_Manualidade50 As String, DataHoraManual50 As Date, Username50 As String, Estamos_em_Teste50 As Boolean, MoedaXML50 As Object, AcordosXML50 As Object, Usar_Assinatura_digital50 As Boolean, OrderReferencesXML50 As Object, ReferencesXML50 As Object, Dalbenia_NasbiYetos50 As String) As PreAssinatura
        ' A Shared object in SyncLock serialises only the threads of this process. The lock covers
        ' the previous-signature read, the number read, the INSERT and the last-date update, and
        ' it is released even if one of them throws.
        SyncLock NumeracaoEmCurso
        ' This is the signature of the highest-numbered row for this type and series. It comes
        ' back as "" when the series has no rows yet.
        Dim Assinatura_Anterior As String = BUSCAR_ASSINATURA_ANTERIOR(Id_Tipo_Doc50, Serie_Automatica50)
        ' This value is bound seventh, so "N" is stored in EstadoDoDocumento. EstadoDoDocumento5,
        ' bound ninth, lands in MotivoDaAlteracaoDoEstado.
        Dim IsentoDeFactura As String = "N"
        Dim EstadoDoDocumento5 As String = "Estado Inicial"

        Dim Endereco_AGT = New EnderecoAGT()

        ' Built before numbering from the detail rows whose CodigoContraVenda equals
        ' CodigoFactura50. The same reference XML is added to every line.
        Dim ItensDoSAFT_Em_XML = CRIAR_ITENS_DE_UMA_VENDA_EM_XML(CodigoFactura50, Estamos_em_Teste50, OrderReferencesXML50, ReferencesXML50)

        Dim DataHoraAGTVenda As Date = Now.Date
        ' Today's date joined with the current hour, minute and second. It is stored in both
        ' DataDaUltimaModificacaoAGT and DataDaAssinaturaDigital, and it is also passed to
        ' PreAssinatura.
        Dim Data_AGT = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(DataHoraAGTVenda.Date, Now.Hour, Now.Minute, Now.Second)

        Dim UsernameUltimoModificador As String = Username50

        ' This is MAX(Numeracao)+1 within the type and series. For example, type "FT", series "A"
        ' with a highest number of 41 gives 42 and the code "FT A/42".
        Dim Numeracao As Integer = BUSCAR_NOVA_NUMERACAO(Id_Tipo_Doc50, Serie_Automatica50)
        ' This local shadows the CodigoDocumento property; the property is not assigned here.
        Dim CodigoDocumento As String = Id_Tipo_Doc50 & " " & Serie_Automatica50 & "/" & Numeracao
        ' Kept only for manual documents. Otherwise the else branch below replaces it with
        ' CodigoDocumento.
        Dim ID_DOC_MANUAL As String = Id_Tipo_Doc50 & " " & Serie_Manual50 & "/" & NumeroSequencialManual_se_eh_manual50

        Dim VersaoDaChave As String = Programador.Versão_da_chave_privada

        'CALCULAR VALORES DE FACTURA
        Dim TotalSemDesconto5_2 = Converter.DEFINIR_PRECISAO_DECIMAL(TotalSemDesconto50, 4)
        ' Every amount is set to 4 decimals through Converter. Net = gross − discount, and total =
        ' net + tax. For example, 1000 gross, 100 discount and 126 tax give 900 net and 1026
        ' total. The raw discount argument is subtracted before it is rounded on its own line.
        Dim ValorTotalComDesconto_S_Imposto = Converter.DEFINIR_PRECISAO_DECIMAL(TotalSemDesconto5_2 - TotalDesconto50, 4)

        Dim ValorDoDesconto = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDesconto50, 4)
        Dim ValorDoImposto = Converter.DEFINIR_PRECISAO_DECIMAL(TotalDoImposto50, 4)

        Dim ValorTotalCom_D_E_I = Converter.DEFINIR_PRECISAO_DECIMAL(ValorTotalComDesconto_S_Imposto + ValorDoImposto, 4)


        ' These formatted strings go into GrossTotalNoHash, NetTotalEstatico, ImpostoEstatico and
        ' DescontoEstatico. The total string is also one of the PreAssinatura inputs.
        Dim ValorTotalCom_D_E_I_String As String = Converter.COLOCAR_NO_FORMATO_AGT(ValorTotalCom_D_E_I)
        Dim ValorTotalComDescontoSemImposto As String = Converter.COLOCAR_NO_FORMATO_AGT(ValorTotalComDesconto_S_Imposto)
        Dim ValorDoDesconto5_S_Limpo As String = Converter.COLOCAR_NO_FORMATO_AGT(ValorDoDesconto)
        Dim ValorDoImposto5_S_Limpo5 As String = Converter.COLOCAR_NO_FORMATO_AGT(ValorDoImposto)


        Dim Debito5_2 As String = Converter.COLOCAR_NO_FORMATO_AGT(Debito50)
        Dim Credito5_2 As String = Converter.COLOCAR_NO_FORMATO_AGT(Credito50)

        ' An implicit Double-to-String conversion uses the current culture and no rounding. These
        ' strings are stored in ValorDebito and ValorCredito.
        Dim Debito As String = Debito50
        Dim Credito As String = Credito50

        ' The raw, unrounded arguments, converted to culture-dependent text. They fill
        ' ValorTotalDoImposto, ValorTotalDoDesconto and ValorTotalSemDesconto.
        Dim ValorFactorImposto As String = TotalDoImposto50
        Dim TotalDesconto As String = TotalDesconto50
        Dim TotalSemDesconto As String = TotalSemDesconto50

        Dim Dalbenia_NasbiYetosString As String = ""

        ' Nothing gives 0 and Date.MinValue here, but both branches below overwrite them.
        Dim NumeroDoDocumentoManual As Integer = Nothing
        Dim DataHoraDoDocumentoManual As Date = Nothing


        ' VB's And evaluates both sides, so Informacao_de_Manualidade50 must not be Nothing,
        ' whatever the origin. A manual document needs origin "M" and information longer than 4
        ' characters. Any other document takes the else branch.
        If OrigeDoDocumento_P_ou_M50 = "M" And Informacao_de_Manualidade50.Length > 4 Then
            Dalbenia_NasbiYetosString = Informacao_de_Manualidade50
            NumeroDoDocumentoManual = NumeroSequencialManual_se_eh_manual50
            DataHoraDoDocumentoManual = DataHoraManual50
        Else
            ' A non-manual document stores its own code, number and sale date-time in the manual
            ' columns. Because of this, ESTE_DOCUMENTO_MANUAL_AINDA_NAO_EXISTE and the
            ' manual-series checks also see these rows.
            ID_DOC_MANUAL = CodigoDocumento
            NumeroDoDocumentoManual = Numeracao
            DataHoraDoDocumentoManual = DataHoraVenda50

        End If


        ' PreAssinatura takes the code, sale date, Data_AGT, formatted total and previous
        ' signature. Its Teto_Assinado text is stored as AssinaturaDigital, and the next document
        ' of this type and series reads it back as its previous signature. Changing what is stored
        ' therefore changes that chain.
        Dim Chave_de_hach_da_assinatura = New PreAssinatura(CodigoDocumento, DataVenda50, Data_AGT, ValorTotalCom_D_E_I_String, Assinatura_Anterior, Usar_Assinatura_digital50, Estamos_em_Teste50, Dalbenia_NasbiYetos50)
        Dim Assinatura_digital = Chave_de_hach_da_assinatura.Teto_Assinado

        Dim Conex = New OleDbConnection
        Dim Comm = New OleDbCommand

        Conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conex.Open()

        Dim Colunas_1 As String = "Numeracao, CodigoDocumento, CodigoTipoDocumento, CodigoCAE, DataRegistoDiario,"
        Dim Colunas_2 As String = "DataHoraDaVenda, EstadoDoDocumento,DataDaUltimaModificacaoAGT, MotivoDaAlteracaoDoEstado,"
        Dim Colunas_3 As String = "UsernameUltimoModificador, UsernameEmissorDaFactura, AssinaturaDigital, VersaoDaChave, "
        Dim Colunas_4 As String = "DataDaAssinaturaDigital,CodigoCliente, EnderecoDeCaragaXML, EnderecoDeDescargaXML,"
        Dim Colunas_5 As String = "ListaDeprodutosXML, ValorTotalSemDesconto, ValorTotalDoDesconto,"
        Dim Colunas_6 As String = "ValorTotalDoImposto, ValorDebito, ValorCredito, AnoFiscal, PeriodoTributario, CodigoSerie,"
        Dim Colunas_7 As String = "DataEnvioDaMercadoria, FormasDePagamento, OrigemDoDocumento, CodigoDocumentoManualAGT, NumeroSequencialManualAGT, DataHoraManual, CodigoSerieManual, MoedaXML, AcordosXML, OrderReferencesAGT, ReferencesAGT,"
        Dim Colunas_8 As String = "GrossTotalNoHash, NetTotalEstatico, ImpostoEstatico, DescontoEstatico, UsuarioModificadorMesmo, UsuarioMesmo"

        ' There are 43 columns. The placeholder groups below also add up to 43
        ' (4+5+4+4+2+6+3+4+5+6), and the ADICIONAR_PARAMETRO calls must follow this exact column
        ' order.
        Dim Colunas_a9 As String = Colunas_1 + Colunas_2 + Colunas_3 + Colunas_4 + Colunas_5 + Colunas_6 + Colunas_7 + Colunas_8

        Dim Itens_a9 As String = "?, ?, ?, ?,"
        Dim Itens_a9_b As String = "?, ?, ?, ?, ?,"
        Dim Itens_a9_c As String = "?, ?, ?, ?,"
        Dim Itens_a9_d As String = "?, ?, ?, ?,"
        Dim Itens_a9_e As String = "?, ?,"
        Dim Itens_a9_f As String = "?, ?, ?, ?, ?, ?,"
        Dim Itens_a9_g As String = "?, ?, ?,"
        Dim Itens_a9_h As String = "?, ?, ?, ?,"
        Dim Itens_a9_i As String = "?, ?, ?, ?, ?,"
        Dim Itens_a9_j As String = "?, ?, ?, ?, ?, ?"

        Dim Itens_a9_x As String = Itens_a9 + Itens_a9_b + Itens_a9_c + Itens_a9_d + Itens_a9_e + Itens_a9_f + Itens_a9_g + Itens_a9_h + Itens_a9_i + Itens_a9_j


        Dim SQL_a9 As String = "INSERT INTO tb100DocumentosSaft (" & Colunas_a9 & ") VALUES (" & Itens_a9_x & ")"
        Comm.CommandText = SQL_a9
        ADICIONAR_PARAMETRO(Comm, Numeracao)
        ADICIONAR_PARAMETRO(Comm, CodigoDocumento)
        ADICIONAR_PARAMETRO(Comm, Id_Tipo_Doc50)
        ADICIONAR_PARAMETRO(Comm, CAE50)
        ' Dates are sent as text built with CStr in the current culture, not as date parameters.
        ADICIONAR_PARAMETRO(Comm, CStr(DataVenda50))
        ADICIONAR_PARAMETRO(Comm, CStr(DataHoraVenda50))
        ADICIONAR_PARAMETRO(Comm, IsentoDeFactura)
        ADICIONAR_PARAMETRO(Comm, Data_AGT)
        ADICIONAR_PARAMETRO(Comm, EstadoDoDocumento5)
        ADICIONAR_PARAMETRO(Comm, UsernameUltimoModificador)
        ADICIONAR_PARAMETRO(Comm, Username_de_quem_Emitiu_a_factura50)
        ADICIONAR_PARAMETRO(Comm, Assinatura_digital)
        ADICIONAR_PARAMETRO(Comm, VersaoDaChave)
        ADICIONAR_PARAMETRO(Comm, Data_AGT)
        ADICIONAR_PARAMETRO(Comm, Codigo_do_Cliente50)
        ' The Object XML arguments pass through CStr before binding.
        ADICIONAR_PARAMETRO(Comm, CStr(EnderecoDeCargaXML50))
        ADICIONAR_PARAMETRO(Comm, CStr(EnderecoDeDescargaXML50))
        ADICIONAR_PARAMETRO(Comm, CStr(ItensDoSAFT_Em_XML))
        ADICIONAR_PARAMETRO(Comm, TotalSemDesconto)
        ADICIONAR_PARAMETRO(Comm, TotalDesconto)
        ADICIONAR_PARAMETRO(Comm, ValorFactorImposto)
        ADICIONAR_PARAMETRO(Comm, Debito)
        ADICIONAR_PARAMETRO(Comm, Credito)
        ADICIONAR_PARAMETRO(Comm, Ano_Fiscal50)
        ADICIONAR_PARAMETRO(Comm, MesContabilistico50)
        ADICIONAR_PARAMETRO(Comm, Serie_Automatica50)
        ADICIONAR_PARAMETRO(Comm, DataEntrega50)
        ADICIONAR_PARAMETRO(Comm, Formas_de_pagamento50)
        ADICIONAR_PARAMETRO(Comm, OrigeDoDocumento_P_ou_M50)
        ADICIONAR_PARAMETRO(Comm, ID_DOC_MANUAL)
        ' This is either the manual number or, on the automatic path, the same Numeracao as the
        ' first column.
        ADICIONAR_PARAMETRO(Comm, NumeroDoDocumentoManual)
        ADICIONAR_PARAMETRO(Comm, CStr(DataHoraDoDocumentoManual))
        ADICIONAR_PARAMETRO(Comm, Serie_Manual50)
        ADICIONAR_PARAMETRO(Comm, CStr(MoedaXML50))
        ADICIONAR_PARAMETRO(Comm, CStr(AcordosXML50))
        ADICIONAR_PARAMETRO(Comm, CStr(OrderReferencesXML50))
        ADICIONAR_PARAMETRO(Comm, CStr(ReferencesXML50))
        ADICIONAR_PARAMETRO(Comm, ValorTotalCom_D_E_I_String)
        ADICIONAR_PARAMETRO(Comm, ValorTotalComDescontoSemImposto)
        ADICIONAR_PARAMETRO(Comm, ValorDoImposto5_S_Limpo5)
        ADICIONAR_PARAMETRO(Comm, ValorDoDesconto5_S_Limpo)
        ' The same user fills both UsuarioModificadorMesmo and UsuarioMesmo.
        ADICIONAR_PARAMETRO(Comm, UsuarioMesmo50)
        ADICIONAR_PARAMETRO(Comm, UsuarioMesmo50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conex
        ' ExecuteReader runs the INSERT and no rows are read. Closing the connection ends the
        ' reader.
        Dim reader As OleDbDataReader = Comm.ExecuteReader
        Conex.Close()

        ' This runs after the INSERT and still inside the lock, using the connection string given
        ' to the constructor.
        ClasseGeralAGT.ACTUALIZAR_DATA_DO_ULTIMO_DOCUMENTO(String_de_conexao_local80, DataHoraVenda50)


        Return Chave_de_hach_da_assinatura
        End SyncLock
    End Function
    ''' <summary>
    ''' Run with the sale lock held, this read and the INSERT that follows it cannot interleave with
    ''' another sale in this process.
    ''' </summary>
    Private Shared Function BUSCAR_NOVA_NUMERACAO(Codigo_Tipo_Doc50 As String, Codigo_da_Serie50 As String) As Integer
        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim WHERE As String = " WHERE CodigoTipoDocumento = ? and CodigoSerie = ?"
        Dim SQL As String = "SELECT MAX(Numeracao) FROM tb100DocumentosSaft" & WHERE & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Codigo_Tipo_Doc50)
        ADICIONAR_PARAMETRO(Comm, Codigo_da_Serie50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone
        reader = Comm.ExecuteReader()
        ' MAX over no matching rows is NULL, so GetInt32 throws and the catch gives 0. An empty
        ' series therefore starts at 1. Any other read failure also yields 1.
        reader.Read()

        Dim Numeracao As Integer

        Try
            Numeracao = reader.GetInt32(0)
        Catch
            Numeracao = 0
        End Try

        Cone.Close()

        Return Numeracao + 1
    End Function
    ''' <summary>
    ''' Counts every row for the client, whatever its state, and returns True only for a count of
    ''' zero.
    ''' </summary>
    Public Shared Function ESTE_CLIENTE_NAO_TEM_VENDA_NO_SAFT(Codigo_Cliente50 As String) As Boolean

        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim WHERE As String = " WHERE CodigoCliente = ?"

        Dim SQL As String = "SELECT COUNT(CodigoCliente) FROM tb100DocumentosSaft" & WHERE & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Codigo_Cliente50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone

        reader = Comm.ExecuteReader()
        reader.Read()

        Dim Existem_Documentos_no_SAFT_com_este_cliente As Integer = reader(0)

        Cone.Close()

        Return Existem_Documentos_no_SAFT_com_este_cliente < 1

    End Function
    ''' <summary>
    ''' Automatic documents keep their own code in CodigoDocumentoManualAGT, so an automatic code
    ''' also counts as existing here.
    ''' </summary>
    Public Shared Function ESTE_DOCUMENTO_MANUAL_AINDA_NAO_EXISTE(CodigoDocumentoManualAGT50 As String) As Boolean

        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim WHERE As String = " WHERE CodigoDocumentoManualAGT = ?"

        Dim SQL As String = "SELECT COUNT(CodigoDocumentoManualAGT) FROM tb100DocumentosSaft" & WHERE & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, CodigoDocumentoManualAGT50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone

        reader = Comm.ExecuteReader()
        reader.Read()

        Dim Existem_Documentos_no_SAFT_com_este_cliente As Integer = reader(0)

        Cone.Close()

        Return Existem_Documentos_no_SAFT_com_este_cliente < 1

    End Function
    ''' <summary>
    ''' Builds a message from the first matching row. With no ORDER BY, the database decides which
    ''' row comes first. The method expects at least one match, as
    ''' EXISTE_DOCUMENTO_MENOR_COM_DATA_MAIOR_nesta_serie reports; with none, reader(0) throws.
    ''' </summary>
    Public Shared Function BUSCAR_DOCUMENTO_MENOR_COM_DATA_MAIOR_QUE_ESTA(Data50 As Date, Serie50 As String, NumSequencial50 As Integer) As String

        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        ' The number and date are written into the SQL text, and the date uses the default string
        ' form inside CDATE, so the database must be able to parse it. The single "?" binds the
        ' series. For example, number 15 and day D match rows in that manual series that are
        ' numbered below 15 but dated on or after D.
        Dim WHERE As String = " WHERE NumeroSequencialManualAGT < " & NumSequencial50 & " and CDATE(DataHoraManual) >= CDATE('" & Data50 & "')"
        Dim WHERE_B As String = " and CodigoSerieManual = ?"
        Dim Condicao = WHERE & WHERE_B
        Dim VARIVEIS As String = "NumeroSequencialManualAGT, DataHoraManual"
        Dim SQL As String = "SELECT " + VARIVEIS + " FROM tb100DocumentosSaft" & Condicao & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Serie50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone
        reader = Comm.ExecuteReader()
        reader.Read()

        Dim NumeroDoDocumento As String = reader(0)
        Dim DataDoDocumento As Date = reader(1)
        Dim mmm = "O Documento nº " & NumeroDoDocumento & " tem a data " & DataDoDocumento & ""

        Cone.Close()

        Return mmm

    End Function
    ''' <summary>
    ''' Uses the same filter as BUSCAR_DOCUMENTO_MENOR_COM_DATA_MAIOR_QUE_ESTA and returns True when
    ''' at least one such row exists.
    ''' </summary>
    Public Shared Function EXISTE_DOCUMENTO_MENOR_COM_DATA_MAIOR_nesta_serie(Data50 As Date, Serie50 As String, NumSequencial50 As Integer) As Boolean

        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim WHERE As String = " WHERE NumeroSequencialManualAGT < " & NumSequencial50 & " and CDATE(DataHoraManual) >= CDATE('" & Data50 & "')"
        Dim WHERE_B As String = " and CodigoSerieManual = ?"
        Dim Condicao = WHERE & WHERE_B
        Dim SQL As String = "SELECT COUNT(CodigoDocumentoManualAGT) FROM tb100DocumentosSaft" & Condicao & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Serie50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone
        reader = Comm.ExecuteReader()
        reader.Read()

        Dim Existem_Documentos_no_SAFT_com_esta_caracteristica As Integer = reader(0)

        Cone.Close()
        Return Existem_Documentos_no_SAFT_com_esta_caracteristica > 0

    End Function
    ''' <summary>
    ''' Sets the state, modification time, reason and user for a single CodigoDocumento. It returns
    ''' True only when exactly one row changed. With zero rows, or more than one, it returns False,
    ''' and a multi-row update stays applied.
    ''' </summary>
    Public Shared Function ANULAR_VENDA_NO_SAFT(IdDocAGT50 As String, Novo_Estado50 As String, Motivo50 As String, Username50 As String) As Boolean
        Dim DataHoraAGT As Date = Now.Date
        Dim DataHora_da_ultima_modificacao_do_Doc_AGT As String = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(DataHoraAGT.Date, Now.Hour, Now.Minute, Now.Second)


        Dim Conex = New OleDbConnection
        Dim Comm = New OleDbCommand

        Conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conex.Open()
        Dim reader As OleDbDataReader

        Dim Coluna_A As String = "EstadoDoDocumento = ?,"
        Dim Coluna_B As String = "DataDaUltimaModificacaoAGT = ?,"
        Dim Coluna_C As String = "MotivoDaAlteracaoDoEstado = ?, UsernameUltimoModificador = ?"
        Dim COLUMS As String = Coluna_A & Coluna_B & Coluna_C

        Dim SQL As String = "UPDATE tb100DocumentosSaft SET " & COLUMS & " WHERE CodigoDocumento = ?"

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Novo_Estado50)
        ADICIONAR_PARAMETRO(Comm, DataHora_da_ultima_modificacao_do_Doc_AGT)
        ADICIONAR_PARAMETRO(Comm, Motivo50)
        ADICIONAR_PARAMETRO(Comm, Username50)
        ADICIONAR_PARAMETRO(Comm, IdDocAGT50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conex

        ' For an UPDATE, the reader's RecordsAffected gives the number of changed rows.
        reader = Comm.ExecuteReader()

        Dim Linhas_adicionadas = reader.RecordsAffected
        Conex.Close()

        If Linhas_adicionadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Only the first row of the descending Numeracao order is read. Two cases fall into the catch
    ''' and give "": no rows, and a null signature, which cannot be converted to String.
    ''' </summary>
    Private Shared Function BUSCAR_ASSINATURA_ANTERIOR(Codigo_Tipo_Doc50 As String, Codigo_da_Serie50 As String) As String
        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim ORDER_BY = " ORDER BY Numeracao DESC"
        Dim WHERE As String = " WHERE CodigoTipoDocumento = ? and CodigoSerie = ?"
        Dim SQL As String = "SELECT AssinaturaDigital FROM tb100DocumentosSaft" & WHERE & ORDER_BY & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Codigo_Tipo_Doc50)
        ADICIONAR_PARAMETRO(Comm, Codigo_da_Serie50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone
        reader = Comm.ExecuteReader()
        reader.Read()

        Dim Anterior_Assinatura As String

        Try
            Anterior_Assinatura = reader(0)
        Catch
            Anterior_Assinatura = ""
        End Try

        Cone.Close()

        Return Anterior_Assinatura
    End Function
    ''' <summary>
    ''' Returns the greatest DataRegistoDiario. If there are no rows, or the value cannot be
    ''' converted to Date, it returns today's date instead.
    ''' </summary>
    Public Shared Function BUSCAR_DATA_DO_ULTIMO_DOCUMENTO() As Date
        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim ORDER_BY = " ORDER BY DataRegistoDiario DESC"
        Dim WHERE As String = " WHERE DataRegistoDiario = (SELECT MAX(DataRegistoDiario) FROM tb100DocumentosSaft)"
        Dim SQL As String = "SELECT DataRegistoDiario FROM tb100DocumentosSaft" & WHERE & ORDER_BY & ""

        Comm.CommandText = SQL
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone
        reader = Comm.ExecuteReader()
        reader.Read()

        Dim DataRegistoDiario As Date

        Try
            DataRegistoDiario = reader(0)
        Catch
            DataRegistoDiario = Now.Date
        End Try

        Cone.Close()

        Return DataRegistoDiario
    End Function
    ''' <summary>
    ''' Replaces the delivery-address XML of one document. As with ANULAR_VENDA_NO_SAFT, it returns
    ''' True only for exactly one affected row.
    ''' </summary>
    Public Shared Function ACTUALIZAR_UM_ENDERECO_DE_DESCARGAXML(IdVendaAGT50 As String, Endereco_do_Cliente0 As Object) As Boolean
        Dim Cone = New OleDbConnection
        Dim Comm = New OleDbCommand

        Cone.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cone.Open()
        Dim reader As OleDbDataReader

        Dim COLUMS As String = "EnderecoDeDescargaXML = ?"
        Dim SQL As String = "UPDATE tb100DocumentosSaft SET " & COLUMS & " WHERE CodigoDocumento = ?"

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, CStr(Endereco_do_Cliente0))
        ADICIONAR_PARAMETRO(Comm, IdVendaAGT50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Cone

        reader = Comm.ExecuteReader()

        Dim Linhas_adicionadas = reader.RecordsAffected
        Cone.Close()

        If Linhas_adicionadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets the state, modification time and reason for one CodigoDocumento, and leaves
    ''' UsernameUltimoModificador untouched. The SQL binds only four values. It returns True only
    ''' when one row changed.
    ''' </summary>
    Public Shared Function ACTUALIZAR_ESTADOxxxxxxxx(Codigo_Documento50 As String, Novo_Estado50 As String, Motivo50 As String, Codigo_do_Cliente50 As String,
                    Endereco_do_cliente50 As String, Codigo_do_Pais_do_Cliente50 As String, Cidade_do_Cliente50 As String) As Boolean

        Dim DataHoraAGT As Date = Now.Date
        Dim DataHora_da_ultima_modificacao_do_Doc_AGT As String = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(DataHoraAGT.Date, Now.Hour, Now.Minute, Now.Second)

        Dim Conex = New OleDbConnection
        Dim Comm = New OleDbCommand

        Conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conex.Open()
        Dim reader As OleDbDataReader

        Dim Coluna_A As String = "EstadoDoDocumento = ?,"
        Dim Coluna_B As String = "DataDaUltimaModificacaoAGT = ?,"
        Dim Coluna_C As String = "MotivoDaAlteracaoDoEstado = ?"
        Dim COLUMS As String = Coluna_A & Coluna_B & Coluna_C

        Dim SQL As String = "UPDATE tb100DocumentosSaft SET " & COLUMS & " WHERE CodigoDocumento = ?"

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Novo_Estado50)
        ADICIONAR_PARAMETRO(Comm, DataHora_da_ultima_modificacao_do_Doc_AGT)
        ADICIONAR_PARAMETRO(Comm, Motivo50)
        ADICIONAR_PARAMETRO(Comm, Codigo_Documento50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conex

        reader = Comm.ExecuteReader()

        Dim Linhas_adicionadas = reader.RecordsAffected
        Conex.Close()

        If Linhas_adicionadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' With no As clause the result is typed Object. It holds the concatenated &lt;Line&gt;
    ''' elements, or "" when the sale has no detail rows.
    ''' </summary>
    Private Shared Function CRIAR_ITENS_DE_UMA_VENDA_EM_XML(Codigo_da_Venda50 As String, EstamosEmTeste50 As Boolean, ListaDeReferenciasAoDocumentoXML50 As Object,
                                                            ListaDeReferenciasXML50 As Object)
        Dim Venda As New ContraVenda
        Venda = ContraVenda.BUSCAR_UMA_VENDA1(Codigo_da_Venda50)

        Dim Conex = New OleDbConnection
        Dim Comm = New OleDbCommand

        Conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conex.Open()
        Dim reader As OleDbDataReader

        Dim Variaveis As String = "DV.CodigoItemContraVenda, DV.CodigoContraVenda, DV.CodigoProduto,"
        Dim Variaveis_55 As String = "DV.PrecoUnitario, DV.Quantidade, DV.CMV, DV.ImpostoDeConsumo,"
        Dim Variaveis_77 As String = "DV.TaxaDoImpostoDeConsumo, DV.DataRegistoDiario, DV.NomeUnidadeProduto, DV.MotivoDaIsensao, DV.CodigoMotivo, DV.DescontoComercial, DV.CodigoDoImposto, DV.CodigoCategoriaImposto, P.Designacao"

        Dim Variaveis_MTR As String = Variaveis & Variaveis_55 & Variaveis_77
        Dim Condicao_MTR As String = " AND DV.CodigoProduto = P.CodigoProduto"
        Dim Combinacao As String = "tb03DetalheContraVendaMercadorias as DV, tb03Produtos as P"


        ' The implicit inner join drops any detail row whose product is missing from tb03Produtos.
        ' With no ORDER BY, LineNumber follows the order in which the database returns rows.
        Dim WHERE As String = " WHERE CodigoContraVenda = ?" & Condicao_MTR & ""
        Dim SQL As String = "SELECT " & Variaveis_MTR & " FROM " & Combinacao & WHERE & ""

        Comm.CommandText = SQL
        ADICIONAR_PARAMETRO(Comm, Codigo_da_Venda50)
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conex
        reader = Comm.ExecuteReader()

        Dim Id_linha As Integer = 0
        Dim Codigo_da_linha As String = ""

        While reader.Read
            ' The counter starts at 1 for the first row, and Converter gives it a length of 2.
            Id_linha += 1

            Dim NºDaLinha = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Id_linha, 2)
            ' These reads are by ordinal, so they must follow the order of the SELECT list. A null
            ' in any column fails its conversion. The quantity is stored in an Integer, so a
            ' fractional quantity is rounded.
            Dim CodigoDoItemDaVenda As String = reader(0)
            Dim CodigoDaVendaNoCO As String = reader(1)
            Dim CodigoDoProduto As String = reader(2)
            Dim PrecoDosProdutosSemDesconto As Double = reader(3)
            Dim QuantidadeVendida As Integer = reader(4)
            Dim Campo_CMV As Double = reader(5)
            Dim Campo_ImpostoDeConsumo As Double = reader(6)
            Dim Campo_TaxaDoImpostoDeConsumo As Double = reader(7)
            Dim Campo_DataRegistoDiario As Date = reader(8)
            Dim Campo_UnidadeProduto As String = reader(9)
            Dim CampoMotivoDaIsensao As String = reader(10)
            Dim CampoCodigoMotivo As String = reader(11)
            Dim CampoDescontoGlobalNoArtigo As Double = reader(12)
            Dim CodigoDoImpostoAplicado As String = reader(13)
            Dim D_CodigoCategoriaImposto As String = reader(14)
            Dim DesignacaoDoArtigo As String = reader(15)

            ' This is the unit price minus the per-unit DescontoComercial column. For example,
            ' price 500 and discount 50 give 450, and quantity 3 gives a line total of 1350. The
            ' net unit price is used as UnitPrice and, when taxed, as TaxBase.
            Dim DescontoComercial As Double = PrecoDosProdutosSemDesconto - CampoDescontoGlobalNoArtigo
            Dim TotalDaLinhaSemImposto As Double = DescontoComercial * QuantidadeVendida
            Dim Dalbenia_NasbiYetos2 As Double = 0

            'País de Portugal_Continente "PT-PT", Liga caixa cella azores e madeira (INVIABILIZADO EM ANGOLA).
            Dim TaxCountryRegion As String = "AO"

            Dim DataHoraDaTransacao As Date = Campo_DataRegistoDiario
            Dim DescricaoDoPagamento As String = DesignacaoDoArtigo
            ' TaxPointDate comes from the detail row's DataRegistoDiario, not from the document's
            ' date.
            Dim DataHoraDoConhecimento As String = Converter.FORMATAR_DATA_AAAA_MM_DD(DataHoraDaTransacao)
            Dim CampoData_SAFT As String = Converter.FORMATAR_DATA_AAAA_MM_DD(Campo_DataRegistoDiario)

            Dim TaxBase As Double = 0

            ' TaxBase stays 0 for a rate of zero or below, and becomes the net unit price for a
            ' positive rate.
            If Campo_TaxaDoImpostoDeConsumo > 0 Then

                TaxBase = DescontoComercial
            End If

            Dim MotivoDeIsencao = ""

            ' The exemption reason and code are added only for a rate of zero or below, as read
            ' from the row.
            If Campo_TaxaDoImpostoDeConsumo <= 0 Then
                MotivoDeIsencao = "<TaxExemptionReason>" + CampoMotivoDaIsensao + "</TaxExemptionReason><TaxExemptionCode>" + CampoCodigoMotivo + "</TaxExemptionCode>"

            End If


            Dim DebitAmount_OU_CreditAmount As String = ""
            Dim TotalDaLinhaSemImposto_2 As String = Converter.COLOCAR_NO_FORMATO_AGT(TotalDaLinhaSemImposto)
            Dim Dalbenia_NasbiYetos2_2 As String = Converter.COLOCAR_NO_FORMATO_AGT(Dalbenia_NasbiYetos2)
            ' Dalbenia_NasbiYetos2 is always 0 here. A positive line total goes out as
            ' DebitAmount, and any other line as CreditAmount 0.
            If TotalDaLinhaSemImposto > Dalbenia_NasbiYetos2 Then

                DebitAmount_OU_CreditAmount = "<DebitAmount>" & TotalDaLinhaSemImposto_2 & "</DebitAmount>"
            Else
                DebitAmount_OU_CreditAmount = "<CreditAmount>" & Dalbenia_NasbiYetos2_2 & "</CreditAmount>"
            End If

            ' In test mode, a TaxType other than IS, IVA or NS shows a message box. The line is
            ' still built with that value.
            If D_CodigoCategoriaImposto <> "IS" And D_CodigoCategoriaImposto <> "IVA" And D_CodigoCategoriaImposto <> "NS" And EstamosEmTeste50 Then
                MessageBox.Show(D_CodigoCategoriaImposto + "  Não é Id Categoria Imposto válida.")
            End If

            'SETTLEMENT AMOUNT : Lista dos produtos com desconto (RENLETEC)
            Dim Column_A2 = ""
            Dim Column_A3 = ""

            ' Both reference arguments must not be Nothing, because And evaluates ToString either
            ' way. Text of "VAZIO" in any case, or of 10 characters or fewer, adds nothing to the
            ' line.
            If UCase(ListaDeReferenciasAoDocumentoXML50) <> "VAZIO" And ListaDeReferenciasAoDocumentoXML50.ToString.Length > 10 Then
                Column_A2 = ListaDeReferenciasAoDocumentoXML50
            End If

            If UCase(ListaDeReferenciasXML50) <> "VAZIO" And ListaDeReferenciasXML50.ToString.Length > 10 Then
                Column_A3 = ListaDeReferenciasXML50
            End If

            Dim Column_B = ""
            Dim TaxBase_S_2 As String = Converter.COLOCAR_NO_FORMATO_AGT(TaxBase)
            ' Only lines with a zero or lower TaxBase emit a TaxBase element, holding the
            ' formatted 0. Taxed lines, such as the 450 example, omit it.
            If TaxBase <= 0 Then
                Column_B = "<TaxBase>" & TaxBase_S_2 & "</TaxBase>"
            End If


            ' The element order here is the order in the output. Designation and unit text are
            ' XML-escaped.
            Dim itens_SAFT_Gerados As String = ("<Line>" _
                        & "<LineNumber>" & NºDaLinha & "</LineNumber>" _
                        & Column_A2 _
                        & "<ProductCode>" & CodigoDoProduto & "</ProductCode>" _
                        & "<ProductDescription>" & System.Security.SecurityElement.Escape(DesignacaoDoArtigo) & "</ProductDescription>" _
                        & "<Quantity>" & Converter.COLOCAR_NO_FORMATO_AGT(QuantidadeVendida) & "</Quantity>" _
                        & "<UnitOfMeasure>" & System.Security.SecurityElement.Escape(Campo_UnidadeProduto) & "</UnitOfMeasure>" _
                        & "<UnitPrice>" & Converter.COLOCAR_NO_FORMATO_AGT(DescontoComercial) & "</UnitPrice>" _
                        & Column_B _
                        & "<TaxPointDate>" & DataHoraDoConhecimento & "</TaxPointDate>" _
                        & Column_A3 _
                        & "<Description>" & System.Security.SecurityElement.Escape(DescricaoDoPagamento) & "</Description>" _
                        & DebitAmount_OU_CreditAmount _
                        & "<Tax>" _
                        & "<TaxType>" & D_CodigoCategoriaImposto & "</TaxType>" _
                        & "<TaxCountryRegion>" & TaxCountryRegion & "</TaxCountryRegion>" _
                        & "<TaxCode>" & CodigoDoImpostoAplicado & "</TaxCode>" _
                        & "<TaxPercentage>" & Converter.COLOCAR_NO_FORMATO_AGT(Campo_TaxaDoImpostoDeConsumo) & "</TaxPercentage>" _
                        & "</Tax>" _
                        & MotivoDeIsencao _
                        & "<SettlementAmount>" & Converter.COLOCAR_NO_FORMATO_AGT(CampoDescontoGlobalNoArtigo) & "</SettlementAmount>" _
                        & "</Line>"
                        )


            ' Lines are appended one after another with no separator.
            Codigo_da_linha = Codigo_da_linha + itens_SAFT_Gerados

        End While

        Conex.Close()

        Return Codigo_da_linha
    End Function

End Class
