''' <summary>
''' Stores one customer record, mostly as text, and reads and writes it in table tb01Clientes
''' through OleDb with shared methods. Each database method opens its own connection, from a passed
''' connection string or from Navegacao.BUSCAR_STRING_DE_CONEXAO, and closes it before returning.
''' ADICIONAR inserts a customer when Codigo_Cliente is "NOVO" and otherwise updates the row with
''' that code. BUSCAR_UM_CLIENTE_POR_CODIGO builds a full instance, adding category, country,
''' province and municipality names through joins, and LISTAR_CLINTES calls it once for each listed
''' code. Other methods flag a customer as excluded, list names, find a code by name, and after a
''' sale update purchase statistics before recording a financial movement through
''' MovimentoDoCliente.
''' </summary>
Public Class ClienteDaqui
    Public Property Codigo_Cliente As String
    Public Property Nome_Cliente As String
    Public Property Codigo_Categoria As String
    Public Property NomeCategoria As String
    Public Property NomePais As String
    Public Property CodigoPais As String
    Public Property CodigoProvincia As String
    Public Property NomeProvincia As String
    Public Property CodigoMunicipio As String
    Public Property NomeMunicipio As String
    Public Property CodigoCidade As String
    Public Property Endereco As String
    Public Property Telefone1 As String
    Public Property Telefone2 As String
    Public Property Email As String
    Public Property Site As String
    Public Property NIF As String
    Public Property Comentario As String
    Public Property CodigoDeConta As String
    Public Property NomeCidade As String
    Public Property CodigoPostal As String
    Public Property FAX As String
    Public Property IdAutofacturacao As String
    Public Property EnderecoDeExpedicao As String
    Public Property EnderecoDeFacturacao As String
    Public Property NomeRua As String
    Public Property NumeroPorta As String
    Public Property NomeDeContactoNaEmpresa As String
    Public Property LimiteDeCredito As String
    Public Property CompanyName As String
    Public Property FoiExcluido As String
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
    Public Property Estado As String
    Public Property FoiValidado As Boolean
    Public Property TipoContabilidade As String
    ''' <summary>
    ''' The text "NOVO", in any letter case, selects the insert branch, and any other code,
    ''' including Nothing, selects the update branch. The result is the new code after an insert,
    ''' the existing code after an update that changed exactly one row, or "Vazio" otherwise.
    ''' </summary>
    Public Shared Function ADICIONAR(ByVal StringDeConexao50 As String, ByVal Cliente50 As ClienteDaqui) As String
        ' "Vazio" is the result callers get when no customer was saved.
        Dim CodigoDoClienteGerado As String = "Vazio"
        If UCase(Cliente50.Codigo_Cliente) = "NOVO" Then
            Dim XmlDefault As Boolean = False
            Dim NumeroComprasVazias As Double = 0
            Dim redDate As Date = Now.Date
            Dim Cnn99 = New OleDb.OleDbConnection
            Dim Cmd99 = New OleDb.OleDbCommand
            'ABRIR CONEXAO
            Cnn99.ConnectionString = StringDeConexao50
            Cnn99.Open()
            Dim rd As OleDb.OleDbDataReader
            ' The same number fills the Numeracao column and becomes the numeric part of the new
            ' customer code.
            Dim NovaNumeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(StringDeConexao50, "tb01Clientes", "Numeracao")
            ' The helper receives the length 7, and its result is placed after the "AAM" prefix to
            ' form CodigoCliente.
            Dim CodigoDeTresDigitos As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovaNumeracao, 7)
            CodigoDoClienteGerado = "AAM" & CodigoDeTresDigitos
            ' These 39 column names pair one by one, in order, with the 39 values that Parte09
            ' through Parte16 build. Adding or moving a column means changing both lists.
            Dim Parte01 As String = "Numeracao, CodigoCliente, Designacao, CodigoCategoriaCliente,"
            Dim Parte02 As String = "Endereco, Telefone1, Telefone2, Email,"
            Dim Parte03 As String = "Site, Contribuinte, Comentario, Excluido,"
            Dim Parte04 As String = "CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax,"
            Dim Parte05 As String = "IdAutoFacturacao, EnderecoDeExpedicao, EnderecoDeFacturacao, CodigoProvincia,"
            Dim Parte06 As String = "CodigoMunicipio, CodigoPais, NomeDaRua, NumeroDaPorta,"
            Dim Parte07 As String = "NomeDeContactoNaEmpresa, LimiteDeCredito, CompanyName, EnderecoPadraoXML,"
            Dim Parte08 As String = "NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras, DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao, DataRegisto, GeneroDoCliente, TipoDeContabilidade, FoiValidadoAGT"
            ' Numeracao and the generated code go into the statement as literals, so the first "?"
            ' placeholder belongs to Designacao.
            Dim Parte09 As String = NovaNumeracao & ", '" & CodigoDoClienteGerado & "', ?, ?,"
            Dim Parte10 As String = "?, ?, ?, ?,"
            ' The literal written into the Excluido column is XmlDefault, which is False, so every
            ' new customer starts out not excluded.
            Dim Parte11 As String = "?, ?, ?, " & XmlDefault & ","
            Dim Parte12 As String = "?, ?, ?, ?,"
            Dim Parte13 As String = "?, ?, ?, ?,"
            Dim Parte14 As String = "?, ?, ?, ?,"
            Dim Parte15 As String = "?, ?, ?, ?,"
            ' A new customer starts with zero purchase counts, a zero volume and balance, and
            ' today's date as first purchase, last purchase and registration date. FoiValidado
            ' goes in as the text True or False. Only 3 of these 11 values are placeholders, which
            ' brings the statement's total to 28.
            Dim Parte16 As String = "0, 0, '" & NumeroComprasVazias & "', '" & redDate & "', '" & redDate & "', '" & NumeroComprasVazias & "', ?, '" & redDate & "', ?, ?, " & Cliente50.FoiValidado & ""
            Dim ComandoSQL1 As String = Parte01 & Parte02 & Parte03 & Parte04 & Parte05 & Parte06 & Parte07 & Parte08
            Dim ComandoSQL2 As String = Parte09 & Parte10 & Parte11 & Parte12 & Parte13 & Parte14 & Parte15 & Parte16
            Dim ComandoSQL As String = "INSERT INTO tb01Clientes (" & ComandoSQL1 & ") VALUES (" & ComandoSQL2 & ")"
            Cmd99.CommandText = ComandoSQL
            Cmd99.CommandType = CommandType.Text
            Cmd99.Connection = Cnn99
            ' OleDb binds "?" by position and ignores the name, so these 28 values must follow the
            ' placeholder order exactly. Nome_Cliente fills Designacao, NomeDeContactoNaEmpresa
            ' and CompanyName. EnderecoDeFacturacao fills both its own column and
            ' EnderecoPadraoXML. NomeMunicipio fills the NomeCidade column.
            For Each Valor As String In New String() {Cliente50.Nome_Cliente, Cliente50.Codigo_Categoria, Cliente50.Endereco, Cliente50.Telefone1, Cliente50.Telefone2, Cliente50.Email, Cliente50.Site, Cliente50.NIF, Cliente50.Comentario, Cliente50.CodigoDeConta, Cliente50.NomeMunicipio, Cliente50.CodigoPostal, Cliente50.FAX, Cliente50.IdAutofacturacao, Cliente50.EnderecoDeExpedicao, Cliente50.EnderecoDeFacturacao, Cliente50.CodigoProvincia, Cliente50.CodigoMunicipio, Cliente50.CodigoPais, Cliente50.NomeRua, Cliente50.NumeroPorta, Cliente50.Nome_Cliente, Cliente50.LimiteDeCredito, Cliente50.Nome_Cliente, Cliente50.EnderecoDeFacturacao, Cliente50.CanalDeNotificacao, Cliente50.GeneroDoCliente, Cliente50.TipoContabilidade}
                ' A property left as Nothing is stored as an empty string, not as a null.
                Cmd99.Parameters.AddWithValue("?", If(Valor, ""))
            Next
            ' Executar o comando
            rd = Cmd99.ExecuteReader()
            ' FECHAR A CONEXAO
            Cnn99.Close()
            Return CodigoDoClienteGerado
            '///////////////// ESTE E O METODO EDITAR CLIENTE //////////////////
        Else
            Dim Cnn99 = New OleDb.OleDbConnection
            Dim Cmd99 = New OleDb.OleDbCommand
            'ABRIR CONEXAO
            Cnn99.ConnectionString = StringDeConexao50
            Cnn99.Open()
            Dim rd As OleDb.OleDbDataReader
            'montar comando
            Dim Parte01 As String = "Designacao = ?, CodigoCategoriaCliente = ?,"
            Dim Parte02 As String = "Endereco = ?, Telefone1 = ?, Telefone2 = ?,"
            Dim Parte03 As String = "Email = ?, Site = ?, Contribuinte = ?,"
            Dim Parte031 As String = "Comentario = ?, CodigoDeContas = ?,"
            Dim Parte04 As String = "NomeCidade = ?, CodigoPostal = ?,"
            Dim Parte05 As String = "NumeroDoFax = ?, IdAutoFacturacao = ?,"
            Dim Parte06 As String = "EnderecoDeExpedicao = ?, EnderecoDeFacturacao = ?,"
            Dim Parte07 As String = "CodigoProvincia = ?, CodigoMunicipio = ?, CodigoPais = ?,"
            Dim Parte08 As String = "NomeDaRua = ?, NumeroDaPorta = ?,"
            Dim Parte09 As String = "NomeDeContactoNaEmpresa = ?, LimiteDeCredito = ?, CompanyName = ?, CanalDeNotificacao = ?, GeneroDoCliente = ?, TipoDeContabilidade = ?"
            Dim ComandoSQL1 As String = Parte01 & Parte02 & Parte03 & Parte031 & Parte04 & Parte05 & Parte06 & Parte07 & Parte08 & Parte09
            Dim ComandoSQL3 As String = "CodigoCliente = ?"
            'adicionar
            Dim ComandoSQL As String = "UPDATE tb01Clientes SET " & ComandoSQL1 & " WHERE " & ComandoSQL3 & ""
            Cmd99.CommandText = ComandoSQL
            Cmd99.CommandType = CommandType.Text
            Cmd99.Connection = Cnn99
            ' This array matches the insert list up to CompanyName, then drops the
            ' EnderecoPadraoXML value. Codigo_Cliente comes last because it fills the WHERE
            ' placeholder.
            For Each Valor As String In New String() {Cliente50.Nome_Cliente, Cliente50.Codigo_Categoria, Cliente50.Endereco, Cliente50.Telefone1, Cliente50.Telefone2, Cliente50.Email, Cliente50.Site, Cliente50.NIF, Cliente50.Comentario, Cliente50.CodigoDeConta, Cliente50.NomeMunicipio, Cliente50.CodigoPostal, Cliente50.FAX, Cliente50.IdAutofacturacao, Cliente50.EnderecoDeExpedicao, Cliente50.EnderecoDeFacturacao, Cliente50.CodigoProvincia, Cliente50.CodigoMunicipio, Cliente50.CodigoPais, Cliente50.NomeRua, Cliente50.NumeroPorta, Cliente50.Nome_Cliente, Cliente50.LimiteDeCredito, Cliente50.Nome_Cliente, Cliente50.CanalDeNotificacao, Cliente50.GeneroDoCliente, Cliente50.TipoContabilidade, Cliente50.Codigo_Cliente}
                Cmd99.Parameters.AddWithValue("?", If(Valor, ""))
            Next
            ' Executar o comando
            rd = Cmd99.ExecuteReader()
            ' RecordsAffected reports how many rows the UPDATE changed, which lets the code tell a
            ' matched code from an unknown one.
            Dim Resposta99 As Integer = rd.RecordsAffected
            ' FECHAR A CONEXAO
            Cnn99.Close()
            ' Only exactly one changed row counts as success. Zero rows (an unknown code) or two
            ' or more rows with the same code both give "Vazio".
            If Resposta99 = 1 Then
                CodigoDoClienteGerado = Cliente50.Codigo_Cliente
            Else
                CodigoDoClienteGerado = "Vazio"
            End If
            Return CodigoDoClienteGerado
        End If
    End Function
    ''' <summary>
    ''' Returns Nothing when no row matches. The Finally block closes the connection on every path,
    ''' including the early Return Nothing.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(ByVal StringDeConexao50 As String, ByVal CodigoCliente50 As String) As ClienteDaqui
        Dim Cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim Rd1 As OleDb.OleDbDataReader
        'ABRIR CONEXAO
        Cnn.ConnectionString = StringDeConexao50
        Cnn.Open()
        Try
        'Abrir a linha de comando
        Dim Dados01 As String = "E.CodigoCliente, E.Designacao, E.CodigoCategoriaCliente,"
        Dim Dados02 As String = " E.Endereco, E.Telefone1, E.Telefone2, E.Email,"
        Dim Dados034 As String = " E.Site, E.Contribuinte, E.Comentario, E.Excluido,"
        Dim Dados035 As String = " E.CodigoDeContas, E.NomeCidade, E.CodigoPostal, E.NumeroDoFax,"
        Dim Dados036 As String = " E.IdAutoFacturacao, E.EnderecoDeExpedicao, E.EnderecoDeFacturacao, E.CodigoProvincia,"
        Dim Dados037 As String = " E.CodigoMunicipio, E.CodigoPais, E.NomeDaRua, E.NumeroDaPorta,"
        Dim Dados038 As String = " E.NomeDeContactoNaEmpresa, E.LimiteDeCredito, E.CompanyName, E.EnderecoPadraoXML,"
        Dim Dados039 As String = " E.NumeroComprasDeProduto, E.NumeroComprasDeServicos, E.VolumeDeCompras, E.DataDaPrimeiraCompra,"
        Dim Dados04 As String = " E.DataDaUltimaCompra, E.SaldoContacorrente, E.CanalDeNotificacao, E.DataRegisto, E.GeneroDoCliente, E.TipoDeContabilidade, E.FoiValidadoAGT, C.Designacao,"
        'From
        Dim Origem01 As String = "tb01Clientes as E, tb01CategoriaClientes as C, Tb00Paises as P, Tb00Provincias as V, Tb00Municipios as M"
        'Where 
        Dim Where01 As String = " WHERE "
        Dim Condicao01 As String = "E.CodigoCategoriaCliente = C.CodigoCategoriaCliente"
        Dim Condicao02 As String = " AND E.CodigoProvincia = V.CodigoProvincia"
        Dim Condicao03 As String = " AND E.CodigoMunicipio = M.CodigoMunicipio"
        Dim Condicao04 As String = " AND E.CodigoPais = P.CodigoPais"
        Dim Condicoes As String = Condicao01 & Condicao02 & Condicao03 & Condicao04
        Dim Condicao06 As String = " and E.CodigoCliente = ?"
        'Escolher os Dados a serem Mostrados
        Dim Dados As String = Dados01 & Dados02 & Dados034 & Dados035 & Dados036 & Dados037 & Dados038 & Dados039 & Dados04 & "P.Designacao, V.Designacao, M.Designacao"
        Dim ComandoSQL As String = "SELECT " & Dados & " FROM " & Origem01 & Where01 & Condicoes & Condicao06 & ""
        'Executar a ordem SQL
        Cmd.CommandText = ComandoSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoCliente50, ""))
        'Ler os dados que vem da tabela
        Rd1 = Cmd.ExecuteReader()
        ' A code with no row gives Nothing. So does a customer whose category, province,
        ' municipality or country code has no match, because all four joins must hold.
        If Not Rd1.Read() Then Return Nothing
        Dim Cliente50 As New ClienteDaqui
        ' GetString throws on a DBNull value, so a null in any column read this way makes the
        ' whole lookup throw.
        Cliente50.Codigo_Cliente = Rd1.GetString(0)
        Cliente50.Nome_Cliente = Rd1.GetString(1)
        Cliente50.Codigo_Categoria = Rd1.GetString(2)

        Cliente50.Endereco = Rd1.GetString(3)
        Cliente50.Telefone1 = Rd1.GetString(4)
        Cliente50.Telefone2 = Rd1.GetString(5)
        Cliente50.Email = Rd1.GetString(6)
        Cliente50.Site = Rd1.GetString(7)
        Cliente50.NIF = Rd1.GetString(8)
        Cliente50.Comentario = Rd1.GetString(9)
        ' The Boolean is stored in the String property as the text "True" or "False".
        Cliente50.FoiExcluido = Rd1.GetBoolean(10)
        Cliente50.CodigoDeConta = Rd1.GetString(11)
        Cliente50.NomeCidade = Rd1.GetString(12)
        Cliente50.CodigoPostal = Rd1.GetString(13)
        Cliente50.FAX = Rd1.GetString(14)
        Cliente50.IdAutofacturacao = Rd1.GetString(15)
        Cliente50.EnderecoDeExpedicao = Rd1.GetString(16)
        Cliente50.EnderecoDeFacturacao = Rd1.GetString(17)
        Cliente50.CodigoProvincia = Rd1.GetString(18)
        Cliente50.CodigoMunicipio = Rd1.GetString(19)
        Cliente50.CodigoPais = Rd1.GetString(20)
        Cliente50.NomeRua = Rd1.GetString(21)
        Cliente50.NumeroPorta = Rd1.GetString(22)
        Cliente50.NomeDeContactoNaEmpresa = Rd1.GetString(23)
        ' Indexed reads return Object and are converted to String, so numbers and dates arrive as
        ' text formatted for the current culture.
        Cliente50.LimiteDeCredito = Rd1(24)
        Cliente50.CompanyName = Rd1(25)
        Cliente50.EnderecoPadraoXML = Rd1.GetString(26)
        Cliente50.NumeroComprasDeProduto = Rd1(27)
        Cliente50.NumeroComprasDeServicos = Rd1(28)
        Cliente50.VolumeDeCompras = Rd1(29)
        Cliente50.DataDaPrimeiraCompra = Rd1(30)
        Cliente50.DataDaUltimaCompra = Rd1(31)
        Cliente50.SaldoContacorrente = Rd1(32)
        Cliente50.CanalDeNotificacao = Rd1(33)
        Cliente50.DataRegisto = Rd1(34)
        Cliente50.GeneroDoCliente = Rd1(35)
        ' A null TipoDeContabilidade becomes "O".
        Cliente50.TipoContabilidade = If(IsDBNull(Rd1("TipoDeContabilidade")), "O", Rd1("TipoDeContabilidade").ToString)
        ' A null FoiValidadoAGT becomes False. Otherwise the column's text, "True" or "False", is
        ' converted back to Boolean.
        Cliente50.FoiValidado = If(IsDBNull(Rd1("FoiValidadoAGT")), False, Rd1("FoiValidadoAGT").ToString)
        ' Estado is not read from the table. Every loaded customer gets "Normal".
        Cliente50.Estado = "Normal"
        ' Ordinals 38–41 hold the names from the joined category, country, province and
        ' municipality tables.
        Cliente50.NomeCategoria = Rd1.GetString(38)
        Cliente50.NomePais = Rd1.GetString(39)
        Cliente50.NomeProvincia = Rd1.GetString(40)
        Cliente50.NomeMunicipio = Rd1.GetString(41)
        'Fechar Ligação
        Return Cliente50
        Finally
            Cnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns customers whose code is not '0' and whose Designacao is not 'Consumidor Final', with
    ''' no filter on Excluido. The order is whatever the database returns, since there is no ORDER
    ''' BY.
    ''' </summary>
    Public Shared Function LISTAR_CLINTES(ByVal StringDeConexao50 As String) As List(Of ClienteDaqui)
        Dim Cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim Rd1 As OleDb.OleDbDataReader
        'ABRIR CONEXAO
        Cnn.ConnectionString = StringDeConexao50
        Cnn.Open()
        Try
        'From
        Dim Origem01 As String = "tb01Clientes as E, tb01CategoriaClientes as C"
        'Where 
        Dim Where01 As String = " WHERE CodigoCliente <>'0' and Designacao <>'Consumidor Final'"
        ' Only the codes are read here, and each full record comes from
        ' BUSCAR_UM_CLIENTE_POR_CODIGO.
        Dim ComandoSQL As String = "SELECT CodigoCliente FROM tb01Clientes" & Where01 & ""
        'Executar a ordem SQL
        Cmd.CommandText = ComandoSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        'Ler os dados que vem da tabela
        Rd1 = Cmd.ExecuteReader()
        Dim Lista As New List(Of ClienteDaqui)
        While Rd1.Read
            Dim Cliente50 As New ClienteDaqui
            ' Each customer is loaded through a separate query on its own connection while this
            ' reader stays open. A customer whose category or territory has no match is left out;
            ' one that fails to load aborts the whole list.
            Cliente50 = BUSCAR_UM_CLIENTE_POR_CODIGO(StringDeConexao50, Rd1(0))
            If Cliente50 IsNot Nothing Then Lista.Add(Cliente50)
        End While
        'Fechar Ligação
        Return Lista
        Finally
            Cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Flags the customer as excluded instead of deleting the row, which is why LISTAR_NOMES no
    ''' longer lists them. Returns True only when exactly one row changed, so an unknown code or a
    ''' duplicated code returns False.
    ''' </summary>
    Public Shared Function EXCLUIR_ESTE_CLIENTE_PARA_RECICLAGEM(ByVal st50 As String, ByVal IdCliente50 As String) As Boolean
        Dim Cnn = New OleDb.OleDbConnection
        Dim Cmd = New OleDb.OleDbCommand
        'abrir ligacao
        Cnn.ConnectionString = st50
        Cnn.Open()
        Dim rd As OleDb.OleDbDataReader
        'montar comando
        Dim Parte01 As String = "Excluido = True"
        Dim Parte03 As String = "CodigoCliente = ?"
        Dim ComandoSQL As String = "UPDATE tb01Clientes SET " & Parte01 & " WHERE " & Parte03 & ""
        Cmd.CommandText = ComandoSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(IdCliente50, ""))
        ' Executar o comando
        rd = Cmd.ExecuteReader()
        Dim Resposta99 As Integer = rd.RecordsAffected
        ' FECHAR A CONEXAO
        Cnn.Close()
        If Resposta99 = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Joins the three parts with ", ". For example, ("Cidade", "Rua 1", "7") gives "Cidade, Rua 1,
    ''' 7". A part passed as Nothing leaves an empty slot, such as ", Rua 1, 7".
    ''' </summary>
    Public Shared Function CRIAR_ENDERECO_COMPLETO(ByVal Cidade50 As String, ByVal Rua50 As String, ByVal NumeroPorta50 As String) As String
        Return Cidade50 & ", " & Rua50 & ", " & NumeroPorta50
    End Function
    ''' <summary>
    ''' The argument is matched against Designacao, and the customer's code is returned. This method
    ''' uses the connection string from Navegacao, not one passed in. If several customers share the
    ''' name, the first row returned wins, and excluded customers can match. With no match, the
    ''' result is "Vazio".
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DO_CLIENTE_POR_NOME(ByVal CodigoCliente50 As String) As String
        Dim Cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim Rd1 As OleDb.OleDbDataReader
        'Variuave
        Dim DesignacaoEncontrada As String = "Vazio"
        'ABRIR CONEXAO
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Cnn.Open()
        'Abrir a linha de comando
        Dim ComandoSQL As String = "SELECT CodigoCliente FROM tb01Clientes WHERE Designacao = ?"
        'Executar a ordem SQL
        Cmd.CommandText = ComandoSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoCliente50, ""))
        'Ler os dados que vem da tabela
        Rd1 = Cmd.ExecuteReader()
        If Rd1.Read Then
            DesignacaoEncontrada = Rd1(0).ToString
        End If
        'Fechar Ligação
        Cnn.Close()
        Return DesignacaoEncontrada
    End Function
    ''' <summary>
    ''' Lists the Designacao of every customer not flagged as excluded, in the order the database
    ''' returns them. A null name makes GetString throw.
    ''' </summary>
    Public Shared Function LISTAR_NOMES(ByVal String_de_Conexao50 As String) As List(Of String)
        Dim Cnn = New OleDb.OleDbConnection
        Dim Cmd = New OleDb.OleDbCommand
        'ABRIR CONEXAO
        Cnn.ConnectionString = String_de_Conexao50
        Cnn.Open()
        Cmd.CommandText = "SELECT Designacao FROM tb01Clientes where Excluido = False"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Dim rd1 As OleDb.OleDbDataReader = Cmd.ExecuteReader()
        Dim LISTA As New List(Of String)
        While rd1.Read
            LISTA.Add(rd1.GetString(0))
        End While
        ' FECHAR A CONEXAO
        Cnn.Close()
        Return LISTA
    End Function
    ''' <summary>
    ''' One UPDATE changes the customer's counters, volume and dates. Only when that UPDATE changes
    ''' exactly one row is a movement recorded. The result is True in that case, whatever the
    ''' movement call returns. ValorAdiantamento50 is used only in the movement.
    ''' </summary>
    Public Shared Function ACTUALIZAESTATISTICA_e_REGISTAR_MOVIMENTO_DEPOIS_DA_VENDA(ByVal IdCliente50 As String, ByVal ValorDaFactura80 As Double, ByVal ValorAdiantamento50 As Double, Data50 As Date, ByVal EhPrimeiraCompra50 As Boolean, ByVal Tipo_S_Servico_ou_V_Venda50 As String, ByVal Usuario50 As String, ByVal IdTipoDoc50 As String, ByVal IdVendaAGT50 As String, ByVal TipoMovimento50 As String) As Boolean
        Dim Cnn = New OleDb.OleDbConnection
        Dim Cmd = New OleDb.OleDbCommand
        'ABRIR CONEXAO
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Cnn.Open()
        Dim rd As OleDb.OleDbDataReader
        '1 - Data da ultima Compra Somar 
        Dim Data_Da_Ultimo_Compra40 As String = " DataDaUltimaCompra = '" & Data50 & "'"
        If EhPrimeiraCompra50 = True Then
            Data_Da_Ultimo_Compra40 = "DataDaPrimeiraCompra = '" & Data50 & "', DataDaUltimaCompra = '" & Data50 & "'"
        End If
        Dim SomaParaNumeroComprasDeProduto0 As Integer = 0
        Dim SomaParaNumeroComprasDeServicos0 As Integer = 0
        '2 -  numero de compras 
        If Tipo_S_Servico_ou_V_Venda50 = "V" Then
            SomaParaNumeroComprasDeProduto0 = 1
        ElseIf Tipo_S_Servico_ou_V_Venda50 = "S" Then
            SomaParaNumeroComprasDeServicos0 = 1
        Else
            MessageBox.Show("Não foi definido o tipo!  Deve ser um caratere: S ou V")
        End If
        ' The three increment fragments end in commas and the date fragment does not, so the date
        ' fragment must stay last in ComandoSql1.
        Dim NumeroDeCliente0 As String = "NumeroComprasDeProduto = NumeroComprasDeProduto + " & SomaParaNumeroComprasDeProduto0 & ","
        Dim CompraDeServicos0 As String = "NumeroComprasDeServicos = NumeroComprasDeServicos + " & SomaParaNumeroComprasDeServicos0 & ","
        ' The invoice value is added to VolumeDeCompras. For example, 1500 builds "VolumeDeCompras
        ' = VolumeDeCompras + '1500',".
        Dim VolumeDeVendas0 As String = "VolumeDeCompras = VolumeDeCompras + '" & ValorDaFactura80 & "',"
        Dim DataDaUltimaCompra0 As String = Data_Da_Ultimo_Compra40 & ""
        Dim ComandoSql1 As String = NumeroDeCliente0 & CompraDeServicos0 & VolumeDeVendas0 & DataDaUltimaCompra0
        Dim CondicaoSQL1 As String = "CodigoCliente = ?"
        Dim ComandoSQL As String = "UPDATE tb01Clientes SET " & ComandoSql1 & " WHERE " & CondicaoSQL1 & ""
        Cmd.CommandText = ComandoSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(IdCliente50, ""))
        ' Executar o comando
        rd = Cmd.ExecuteReader()
        Dim Resposta99 As Integer = rd.RecordsAffected
        ' FECHAR A CONEXAO
        Cnn.Close()
        If Resposta99 = 1 Then
            '3 - Regitar Movimento
            Dim ObjMovimento As New Torvalor.EmpresaGERAL.MovimentoDoCliente(Navegacao.BUSCAR_STRING_DE_CONEXAO, "tb01Clientes")
            Dim Resulta80 As String = ObjMovimento.CRIAR_MOVIMENTO_FINANCEIRO_DO_CLIENTE88880(Navegacao.BUSCAR_STRING_DE_CONEXAO, IdCliente50, TipoMovimento50, IdTipoDoc50, IdVendaAGT50, ValorDaFactura80, ValorAdiantamento50, Usuario50)
            Return True
        Else
            Return False
        End If
    End Function
End Class
