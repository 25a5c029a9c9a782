' Loads one client by code into a flat summary object for sales, with every property held as a
' string. BUSCAR_UM_CLIENTE_POR_CODIGO1 builds a single SELECT that joins the client table with
' its category, country, province and municipality tables. It reads the first row by column
' position, works out a total purchase count and may rebuild the billing address. The reader and
' connection are closed in a Finally block whether the method returns an object, returns Nothing
' or throws.
Imports System.Data.OleDb

Public Class ClienteResumoParaVendaDaqui

    ''' <summary>
    ''' Returns Nothing when no row matches the code. That includes a client that exists but whose
    ''' category, province, municipality or country code has no match in the joined tables, because
    ''' the joins are written as equality conditions in WHERE.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO1(CodigoCliente50 As String) As ClienteResumoParaVendaDaqui
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()
        Dim Resub As OleDb.OleDbDataReader = Nothing
        Try

        Dim Select0, Select1, Select2, Select3, Select4 As String
        Dim P1, P2, P3, P4 As String
        Select0 = "E.CodigoCliente, E.Designacao, E.CodigoCategoriaCliente,"
        Select1 = " E.Endereco, E.Telefone1, E.Telefone2, E.Email,"
        Select2 = " E.Site, E.Contribuinte, E.Comentario, E.Excluido,"
        Select3 = " E.CodigoDeContas, E.NomeCidade, E.CodigoPostal, E.NumeroDoFax,"
        Select4 = " E.IdAutoFacturacao, E.EnderecoDeExpedicao, E.EnderecoDeFacturacao, E.CodigoProvincia,"
        Dim Select7 = " E.CodigoMunicipio, E.CodigoPais, E.NomeDaRua, E.NumeroDaPorta,"
        Dim Select8 = " E.NomeDeContactoNaEmpresa, E.LimiteDeCredito, E.CompanyName, E.EnderecoPadraoXML,"
        Dim Select9 = " E.NumeroComprasDeProduto, E.NumeroComprasDeServicos, E.VolumeDeCompras, E.DataDaPrimeiraCompra,"
        Dim SelectA = " E.DataDaUltimaCompra, E.SaldoContacorrente, E.CanalDeNotificacao, E.DataRegisto, C.Designacao,"
        Dim SelectB = "P.Designacao, V.Designacao, M.Designacao"

        Dim Select79, P41, P42, P44, P45, P46 As String

        ' The order of the fragments fixes the positions read below. Positions 0 to 33 are client
        ' columns, 34 is DataRegisto and 35 is the category name, followed by the country name at
        ' 36, the province name at 37 and the municipality name at 38. Adding or moving a column
        ' shifts every later index.
        Select79 = Select0 + Select1 + Select2 + Select3 + Select4 + Select7 + Select8 + Select9 + SelectA + SelectB

        P1 = "E.CodigoCategoriaCliente = C.CodigoCategoriaCliente"
        P2 = " AND E.CodigoProvincia = V.CodigoProvincia"
        P3 = " AND E.CodigoMunicipio = M.CodigoMunicipio"
        P4 = " AND E.CodigoPais = P.CodigoPais"

        P45 = P1 + P2 + P3 + P4
        P46 = " and E.CodigoCliente = ?"

        P41 = " WHERE " + P45 + P46

        Dim Tb01Clientes, Tb01CategoriaClientes, Tb00Paises, Tb00Provincias, Tb00Municipios As String
        Tb01Clientes = "tb01Clientes as E"
        Tb01CategoriaClientes = ", tb01CategoriaClientes as C"
        Tb00Paises = ", Tb00Paises as P"
        Tb00Provincias = ", Tb00Provincias as V"
        Tb00Municipios = ", Tb00Municipios as M"

        P42 = Tb01Clientes + Tb01CategoriaClientes + Tb00Paises + Tb00Provincias + Tb00Municipios

        P44 = "SELECT " + Select79 + " FROM " + P42 + P41

        Comando.CommandText = P44
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' OleDb binds parameters by position to the ? placeholder, so the name given here is not
        ' used for matching. A Nothing code is sent as an empty string.
        Comando.Parameters.AddWithValue("@CodigoCliente", If(CodigoCliente50, ""))

        Resub = Comando.ExecuteReader
        If Not Resub.Read() Then Return Nothing
        Dim CodigoBusca As New ClienteResumoParaVendaDaqui

        ' GetString and GetBoolean do not convert, so each of these columns must hold a non-null
        ' value of the matching type or the read throws.
        CodigoBusca.Codigo_Cliente = Resub.GetString(0)
        CodigoBusca.Nome_Cliente = Resub.GetString(1)
        CodigoBusca.Codigo_Categoria = Resub.GetString(2)
        CodigoBusca.Endereco = Resub.GetString(3)
        CodigoBusca.Telefone1 = Resub.GetString(4)
        CodigoBusca.Telefone2 = Resub.GetString(5)
        CodigoBusca.Email = Resub.GetString(6)
        CodigoBusca.Site = Resub.GetString(7)
        CodigoBusca.NIF = Resub.GetString(8)
        CodigoBusca.Comentario = Resub.GetString(9)
        ' The Boolean is stored in a String property, so it becomes its text form.
        CodigoBusca.FoiExcluido = Resub.GetBoolean(10)
        CodigoBusca.CodigoDeConta = Resub.GetString(11)
        CodigoBusca.NomeCidade = Resub.GetString(12)
        CodigoBusca.CodigoPostal = Resub.GetString(13)
        CodigoBusca.FAX = Resub.GetString(14)
        CodigoBusca.IdAutofacturacao = Resub.GetString(15)
        CodigoBusca.EnderecoDeExpedicao = Resub.GetString(16)
        CodigoBusca.EnderecoDeFacturacao = Resub.GetString(17)

        CodigoBusca.CodigoProvincia = Resub.GetString(18)
        CodigoBusca.CodigoMunicipio = Resub.GetString(19)
        CodigoBusca.CodigoPais = Resub.GetString(20)
        CodigoBusca.NomeRua = Resub.GetString(21)
        CodigoBusca.NumeroPorta = Resub.GetString(22)
        CodigoBusca.NomeDeContactoNaEmpresa = Resub.GetString(23)
        ' Item returns the raw column value, which is converted to String on assignment.
        CodigoBusca.LimiteDeCredito = Resub.Item(24)
        CodigoBusca.CompanyName = Resub.Item(25)
        CodigoBusca.EnderecoPadraoXML = Resub.GetString(26)
        CodigoBusca.NumeroComprasDeProduto = Resub.Item(27)
        CodigoBusca.NumeroComprasDeServicos = Resub.Item(28)
        CodigoBusca.VolumeDeCompras = Resub.Item(29)
        CodigoBusca.DataDaPrimeiraCompra = Resub.Item(30)
        CodigoBusca.DataDaUltimaCompra = Resub.Item(31)
        CodigoBusca.SaldoContacorrente = Resub.Item(32)
        CodigoBusca.CanalDeNotificacao = Resub.Item(33)

        ' This column is read by name rather than by index 34. A null registration date falls back
        ' to today's date.
        CodigoBusca.DataRegisto = If(IsDBNull(Resub("DataRegisto")), Now.Date, Resub("DataRegisto").ToString())
        ' Every object built here starts in the "Normal" state.
        CodigoBusca.Estado = "Normal"
        CodigoBusca.NomeCategoria = Resub.GetString(35)
        ' Val reads the leading number of each text, so "3" and "2" give "5", and text with no
        ' leading digits counts as 0.
        CodigoBusca.NumeroComprasGeral = CStr(Val(CodigoBusca.NumeroComprasDeProduto) + Val(CodigoBusca.NumeroComprasDeServicos))
        CodigoBusca.NomePais = Resub.GetString(36)
        CodigoBusca.NomeProvincia = Resub.GetString(37)
        CodigoBusca.NomeMunicipio = Resub.GetString(38)


        ' When this validation rejects the stored billing address, the address is replaced by one
        ' composed from the municipality name, street name and door number. Otherwise it is kept
        ' unchanged.
        Dim AHOmunc = Torvalor.JalviZa.Validar.EnderecoDetalhadoAGT(CodigoBusca.EnderecoDeFacturacao)

        If AHOmunc = False Then
            CodigoBusca.EnderecoDeFacturacao = ClienteDaqui.CRIAR_ENDERECO_COMPLETO(CodigoBusca.NomeMunicipio, CodigoBusca.NomeRua, CodigoBusca.NumeroPorta)
        End If

        Return CodigoBusca
        Finally
            ' Runs after the Return statements too, so an early Return Nothing still releases the
            ' reader and the connection.
            If Resub IsNot Nothing Then Resub.Close()
            Conexao.Close()
        End Try
    End Function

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
    Public Property NumeroComprasGeral As String
    Public Property VolumeDeCompras As String
    Public Property DataDaPrimeiraCompra As String
    Public Property DataDaUltimaCompra As String
    Public Property SaldoContacorrente As String
    Public Property CanalDeNotificacao As String

    Public Property DataRegisto As String
    ''' <summary>
    ''' The lookup above does not fill this property, so it stays Nothing unless a caller sets it.
    ''' </summary>
    Public Property GeneroDoCliente As String

    Public Property Estado As String

    ''' <summary>
    ''' Both XML address properties keep the "Vazio" default after a lookup, as the query does not
    ''' set them.
    ''' </summary>
    Public Property EnderecoDecargaXML As String = "Vazio"
    Public Property EnderecoDeDescargaXML As String = "Vazio"


End Class
