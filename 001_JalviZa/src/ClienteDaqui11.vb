''' <summary>
''' Holds one client record as string properties and saves or loads it from tb01Clientes through
''' OleDb. ACTUALIZAR1 is the entry point for saving: a Codigo_Cliente of "NOVO" in any letter case
''' goes to ADICIONAR, which generates a new code and inserts a row, and any other code goes to
''' ACTUALIZAR_INTERNO, which updates the row with that code. BUSCAR_UM_CLIENTE_POR_CODIGO loads one
''' client and joins in the names of its category, country, province and municipality.
''' LISTAR_CLINTES reads every code and loads each client through that lookup. Each method opens and
''' closes its own connection from Navegacao.BUSCAR_STRING_DE_CONEXAO. Record values are passed as
''' positional "?" parameters, so the order of ADICIONAR_PARAMETRO calls must match the order of the
''' placeholders in each SQL string.
''' </summary>
Public Class ClienteDaqui11

    ''' <summary>
    ''' Key of the record: the value "NOVO" makes ACTUALIZAR1 insert a new row, any other value is
    ''' the CodigoCliente matched by the update, and the lookup fills it back from the table.
    ''' </summary>
    Public Property Codigo_Cliente As String
    Public Property Nome_Cliente As String
    Public Property Codigo_Categoria As String
    Public Property NomeCategoria As String
    Public Property NomePais As String
    Public Property CodigoPais As String
    Public Property CodigoProvincia As String
    ''' <summary>
    ''' Insert and update write this value into the NomeCidade column. The lookup fills it from the
    ''' municipality table's Designacao.
    ''' </summary>
    Public Property NomeProvincia As String
    Public Property CodigoMunicipio As String
    Public Property NomeMunicipio As String

    'Endereco, Telefone1, Telefone2, Email, Site, Contribuinte, Comentario, Excluido

    Public Property Endereco As String
    Public Property Telefone1 As String
    Public Property Telefone2 As String
    Public Property Email As String
    Public Property Site As String
    Public Property NIF As String
    Public Property Comentario As String
    Public Property CodigoDeConta As String
    ''' <summary>
    ''' Filled only by the lookup, from the NomeCidade column. Insert and update do not read it.
    ''' </summary>
    Public Property NomeCidade As String
    Public Property CodigoPostal As String
    Public Property FAX As String
    Public Property IdAutofacturacao As String
    Public Property EnderecoDeExpedicao As String
    Public Property EnderecoDeFacturacao As String
    Public Property NomeRua As String
    Public Property NumeroPorta As String
    Public Property NomeDeContactoNaEmpresa As String
    ''' <summary>
    ''' Text even though the column is read through the untyped indexer. The value is converted
    ''' implicitly when it is assigned.
    ''' </summary>
    Public Property LimiteDeCredito As String
    Public Property CompanyName As String
    ''' <summary>
    ''' The lookup assigns a GetBoolean result, so after loading this holds the Boolean's text form.
    ''' The insert ignores this property and always writes False.
    ''' </summary>
    Public Property FoiExcluido As String
    'EnderecoPadraoXML, NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras,
    'DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao, DataRegisto
    Public Property EnderecoPadraoXML As String
    Public Property NumeroComprasDeProduto As String
    Public Property NumeroComprasDeServicos As String
    Public Property VolumeDeCompras As String
    Public Property DataDaPrimeiraCompra As String
    Public Property DataDaUltimaCompra As String
    Public Property SaldoContacorrente As String
    Public Property CanalDeNotificacao As String
    Public Property DataRegisto As String
    Public Property GeneroDoCliente As String
    ''' <summary>
    ''' Set to "Normal" only by BUSCAR_UM_CLIENTE_POR_CODIGO. No SQL in this class reads or writes
    ''' it.
    ''' </summary>
    Public Property Estado As String

    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so every parameter is named "?" and only
    ''' the call order matters. A Nothing value is replaced by an empty string so that each
    ''' placeholder still receives a value.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETRO(Comando As OleDb.OleDbCommand, Valor As String)
        Comando.Parameters.AddWithValue("?", If(Valor, ""))
    End Sub

    ''' <summary>
    ''' Inserts a row with 36 columns and returns the generated prefixed code. Generated values and
    ''' fixed defaults are written straight into the SQL text, and the 26 values taken from the
    ''' record are bound as parameters.
    ''' </summary>
    Private Shared Function ADICIONAR(Cliente50 As JalviZa.ClienteDaqui11) As String
        Dim FoiExcluido As Boolean = False
        Dim SaldoInicial As Double = 0.00
        Dim DataActual As Date = Now.Date

        Dim ConexaoComBaseDeDados As New OleDb.OleDbConnection
        Dim ComandoDeDados As New OleDb.OleDbCommand

        ConexaoComBaseDeDados.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ConexaoComBaseDeDados.Open()

        Dim DadosRetornados As OleDb.OleDbDataReader

        Dim CamposADeclarar1, CamposADeclarar2, CamposADeclarar3, CamposADeclarar4, CamposADeclarar5, CamposADeclarar6,
            CamposADeclarar7, CamposADeclarar8, CamposADeclarar9, CamposADeclarar11, CamposADeclarar12,
            CamposADeclarar13, CamposADeclarar14, CamposADeclarar15, CamposADeclarar16, CamposADeclarar17 As String

        ' The next number for tb01Clientes comes from a shared helper. It is stored in Numeracao
        ' and is also the base of the text code.
        Dim NovoCodigoNumero As Integer = BuscaRapida.BUSCAR_NOVA_NUMERACAO_PADRAO("tb01Clientes")
        ' The helper turns the number into text with length 7. "AAM" is then put in front, and
        ' that same string is stored in CodigoCliente and returned to the caller.
        Dim NovoCodigoString As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovoCodigoNumero, 7)
        Dim NovoCodigoComPrefixo As String = "AAM" & NovoCodigoString

        ' The column list runs in blocks of four, with eight columns in the last block. Each block
        ' lines up with the values block of the same position in Valores, so columns and values
        ' must be added or removed in pairs.
        CamposADeclarar1 = "Numeracao, CodigoCliente, Designacao, CodigoCategoriaCliente,"
        CamposADeclarar2 = "Endereco, Telefone1, Telefone2, Email,"
        CamposADeclarar3 = "Site, Contribuinte, Comentario, Excluido,"
        CamposADeclarar4 = "CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax,"
        CamposADeclarar5 = "IdAutoFacturacao, EnderecoDeExpedicao, EnderecoDeFacturacao, CodigoProvincia," 'Campo Codigo Provincia
        CamposADeclarar6 = "CodigoMunicipio, CodigoPais, NomeDaRua, NumeroDaPorta," 'Campo Codigo Municipio e CodigoPais
        CamposADeclarar7 = "NomeDeContactoNaEmpresa, LimiteDeCredito, CompanyName, EnderecoPadraoXML,"
        CamposADeclarar8 = "NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras, DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao, DataRegisto"

        'Valores
        'Codigo_Cliente, Nome_Cliente, Codigo_Categoria,
        CamposADeclarar11 = NovoCodigoNumero & ", '" & NovoCodigoComPrefixo & "', ?, " &
            "?,"
        'Endereco, Telefone1, Telefone2, Email,
        CamposADeclarar12 = "?, ?, " &
            "?, ?,"
        'Site, Contribuinte, Comentario, Excluido
        CamposADeclarar13 = "?, ?, " &
            "?, " & FoiExcluido & ","
        'CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax,
        CamposADeclarar14 = "?, ?, " &
            "?, ?,"
        'IdAutoFacturacao, EnderecoExpedicao, EnderecoDeFacturacao, CodigoProvincia,
        CamposADeclarar15 = "?, ?, " &
            "?, ?,"
        'CodigoMunicipio, CodigoPais, NomeDaRua, NumeroDaPorta,
        CamposADeclarar16 = "?, ?, " &
            "?, ?,"
        'NomeDeContactoNaEmpresa, LimiteDeCredito, CompanyName, EnderecoPadraoXML,
        CamposADeclarar17 = "?, ?, " &
            "?, ?,"
        ' Fills the last eight columns. Both purchase counts are 0, volume and balance get
        ' SaldoInicial, which 0.00 turns into the text '0', and the two purchase dates and the
        ' registration date get today. The single placeholder takes CanalDeNotificacao. The dates
        ' are concatenated with VB's Date-to-String conversion under the current culture, and
        ' because Now.Date is midnight only the date part appears.
        CamposADeclarar9 = "0, 0, '" & SaldoInicial & "', '" & DataActual & "', '" & DataActual & "', " &
            "'" & SaldoInicial & "', ?, '" & DataActual & "'"

        ' Campos joins blocks 1 to 8 and Valores joins blocks 11 to 17 and then 9, so the trailing
        ' values line up with CamposADeclarar8's eight columns.
        Dim Campos As String = CamposADeclarar1 & CamposADeclarar2 & CamposADeclarar3 & CamposADeclarar4 &
            CamposADeclarar5 & CamposADeclarar6 & CamposADeclarar7 & CamposADeclarar8
        Dim Valores As String = CamposADeclarar11 & CamposADeclarar12 & CamposADeclarar13 & CamposADeclarar14 &
            CamposADeclarar15 & CamposADeclarar16 & CamposADeclarar17 & CamposADeclarar9

        Dim ComandoSqlcontendoCodigoEValores As String = "INSERT INTO tb01Clientes (" & Campos & ") VALUES (" & Valores & ")"

        ' The 26 calls from here follow the placeholder order in Valores: name and category, then
        ' the blocks in turn, with CanalDeNotificacao last because block 9 is appended last.
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Nome_Cliente)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Codigo_Categoria)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Endereco)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Telefone1)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Telefone2)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Email)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Site)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NIF)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Comentario)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoDeConta)
        ' This fills the NomeCidade placeholder, the second one in block 14.
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NomeMunicipio)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoPostal)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.FAX)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.IdAutofacturacao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.EnderecoDeExpedicao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.EnderecoDeFacturacao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoProvincia)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoMunicipio)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoPais)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NomeRua)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NumeroPorta)
        ' Both NomeDeContactoNaEmpresa and CompanyName are filled from Nome_Cliente, through this
        ' call and the one two lines below.
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Nome_Cliente)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.LimiteDeCredito)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Nome_Cliente)
        ' The EnderecoPadraoXML column receives the record's billing address.
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.EnderecoDeFacturacao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CanalDeNotificacao)

        ComandoDeDados.CommandText = ComandoSqlcontendoCodigoEValores
        ComandoDeDados.CommandType = CommandType.Text
        ComandoDeDados.Connection = ConexaoComBaseDeDados
        ' ExecuteReader runs the INSERT. The Finally closes the connection even when the insert
        ' throws, and the exception then propagates, so no code is returned.
        Try
            DadosRetornados = ComandoDeDados.ExecuteReader
        Finally
            ConexaoComBaseDeDados.Close()
        End Try

        Return NovoCodigoComPrefixo
    End Function

    ''' <summary>
    ''' Returns True only when the UPDATE affected exactly one row. An unknown code affects 0 rows
    ''' and gives False. The update leaves Excluido, EnderecoPadraoXML, the purchase counts, the
    ''' dates and the balance as they are.
    ''' </summary>
    Private Shared Function ACTUALIZAR_INTERNO(Cliente50 As JalviZa.ClienteDaqui11) As Boolean

        Dim ConexaoComBaseDeDados As New OleDb.OleDbConnection
        Dim ComandoDeDados As New OleDb.OleDbCommand

        ConexaoComBaseDeDados.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ConexaoComBaseDeDados.Open()

        Dim DadosRetornados As OleDb.OleDbDataReader

        Dim CamposADeclarar1, CamposADeclarar2, CamposADeclarar3, CamposADeclarar4, CamposADeclarar5, CamposADeclarar6,
            CamposADeclarar7, CamposADeclarar8, CamposADeclarar9, CamposADeclarar10, CamposADeclarar11 As String

        ' The SET list has 25 placeholders, and the 25 parameter calls below follow its order.
        CamposADeclarar1 = "Designacao = ?, CodigoCategoriaCliente = ?,"
        CamposADeclarar2 = "Endereco = ?, Telefone1 = ?, Telefone2 = ?,"
        CamposADeclarar3 = "Email = ?, Site = ?, Contribuinte = ?,"
        CamposADeclarar4 = "Comentario = ?, CodigoDeContas = ?,"
        CamposADeclarar5 = "NomeCidade = ?, CodigoPostal = ?,"
        CamposADeclarar6 = "NumeroDoFax = ?, IdAutoFacturacao = ?,"
        CamposADeclarar7 = "EnderecoDeExpedicao = ?, EnderecoDeFacturacao = ?,"
        CamposADeclarar8 = "CodigoProvincia = ?, CodigoMunicipio = ?, " &
            "CodigoPais = ?,"
        CamposADeclarar9 = "NomeDaRua = ?, NumeroDaPorta = ?,"
        CamposADeclarar10 = "NomeDeContactoNaEmpresa = ?, LimiteDeCredito = ?, " &
            "CompanyName = ?, CanalDeNotificacao = ?"

        Dim Campos As String = CamposADeclarar1 & CamposADeclarar2 & CamposADeclarar3 & CamposADeclarar4 & CamposADeclarar5 &
            CamposADeclarar6 & CamposADeclarar7 & CamposADeclarar8 & CamposADeclarar9 & CamposADeclarar10

        ' The key placeholder comes after all SET placeholders, so Codigo_Cliente must be the last
        ' parameter added.
        CamposADeclarar11 = "CodigoCliente = ?"

        Dim ComandoSqlcontendoCodigoEValores As String = "UPDATE tb01Clientes SET " & Campos & " WHERE " & CamposADeclarar11 & ""

        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Nome_Cliente)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Codigo_Categoria)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Endereco)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Telefone1)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Telefone2)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Email)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Site)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NIF)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Comentario)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoDeConta)
        ' As in the insert, the NomeCidade column is filled from NomeMunicipio.
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NomeMunicipio)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoPostal)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.FAX)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.IdAutofacturacao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.EnderecoDeExpedicao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.EnderecoDeFacturacao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoProvincia)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoMunicipio)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CodigoPais)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NomeRua)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.NumeroPorta)
        ' As in the insert, NomeDeContactoNaEmpresa and CompanyName both take Nome_Cliente.
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Nome_Cliente)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.LimiteDeCredito)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Nome_Cliente)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.CanalDeNotificacao)
        ADICIONAR_PARAMETRO(ComandoDeDados, Cliente50.Codigo_Cliente)

        ComandoDeDados.CommandText = ComandoSqlcontendoCodigoEValores
        ComandoDeDados.CommandType = CommandType.Text
        ComandoDeDados.Connection = ConexaoComBaseDeDados
        DadosRetornados = ComandoDeDados.ExecuteReader
        ' RecordsAffected reports how many rows the UPDATE statement changed. It is read before
        ' the connection is closed.
        Dim Resultado As Integer = DadosRetornados.RecordsAffected
        ConexaoComBaseDeDados.Close()

        If Resultado = 1 Then 'Encontrou dados
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns a client code on success: the newly generated code after an insert, or the unchanged
    ''' Codigo_Cliente after an update that changed exactly one row. It returns "Vazio" when the
    ''' update changes no row or more than one.
    ''' </summary>
    Public Shared Function ACTUALIZAR1(Cliente50 As JalviZa.ClienteDaqui11) As String
        Dim bacheca As String = "Vazio"

        ' UCase makes "novo" and "Novo" count as the marker for a new client as well.
        If UCase(Cliente50.Codigo_Cliente) = "NOVO" Then
            bacheca = ADICIONAR(Cliente50)
        Else
            Dim Resultado As Boolean = ACTUALIZAR_INTERNO(Cliente50)
            If Resultado = True Then
                bacheca = Cliente50.Codigo_Cliente
            Else
                bacheca = "Vazio"
            End If
        End If

        Return bacheca
    End Function

    ''' <summary>
    ''' Joins the client row to its category, country, province and municipality through equality
    ''' conditions in the WHERE clause. A client whose code in any of these has no matching row in
    ''' its lookup table is not found. The single parameter is the client code.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(CodigoCliente50 As String) As JalviZa.ClienteDaqui11

        Dim ConexaoComBaseDeDados As New OleDb.OleDbConnection
        Dim ComandoDeDados As New OleDb.OleDbCommand

        ConexaoComBaseDeDados.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ConexaoComBaseDeDados.Open()

        Dim DadosRetornados As OleDb.OleDbDataReader

        Dim CamposADeclarar1, CamposADeclarar2, CamposADeclarar3, CamposADeclarar4, CamposADeclarar5, CamposADeclarar6,
            CamposADeclarar7, CamposADeclarar8, CamposADeclarar9, CamposADeclarar10 As String
        Dim CampoCodigoCategoria, CampoCodigoProvincia, CampoCodigoMunicipio, CampoCodigoPais, CamposDeCondicao, CamposDeCondicao1,
            TabelasAIntervir, TabelasAIntervir1, OutroCampo As String

        CamposADeclarar1 = "E.CodigoCliente, E.Designacao, E.CodigoCategoriaCliente,"
        CamposADeclarar2 = " E.Endereco, E.Telefone1, E.Telefone2, E.Email,"
        CamposADeclarar3 = " E.Site, E.Contribuinte, E.Comentario, E.Excluido,"
        CamposADeclarar4 = " E.CodigoDeContas, E.NomeCidade, E.CodigoPostal, E.NumeroDoFax,"
        CamposADeclarar5 = " E.IdAutoFacturacao, E.EnderecoDeExpedicao, E.EnderecoDeFacturacao, E.CodigoProvincia,"
        CamposADeclarar6 = " E.CodigoMunicipio, E.CodigoPais, E.NomeDaRua, E.NumeroDaPorta,"
        CamposADeclarar7 = " E.NomeDeContactoNaEmpresa, E.LimiteDeCredito, E.CompanyName, E.EnderecoPadraoXML,"
        CamposADeclarar8 = " E.NumeroComprasDeProduto, E.NumeroComprasDeServicos, E.VolumeDeCompras, E.DataDaPrimeiraCompra,"
        ' The category name C.Designacao is selected after the 35 client columns, and the country,
        ' province and municipality names follow it. They are read by position because all four
        ' columns are named Designacao.
        CamposADeclarar9 = " E.DataDaUltimaCompra, E.SaldoContacorrente, E.CanalDeNotificacao, E.DataRegisto, C.Designacao,"
        CamposADeclarar10 = "P.Designacao, V.Designacao, M.Designacao"

        'Codigos
        CampoCodigoCategoria = "E.CodigoCategoriaCliente = C.CodigoCategoriaCliente"
        CampoCodigoProvincia = " AND E.CodigoProvincia = V.CodigoProvincia"
        CampoCodigoMunicipio = " AND E.CodigoMunicipio = M.CodigoMunicipio"
        CampoCodigoPais = " AND E.CodigoPais = P.CodigoPais"

        CamposDeCondicao1 = CampoCodigoCategoria & CampoCodigoProvincia & CampoCodigoMunicipio & CampoCodigoPais

        CamposDeCondicao = " WHERE " & CamposDeCondicao1
        ' The client-code filter comes after the four join conditions. It holds the only
        ' placeholder in the query.
        OutroCampo = " and E.CodigoCliente = ?"

        Dim Condicao As String = CamposDeCondicao & OutroCampo

        TabelasAIntervir = "tb01Clientes as E, tb01CategoriaClientes as C, Tb00Paises as P, Tb00Provincias as V, Tb00Municipios as M"

        Dim CamposASeleccionar As String = CamposADeclarar1 & CamposADeclarar2 & CamposADeclarar3 & CamposADeclarar4 &
            CamposADeclarar5 & CamposADeclarar6 & CamposADeclarar7 & CamposADeclarar8 & CamposADeclarar9 & CamposADeclarar10

        TabelasAIntervir1 = "SELECT " & CamposASeleccionar & " FROM " & TabelasAIntervir & Condicao & ""

        ADICIONAR_PARAMETRO(ComandoDeDados, CodigoCliente50)

        ' The query text is taken from TabelasAIntervir1, which holds the complete SELECT, not a
        ' table list.
        ComandoDeDados.CommandText = "" & TabelasAIntervir1 & ""
        ComandoDeDados.CommandType = CommandType.Text
        ComandoDeDados.Connection = ConexaoComBaseDeDados
        Try
        DadosRetornados = ComandoDeDados.ExecuteReader
        ' The result of Read is not checked, so a matching row must exist. Without one, the column
        ' reads below fail with an exception instead of returning Nothing.
        DadosRetornados.Read()

        Dim ClienteComInformacao As New JalviZa.ClienteDaqui11

        ' The ordinals follow the SELECT order: 0 to 34 are client columns, 35 is the category
        ' name, 36 the country, 37 the province and 38 the municipality. GetString requires each
        ' column to be a non-null text value.
        ClienteComInformacao.Codigo_Cliente = DadosRetornados.GetString(0)
        ClienteComInformacao.Nome_Cliente = DadosRetornados.GetString(1)
        ClienteComInformacao.Codigo_Categoria = DadosRetornados.GetString(2)
        ClienteComInformacao.Endereco = DadosRetornados.GetString(3)
        ClienteComInformacao.Telefone1 = DadosRetornados.GetString(4)
        ClienteComInformacao.Telefone2 = DadosRetornados.GetString(5)
        ClienteComInformacao.Email = DadosRetornados.GetString(6)
        ClienteComInformacao.Site = DadosRetornados.GetString(7)
        ClienteComInformacao.NIF = DadosRetornados.GetString(8)
        ClienteComInformacao.Comentario = DadosRetornados.GetString(9)
        ClienteComInformacao.FoiExcluido = DadosRetornados.GetBoolean(10)
        ClienteComInformacao.CodigoDeConta = DadosRetornados.GetString(11)
        ClienteComInformacao.NomeCidade = DadosRetornados.GetString(12)
        ClienteComInformacao.CodigoPostal = DadosRetornados.GetString(13)
        ClienteComInformacao.FAX = DadosRetornados.GetString(14)
        ClienteComInformacao.IdAutofacturacao = DadosRetornados.GetString(15)
        ClienteComInformacao.EnderecoDeExpedicao = DadosRetornados.GetString(16)
        ClienteComInformacao.EnderecoDeFacturacao = DadosRetornados.GetString(17)
        ClienteComInformacao.CodigoProvincia = DadosRetornados.GetString(18)
        ClienteComInformacao.CodigoMunicipio = DadosRetornados.GetString(19)
        ClienteComInformacao.CodigoPais = DadosRetornados.GetString(20)
        ClienteComInformacao.NomeRua = DadosRetornados.GetString(21)
        ClienteComInformacao.NumeroPorta = DadosRetornados.GetString(22)
        ClienteComInformacao.NomeDeContactoNaEmpresa = DadosRetornados.GetString(23)
        ' From here on, some columns are read through the untyped indexer, and their values reach
        ' the String properties by implicit conversion.
        ClienteComInformacao.LimiteDeCredito = DadosRetornados(24)
        ClienteComInformacao.CompanyName = DadosRetornados(25)
        Dim CampoEnderecoPadraoXML As String = DadosRetornados.GetString(26)
        ClienteComInformacao.EnderecoPadraoXML = CampoEnderecoPadraoXML
        ClienteComInformacao.NumeroComprasDeProduto = DadosRetornados(27)
        ClienteComInformacao.NumeroComprasDeServicos = DadosRetornados(28)
        ClienteComInformacao.VolumeDeCompras = DadosRetornados(29)
        ClienteComInformacao.DataDaPrimeiraCompra = DadosRetornados(30)
        ClienteComInformacao.DataDaUltimaCompra = DadosRetornados(31)
        ClienteComInformacao.SaldoContacorrente = DadosRetornados(32)
        ClienteComInformacao.CanalDeNotificacao = DadosRetornados(33)
        ClienteComInformacao.DataRegisto = DadosRetornados(34)
        ClienteComInformacao.Estado = "Normal"

        ' These four names come from the joined tables, so after loading NomeMunicipio holds the
        ' municipality name, not the client's NomeCidade value.
        ClienteComInformacao.NomeCategoria = DadosRetornados.GetString(35)
        ClienteComInformacao.NomePais = DadosRetornados.GetString(36)
        ClienteComInformacao.NomeProvincia = DadosRetornados.GetString(37)
        ClienteComInformacao.NomeMunicipio = DadosRetornados.GetString(38)

        Return ClienteComInformacao
        Finally
            ' The Finally closes the connection after the return value has been built, and also
            ' when a read throws.
            ConexaoComBaseDeDados.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads every CodigoCliente with no condition, then builds each client with
    ''' BUSCAR_UM_CLIENTE_POR_CODIGO. That means one extra query and one extra connection per
    ''' client, opened while this reader's connection is still open.
    ''' </summary>
    Public Shared Function LISTAR_CLINTES() As List(Of ClienteDaqui11)
        Dim ConexaoComBaseDeDados As New OleDb.OleDbConnection
        Dim ComandoDeDados As New OleDb.OleDbCommand

        ConexaoComBaseDeDados.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        ConexaoComBaseDeDados.Open()

        Dim DadosRetornados As OleDb.OleDbDataReader
        Dim TabelasAIntervir As String
        Dim CamposADeclarar1 As String

        Dim CamposDeCondicao1, CamposDeCondicao As String

        CamposDeCondicao1 = ""
        CamposDeCondicao = CamposDeCondicao1

        TabelasAIntervir = "tb01Clientes as E, tb01CategoriaClientes as C"

        CamposADeclarar1 = "SELECT CodigoCliente FROM tb01Clientes" & CamposDeCondicao & ""

        ComandoDeDados.CommandText = "" & CamposADeclarar1 & ""
        ComandoDeDados.CommandType = CommandType.Text
        ComandoDeDados.Connection = ConexaoComBaseDeDados
        DadosRetornados = ComandoDeDados.ExecuteReader

        Dim ListaDeClientes As New List(Of JalviZa.ClienteDaqui11)

        Dim Cliente50 As JalviZa.ClienteDaqui11

        Try
        ' If the lookup fails for any code, for example because a join does not match, the
        ' exception ends the loop. The Finally still closes this connection, and no list is
        ' returned.
        Do While DadosRetornados.Read
            Cliente50 = New JalviZa.ClienteDaqui11
            ' The untyped reader value is passed to the String parameter by implicit conversion.
            Cliente50 = JalviZa.ClienteDaqui11.BUSCAR_UM_CLIENTE_POR_CODIGO(DadosRetornados(0))
            ListaDeClientes.Add(Cliente50)
        Loop
        Finally
            ConexaoComBaseDeDados.Close()
        End Try

        Return ListaDeClientes
    End Function

End Class
