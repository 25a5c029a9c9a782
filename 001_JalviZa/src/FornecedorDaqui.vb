' Reads and writes supplier rows of tb01Fornecedores over OleDb, using an object whose mostly
' string properties mirror the table's columns. ADICIONAR inserts when the code is "NOVO" and
' otherwise updates. Both paths bind values through the shared positional-parameter helper, so the
' order of arguments must match the order of the ? marks in the SQL text. The lookup by code joins
' the supplier with its category, country, province and municipality rows and fills the object by
' column position. The listing method collects codes and calls that lookup once per code. Each
' public method opens its own connection from the given connection string and closes it before
' returning normally.
Imports Torvalor
Imports Eldatix
Public Class FornecedorDaqui
    ''' <summary>
    ''' ADICIONAR compares this against "NOVO" without regard to case to choose between inserting a
    ''' new row and updating the row with this CodigoFornecedor.
    ''' </summary>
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
    ''' <summary>
    ''' Holds the text of a Boolean: the lookup assigns the Excluido column into this String, giving
    ''' "True" or "False".
    ''' </summary>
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
    ''' <summary>
    ''' The lookup always sets this to "Normal", and no other method here assigns it.
    ''' </summary>
    Public Property Estado As String
    Public Property FoiValidado As Boolean
    Public Property TipoContabilidade As String

    ''' <summary>
    ''' OleDb binds "?" markers by position, not by name, so each value is added in the order the
    ''' caller passes it. A Nothing value is stored as an empty string rather than as a null
    ''' parameter.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETROS(cmd As OleDb.OleDbCommand, ParamArray Valores() As String)
        For Each Valor As String In Valores
            cmd.Parameters.AddWithValue("?", If(Valor, ""))
        Next
    End Sub

    ''' <summary>
    ''' Returns the supplier code on success. On the update path it returns "Vazio" when the count
    ''' of affected rows is not exactly one; the insert path has no such check.
    ''' </summary>
    Public Shared Function ADICIONAR(StringDeConexao50 As String, Cliente50 As FornecedorDaqui) As String

        ' "Vazio" is the result value that signals that nothing was saved.
        Dim Saida As String = "Vazio"
        If UCase(Cliente50.Codigo_Cliente) = "NOVO" Then

            Dim FoiExcuid As Boolean = False
            Dim SaldoInicial As Double = 0.0
            Dim DataDaHoje As Date = Now.Date
            Dim Cn As New OleDb.OleDbConnection
            Dim cmd As New OleDb.OleDbCommand
            Cn.ConnectionString = StringDeConexao50
            Cn.Open()

            Dim rw As OleDb.OleDbDataReader
            'buscar nova numeracao
            Dim Nova_Numeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(StringDeConexao50, "tb01Fornecedores", "Numeracao")
            ' The new Numeracao value is formatted with a length argument of 7, and "AAM" is
            ' placed in front of it to build the new CodigoFornecedor.
            Dim Id As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Nova_Numeracao, 7)
            'Criar CODIGO
            Saida = "AAM" & Id
            'fazer inserçao
            Dim CAMPOS1 As String = "Numeracao, CodigoFornecedor, Designacao, CodigoCategoriaFornecedor,"
            Dim CAMPOS2 As String = "Endereco, Telefone1, Telefone2, Email,"
            Dim CAMPOS3 As String = "Site, Contribuinte, Comentario, Excluido,"
            Dim CAMPOS4 As String = "CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax,"
            Dim CAMPOS5 As String = "IdAutoFacturacao, EnderecoDeExpedicao, EnderecoDeFacturacao, CodigoProvincia,"
            Dim CAMPOS6 As String = "CodigoMunicipio, CodigoPais, NomeDaRua, NumeroDaPorta,"
            Dim CAMPOS7 As String = "NomeDeContactoNaEmpresa, LimiteDeCredito, CompanyName, EnderecoPadraoXML,"
            Dim CAMPOS8 As String = "NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras, DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao, DataRegisto, GeneroDoFornecedor, TipoDeContabilidade"


            ' Numeracao and the generated code are written straight into the SQL text, so they
            ' take no parameter. The "?" markers across all eight VALORES pieces total 28,
            ' matching the 28 values passed below.
            Dim VALORES1 As String = Nova_Numeracao & ", '" & Saida & "', ?, ?,"
            Dim VALORES2 As String = "?, ?, ?, ?,"
            ' Concatenating the Boolean writes the word False into the SQL, so a new supplier is
            ' never inserted as excluded.
            Dim VALORES3 As String = "?, ?, ?, " & FoiExcuid & ","
            Dim VALORES4 As String = "?, ?, ?, ?,"
            Dim VALORES5 As String = "?, ?, ?, ?,"
            Dim VALORES6 As String = "?, ?, ?, ?,"
            Dim VALORES7 As String = "?, ?, ?, ?,"
            ' Both purchase counters are literal zeros. The balance and volume take the text of
            ' SaldoInicial, and the three date columns take today's date, converted to text in the
            ' current culture and enclosed in quotes. Only the notification channel, gender and
            ' accounting type are bound as parameters.
            Dim VALORES8 As String = "0, 0, '" & SaldoInicial & "', '" & DataDaHoje & "', '" & DataDaHoje & "', '" & SaldoInicial & "', ?, '" & DataDaHoje & "', ?, ?"

            Dim CAMP As String = CAMPOS1 & CAMPOS2 & CAMPOS3 & CAMPOS4 & CAMPOS5 & CAMPOS6 & CAMPOS7 & CAMPOS8
            Dim VALO As String = VALORES1 & VALORES2 & VALORES3 & VALORES4 & VALORES5 & VALORES6 & VALORES7 & VALORES8
            Dim COMANDO As String = "INSERT INTO tb01Fornecedores (" & CAMP & ") VALUES (" & VALO & ")"
            cmd.CommandText = COMANDO
            cmd.CommandType = CommandType.Text
            cmd.Connection = Cn
            ' The order follows the column list. NomeCidade receives NomeMunicipio, both
            ' NomeDeContactoNaEmpresa and CompanyName receive Nome_Cliente, and EnderecoPadraoXML
            ' receives EnderecoDeFacturacao.
            ADICIONAR_PARAMETROS(cmd, Cliente50.Nome_Cliente, Cliente50.Codigo_Categoria,
                                 Cliente50.Endereco, Cliente50.Telefone1, Cliente50.Telefone2, Cliente50.Email,
                                 Cliente50.Site, Cliente50.NIF, Cliente50.Comentario,
                                 Cliente50.CodigoDeConta, Cliente50.NomeMunicipio, Cliente50.CodigoPostal, Cliente50.FAX,
                                 Cliente50.IdAutofacturacao, Cliente50.EnderecoDeExpedicao, Cliente50.EnderecoDeFacturacao, Cliente50.CodigoProvincia,
                                 Cliente50.CodigoMunicipio, Cliente50.CodigoPais, Cliente50.NomeRua, Cliente50.NumeroPorta,
                                 Cliente50.Nome_Cliente, Cliente50.LimiteDeCredito, Cliente50.Nome_Cliente, Cliente50.EnderecoDeFacturacao,
                                 Cliente50.CanalDeNotificacao, Cliente50.GeneroDoCliente, Cliente50.TipoContabilidade)
            'Fazer leitura
            rw = cmd.ExecuteReader

            ' ExecuteReader has already run the INSERT. The reader is never read, and closing the
            ' connection ends it.
            Cn.Close()
            Return Saida

        Else


            Dim Cn As New OleDb.OleDbConnection
            Dim cmd As New OleDb.OleDbCommand
            Cn.ConnectionString = StringDeConexao50
            Cn.Open()

            ' The SET list has 27 markers and the WHERE clause has one more. The 28 arguments
            ' below follow that order, ending with Codigo_Cliente for the WHERE. Excluido,
            ' Numeracao, the purchase totals and the dates are left unchanged.
            Dim CAMPOS1 As String = "Designacao = ?, CodigoCategoriaFornecedor = ?,"
            Dim CAMPOS2 As String = "Endereco = ?, Telefone1 = ?, Telefone2 = ?,"
            Dim CAMPOS3 As String = "Email = ?, Site = ?, Contribuinte = ?,"
            Dim CAMPOS4 As String = "Comentario = ?, CodigoDeContas = ?,"
            Dim CAMPOS5 As String = "NomeCidade = ?, CodigoPostal = ?,"
            Dim CAMPOS6 As String = "NumeroDoFax = ?, IdAutoFacturacao = ?,"
            Dim CAMPOS7 As String = "EnderecoDeExpedicao = ?, EnderecoDeFacturacao = ?,"
            Dim CAMPOS8 As String = "CodigoProvincia = ?, CodigoMunicipio = ?, CodigoPais = ?,"
            Dim CAMPOS9 As String = "NomeDaRua = ?, NumeroDaPorta = ?,"
            Dim CAMPOS10 As String = "NomeDeContactoNaEmpresa = ?, LimiteDeCredito = ?, CompanyName = ?, CanalDeNotificacao = ?, GeneroDoFornecedor = ?, TipoDeContabilidade = ?"


            Dim ACTUALIZACAO As String = CAMPOS1 & CAMPOS2 & CAMPOS3 & CAMPOS4 & CAMPOS5 & CAMPOS6 & CAMPOS7 & CAMPOS8 & CAMPOS9 & CAMPOS10
            Dim condicao As String = "CodigoFornecedor = ?"

            Dim COMANDO As String = "UPDATE tb01Fornecedores SET " & ACTUALIZACAO & " WHERE " & condicao & ""

            cmd.CommandText = COMANDO
            cmd.CommandType = CommandType.Text
            cmd.Connection = Cn
            ADICIONAR_PARAMETROS(cmd, Cliente50.Nome_Cliente, Cliente50.Codigo_Categoria,
                                 Cliente50.Endereco, Cliente50.Telefone1, Cliente50.Telefone2,
                                 Cliente50.Email, Cliente50.Site, Cliente50.NIF,
                                 Cliente50.Comentario, Cliente50.CodigoDeConta,
                                 Cliente50.NomeMunicipio, Cliente50.CodigoPostal,
                                 Cliente50.FAX, Cliente50.IdAutofacturacao,
                                 Cliente50.EnderecoDeExpedicao, Cliente50.EnderecoDeFacturacao,
                                 Cliente50.CodigoProvincia, Cliente50.CodigoMunicipio, Cliente50.CodigoPais,
                                 Cliente50.NomeRua, Cliente50.NumeroPorta,
                                 Cliente50.Nome_Cliente, Cliente50.LimiteDeCredito, Cliente50.Nome_Cliente, Cliente50.CanalDeNotificacao, Cliente50.GeneroDoCliente, Cliente50.TipoContabilidade,
                                 Cliente50.Codigo_Cliente)
            'Fazer leitura
            Dim rw = cmd.ExecuteReader

            ' RecordsAffected gives the number of rows the UPDATE changed. It is read before the
            ' connection is closed.
            Dim LINHAS_ACTUALIZADAS As Integer = rw.RecordsAffected

            Cn.Close()

            ' Zero rows (unknown code) and more than one row (duplicate codes) both yield "Vazio".
            If LINHAS_ACTUALIZADAS = 1 Then
                Saida = Cliente50.Codigo_Cliente
            Else
                Saida = "Vazio"
            End If

            Return Saida
        End If

    End Function

    ''' <summary>
    ''' The WHERE clause acts as an inner join. A supplier whose category, province, municipality or
    ''' country code has no matching row returns no record, even if the supplier row exists.
    ''' </summary>
    Public Shared Function BUSCAR_UM_FORNECEDOR_POR_CODIGO(StringDeConexao50 As String, CodigoFornecedor50 As String) As FornecedorDaqui

        Dim Cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = StringDeConexao50
        Cn.Open()

        Dim RW As OleDb.OleDbDataReader

        Dim CAMPOS1 As String = "E.CodigoFornecedor, E.Designacao, E.CodigoCategoriaFornecedor,"
        Dim CAMPOS2 As String = " E.Endereco, E.Telefone1, E.Telefone2, E.Email,"
        Dim CAMPOS3 As String = " E.Site, E.Contribuinte, E.Comentario, E.Excluido,"
        Dim CAMPOS4 As String = " E.CodigoDeContas, E.NomeCidade, E.CodigoPostal, E.NumeroDoFax,"
        Dim CAMPOS5 As String = " E.IdAutoFacturacao, E.EnderecoDeExpedicao, E.EnderecoDeFacturacao, E.CodigoProvincia,"
        Dim CAMPOS6 As String = " E.CodigoMunicipio, E.CodigoPais, E.NomeDaRua, E.NumeroDaPorta,"
        Dim CAMPOS7 As String = " E.NomeDeContactoNaEmpresa, E.LimiteDeCredito, E.CompanyName, E.EnderecoPadraoXML,"
        Dim CAMPOS8 As String = " E.NumeroComprasDeProduto, E.NumeroComprasDeServicos, E.VolumeDeCompras, E.DataDaPrimeiraCompra,"
        ' Columns 0 to 36 come from the supplier table. Column 37 is the category name, and 38, 39
        ' and 40 are the country, province and municipality names.
        Dim CAMPOS9 As String = " E.DataDaUltimaCompra, E.SaldoContacorrente, E.CanalDeNotificacao, E.DataRegisto, E.GeneroDoFornecedor, E.TipoDeContabilidade, C.Designacao,"
        Dim CAMPOS10 As String = "P.Designacao, V.Designacao, M.Designacao"

        Dim CAMPOS As String = CAMPOS1 & CAMPOS2 & CAMPOS3 & CAMPOS4 & CAMPOS5 & CAMPOS6 & CAMPOS7 & CAMPOS8 & CAMPOS9 & CAMPOS10

        Dim condicao1 As String = "E.CodigoCategoriaFornecedor = C.CodigoCategoriaFornecedor"
        Dim condicao2 As String = " AND E.CodigoProvincia = V.CodigoProvincia"
        Dim condicao3 As String = " AND E.CodigoMunicipio = M.CodigoMunicipio"
        Dim condicao4 As String = " AND E.CodigoPais = P.CodigoPais"

        Dim condicao As String = condicao1 & condicao2 & condicao3 & condicao4
        Dim condicao0 As String = " and E.CodigoFornecedor = ?"
        Dim COND As String = " WHERE " & condicao & condicao0 & ""
        Dim TABELAS As String = "tb01Fornecedores as E, tb01CategoriaFornecedores as C, Tb00Paises as P, Tb00Provincias as V, Tb00Municipios as M"
        Dim COMANDO As String = "SELECT " & CAMPOS & " FROM " & TABELAS & COND & ""
        cmd.CommandText = COMANDO
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn
        ADICIONAR_PARAMETROS(cmd, CodigoFornecedor50)
        'Fazer leitura
        RW = cmd.ExecuteReader

        Try
        ' The result of Read is not checked. When no row matches, the first column access throws,
        ' and the Finally block still closes the connection.
        RW.Read()

        Dim Cliente As New FornecedorDaqui

        ' GetString throws on a null value. Every column read this way must be non-null for the
        ' supplier to load.
        Cliente.Codigo_Cliente = RW.GetString(0)
        Cliente.Nome_Cliente = RW.GetString(1)
        Cliente.Codigo_Categoria = RW.GetString(2)
        Cliente.Endereco = RW.GetString(3)
        Cliente.Telefone1 = RW.GetString(4)
        Cliente.Telefone2 = RW.GetString(5)
        Cliente.Email = RW.GetString(6)
        Cliente.Site = RW.GetString(7)
        Cliente.NIF = RW.GetString(8)
        Cliente.Comentario = RW.GetString(9)
        Cliente.FoiExcluido = RW.GetBoolean(10)
        Cliente.CodigoDeConta = RW.GetString(11)
        Cliente.NomeCidade = RW.GetString(12)
        Cliente.CodigoPostal = RW.GetString(13)
        Cliente.FAX = RW.GetString(14)
        Cliente.IdAutofacturacao = RW.GetString(15)
        Cliente.EnderecoDeExpedicao = RW.GetString(16)
        Cliente.EnderecoDeFacturacao = RW.GetString(17)
        Cliente.CodigoProvincia = RW.GetString(18)
        Cliente.CodigoMunicipio = RW.GetString(19)
        Cliente.CodigoPais = RW.GetString(20)
        Cliente.NomeRua = RW.GetString(21)
        Cliente.NumeroPorta = RW.GetString(22)
        Cliente.NomeDeContactoNaEmpresa = RW.GetString(23)
        ' Columns read through Item are converted to String by implicit conversion. Numeric and
        ' date columns therefore arrive as text formatted in the current culture.
        Cliente.LimiteDeCredito = RW.Item(24)
        Cliente.CompanyName = RW.Item(25)
        Cliente.EnderecoPadraoXML = RW.GetString(26)
        Cliente.NumeroComprasDeProduto = RW.Item(27)
        Cliente.NumeroComprasDeServicos = RW.Item(28)
        Cliente.VolumeDeCompras = RW.Item(29)
        Cliente.DataDaPrimeiraCompra = RW.Item(30)
        Cliente.DataDaUltimaCompra = RW.Item(31)
        Cliente.SaldoContacorrente = RW.Item(32)
        Cliente.CanalDeNotificacao = RW.Item(33)
        Cliente.DataRegisto = RW.Item(34)
        Cliente.GeneroDoCliente = RW.Item(35)
        ' Column 36 is read by name and turned into "Vazio" when it is null. It is the only column
        ' here with a null check.
        Cliente.TipoContabilidade = If(IsDBNull(RW.Item("TipoDeContabilidade")), "Vazio", RW.Item("TipoDeContabilidade").ToString)
        Cliente.Estado = "Normal"
        ' The names of the joined category, country, province and municipality are read by
        ' position, following the order of the SELECT list.
        Cliente.NomeCategoria = RW.Item(37)
        Cliente.NomePais = RW.Item(38)
        Cliente.NomeProvincia = RW.Item(39)
        Cliente.NomeMunicipio = RW.Item(40)
        Return Cliente
        Finally
        Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Codes are taken from tb01Fornecedores, skipping code '0' and 'Consumidor Final'. Each code is
    ''' then loaded through the supplier lookup, so it must match a CodigoFornecedor that passes
    ''' that lookup's joins. Each lookup opens its own connection while this reader is still open.
    ''' </summary>
    Public Shared Function LISTAR_CLINTES(StringDeConexao50 As String) As List(Of FornecedorDaqui)

        Dim Cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = StringDeConexao50
        Cn.Open()

        Dim COMANDO As String
        Dim RW As OleDb.OleDbDataReader

        ' Only the code column is selected. The query has no ORDER BY, so the list follows the
        ' order in which the database returns rows.
        Dim condicao As String = " WHERE CodigoFornecedor <>'0' and Designacao <>'Consumidor Final'"
        Dim TABELAS As String = "tb01Clientes as E, tb01CategoriaClientes as C"
        COMANDO = "SELECT CodigoFornecedor FROM tb01Fornecedores" & condicao & ""
        cmd.CommandText = COMANDO
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn
        'Fazer leitura
        RW = cmd.ExecuteReader
        Dim LISTA As New List(Of FornecedorDaqui)

        Dim Cliente As FornecedorDaqui

        Do While (RW.Read)
            Cliente = New FornecedorDaqui
            ' The Object value from the reader is converted to String for the lookup. Any
            ' exception from the lookup ends the loop and propagates to the caller.
            Cliente = BUSCAR_UM_FORNECEDOR_POR_CODIGO(StringDeConexao50, RW.Item(0))
            LISTA.Add(Cliente)
        Loop
        ' The connection is closed only after every lookup has finished, because the reader stays
        ' open for the whole loop.
        Cn.Close()
        Return LISTA
    End Function

    ''' <summary>
    ''' When several suppliers share the Designacao, the code of the first row returned is used.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As String

        Dim Cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()
        Dim COMANDO As String = "SELECT CodigoFornecedor FROM tb01Fornecedores WHERE  Designacao = ?"
        cmd.CommandText = COMANDO
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn
        ADICIONAR_PARAMETROS(cmd, Designacao50)
        'Fazer leitura
        Dim RW As OleDb.OleDbDataReader
        RW = cmd.ExecuteReader
        ' The result of Read is not checked. When no supplier has this Designacao, Item(0) throws
        ' instead of returning a value.
        RW.Read()
        Dim Saida As String = RW.Item(0)
        Cn.Close()

        Return Saida
    End Function

    ''' <summary>
    ''' Despite the method name, this returns supplier Designacao values, not category names. It
    ''' includes only rows whose Excluido is False, sorted alphabetically.
    ''' </summary>
    Public Shared Function LISTAR_NOME_DE_CATEGORIA(St50 As String) As List(Of String)
        Dim Cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = St50
        Cn.Open()
        Dim COMANDO As String = "SELECT Designacao FROM tb01Fornecedores WHERE Excluido = False ORDER BY Designacao"
        cmd.CommandText = COMANDO
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn
        'Fazer leitura
        Dim RW As OleDb.OleDbDataReader
        RW = cmd.ExecuteReader

        Dim lista As New List(Of String)
        Dim NomeLocal As String
        Do While RW.Read
            ' A null Designacao would make GetString throw.
            NomeLocal = RW.GetString(0)
            lista.Add(NomeLocal)
        Loop
        Cn.Close()
        Return lista

    End Function

End Class
