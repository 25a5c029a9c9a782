' Builds the data rows for a printed client record sheet. LISTAR_PRODUTOS opens an OleDb
' connection with the given connection string and reads the tb01Clientes rows whose CodigoCliente
' matches the given id. Each row read becomes a new ImprimirFichaCLIENTE holding client fields,
' formatted amounts and dates. Each row also carries report fields that are identical for every
' row: company header and name, user names, title, signature line, footer and logo path. Company
' details come from an EmpresaResumida built from the same connection string.
Imports System.Data.OleDb
Imports Torvalor.JalviZa.Converter
Imports Torvalor.JalviZa.Validar_e_Limpar
Imports Torvalor.JalviZa.Soldevan

''' <summary>
''' Each instance is one printable record; the same class also holds the query that produces those
''' records.
''' </summary>
Public Class ImprimirFichaCLIENTE
    ''' <summary>
    ''' On the instance that runs LISTAR_PRODUTOS, this property also serves as the running row
    ''' counter.
    ''' </summary>
    Public Property NumeroOrdem As String
    Public Property CodigoCliente As String
    Public Property NomeDoCliente As String
    Public Property ApelidoDoCliente As String
    Public Property NomeDeContactoNaEmpresa As String
    Public Property DataUltimaCompra As String
    Public Property EmailDoCliente As String
    Public Property DataPrimeiraCompra As String
    Public Property Dataregisto As String
    Public Property NumeroDeFacturasVendas As Integer
    Public Property NumeroDeFacturasServicos As Integer
    Public Property ValorFacturado As Double
    Public Property ValorFacturadoTexto As String
    Public Property ValorEmDivida As Double
    Public Property ValorEmDividaTexto As String
    Public Property EstadoDoliente As String
    Public Property NifDoCliente As String
    Public Property TelefoneDoCliente As String
    Public Property EnderecoDoCliente As String
    Public Property ObservacoesGerais As String
    Public Property Observacao1 As String
    Public Property Observacao2 As String
    Public Property CabecalhoDoRelatorio As String
    Public Property NomeDoUtilizador As String
    Public Property NomeResponsavel As String
    Public Property NomeDeUsuario As String
    Public Property NomeEmpresa As String
    Public Property TituloDoRelatorio As String
    Public Property DataAssinatura As String
    Public Property Foto As String
    Public Property RodapePublicidadeJALNEVAN As String

    ''' <summary>
    ''' Returns one record per matching client row, or an empty list when no client has that code.
    ''' </summary>
    Public Function LISTAR_PRODUTOS(St50 As String,
                              IdCliente50 As String,
                              Username50 As String,
                              NomeDoUtilizador50 As String,
                              CaminhoLogo50 As String) As List(Of ImprimirFichaCLIENTE)
        ' ::::::::::::::::::::::::::::::::::::: '
        Dim Emp As EmpresaResumida = New EmpresaResumida(St50)
        ' ::::::::::::::::::::::::::::::::::::::: '
        Dim St As String, Sq As String
        ' ::::::::::::::::::::::::::::::::::::::: '
        Using Conx99 As New OleDbConnection
        ' The command is not wrapped in a Using block, so it is not disposed here; only the
        ' connection and the reader are.
        Dim Sqx99 As New OleDbCommand
        ' ::::::::::::::::::::::::::::::::::::::::::::::: '
        St = St50
        Conx99.ConnectionString = St
        Conx99.Open()

        ' The loop reads columns by position, so these pieces must keep their exact order:
        ' CodigoCliente is 0, Endereco 3, Contribuinte 7, Comentario 8, NomeDeContactoNaEmpresa
        ' 23, purchase counts 27 and 28, VolumeDeCompras 29, the two purchase dates 30 and 31,
        ' SaldoContacorrente 32 and DataRegisto 34.
        Dim F1 As String = "CodigoCliente, Designacao, CodigoCategoriaCliente, Endereco, Telefone1,"
        Dim F2 As String = "Email, Site, Contribuinte, Comentario, Excluido,"
        Dim F3 As String = "CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax, IdAutoFacturacao,"
        ' The repeated column takes positions 15 and 16; removing or adding any name here shifts
        ' every later index used below.
        Dim F4 As String = "EnderecoDeExpedicao, EnderecoDeExpedicao, EnderecoDeFacturacao, CodigoProvincia, CodigoMunicipio,"
        Dim F5 As String = "CodigoPais, NomeDaRua, NumeroDaPorta, NomeDeContactoNaEmpresa, LimiteDeCredito,"
        Dim F6 As String = "CompanyName, EnderecoPadraoXML, NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras,"
        Dim F7 As String = "DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao,"
        Dim F8 As String = "DataRegisto"
        Dim F88 As String = F1 & F2 & F3 & F4 & F5 & F6 & F7 & F8
        Dim W99 As String
        W99 = " WHERE CodigoCliente = ?"

        Sq = "SELECT " & F88 & " FROM tb01Clientes" & W99 & ""

        Sqx99.CommandText = Sq
        Sqx99.CommandType = CommandType.Text
        Sqx99.Connection = Conx99
        ' OleDb binds parameters by position, so the name is not used. A missing id is sent as an
        ' empty string rather than Nothing.
        Sqx99.Parameters.AddWithValue("?", If(IdCliente50, ""))

        Using Resultado99 As OleDbDataReader = Sqx99.ExecuteReader

        Dim I As Double
        Dim Lista As List(Of ImprimirFichaCLIENTE) = New List(Of ImprimirFichaCLIENTE)

        I = 0
        Dim contagem As Integer
        contagem = 0

        While Resultado99.Read

            ' The counter is a property of the calling instance, not a local, so it keeps counting
            ' across rows and across repeated calls on the same object.
            NumeroOrdem = NumeroOrdem + 1

            Dim Dados As ImprimirFichaCLIENTE = New ImprimirFichaCLIENTE
            Dados.NumeroOrdem = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NumeroOrdem, 3)
            Dados.CodigoCliente = Resultado99.Item(0)
            Dados.NomeDoCliente = Resultado99.Item(1)
            Dados.NumeroDeFacturasVendas = Resultado99.Item(27)
            Dados.NumeroDeFacturasServicos = Resultado99.Item(28)
            Dados.ValorEmDivida = Resultado99.Item(32)
            Dados.ObservacoesGerais = Resultado99.Item(8)
            Dados.EnderecoDoCliente = Resultado99.Item(3)
            Dados.TelefoneDoCliente = Resultado99.Item(4)
            Dados.EmailDoCliente = Resultado99.Item(5)
            Dados.NifDoCliente = Resultado99.Item(7)
            Dados.NomeDeContactoNaEmpresa = Resultado99.Item(23)

            Dim NumeroTotaldeFacturas As Integer
            ' Used only to decide whether the purchase dates are meaningful.
            NumeroTotaldeFacturas = Dados.NumeroDeFacturasVendas + Dados.NumeroDeFacturasServicos
            Dados.ValorFacturado = Resultado99.Item(29)

            ' These conversions need real dates; a DBNull in columns 30, 31 or 34 cannot convert
            ' to DateTime and raises an exception.
            Dim Data1 As DateTime = Resultado99.Item(30)
            Dim Data2 As DateTime = Resultado99.Item(31)
            Dim Data3 As DateTime = Resultado99.Item(34)

            Dados.DataPrimeiraCompra = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Data1)
            Dados.DataUltimaCompra = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Data2)
            Dados.Dataregisto = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Data3)

            ' For example, 0 sales plus 0 service invoices gives 0, so both purchase dates print
            ' as "----". With 0 plus 1 the formatted dates stay. The registration date is never
            ' replaced.
            If NumeroTotaldeFacturas < 1 Then
                Dados.DataPrimeiraCompra = "----"
                Dados.DataUltimaCompra = "----"
            End If
            ' ::::::::::::::::::::::::::::::::::::::::::::: '
            Dados.EstadoDoliente = "Normal"
            ' ::::::::::::::::::::::::::::::::::::::::::::: '
            Dados.ApelidoDoCliente = Dados.NomeDeContactoNaEmpresa
            Dados.ValorFacturadoTexto = COLOCAR_NO_FORMATO_CLIENTE(Dados.ValorFacturado, True, "AOA", 4)
            Dados.ValorEmDividaTexto = COLOCAR_NO_FORMATO_CLIENTE(Dados.ValorEmDivida, True, "AOA", 4)
            ' The header is rebuilt for each row but always from the same company data.
            Dados.CabecalhoDoRelatorio = ClasseAgora.CRIAR_CABECALHO_EMPRESA(Emp.Contribuinte, Emp.Endereco, Emp.Telefones, Emp.Email)
            Dados.Observacao1 = ""
            Dados.Observacao2 = ""

            Dados.NomeDoUtilizador = NomeDoUtilizador50
            Dados.NomeDeUsuario = Username50
            Dados.NomeResponsavel = "NA"
            Dados.NomeEmpresa = UCase(Emp.Designacao)
            Dados.TituloDoRelatorio = "FICHA DE CLIENTE"
            ' The day is converted with a requested length of 2 and the month is turned into its
            ' name. Together with the company province and the current year, they form the
            ' signature line.
            Dim D1 As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Dim Mes As Integer
            Mes = Now.Month
            Dim NomeDoMes As String
            NomeDoMes = BUSCAR_NOME_APARTIR_DO_NUMERO(Mes)
            Dados.DataAssinatura = UCase(Emp.Provincia) & ", AOS " & D1 & " DE " & NomeDoMes & " DE " & Now.Year
            Dados.RodapePublicidadeJALNEVAN = ClasseAgora.PublicidadeJALNEVAN()
            Dados.Foto = CaminhoLogo50
            Lista.Add(Dados)

        End While

        ' The Using blocks dispose the reader and the connection anyway, so this explicit close
        ' only makes the release happen earlier.
        Conx99.Close()
        Return Lista
        End Using
        End Using

    End Function


End Class
