''' <summary>
''' Builds a flat list of product records for a printed product listing, one object per row of the
''' products table, ordered by product name. The shared CRIAR_LISTA_DE_PRODUTOS opens an OleDb
''' connection from the given connection string and runs a single SELECT. For each row it copies the
''' columns into the String-typed properties and derives the discounted and taxed sale prices and
''' their formatted texts. It also stamps the same company header, logo path, footers and operator
''' name onto every record. The reader and connection are closed in a Finally block once reading
''' ends.
''' </summary>
Public Class ImprimirPRODUTOSGeral

    Public Property NumeroOrdem As String
    Public Property CabecalhoParaHorizontal As String
    Public Property NomeEmpresa As String
    Public Property TituloRelatorio As String
    Public Property NomeResponsavel As String
    Public Property DataAssinatura As String
    Property RodapeBublicidade As String
    Property RodapeAGT As String
    Property CaminhoDaLogo As String
    Public Property NomeOperador As String
    Property CodigoProduto As String
    Property NomeProduto As String
    Property TaxaImposto As String
    Property TaxaImpostoTexto As String
    Property TaxaLucro As String
    Property PrecoCompra As String
    Property PrecoVendaSemDescontoSemIVA As String
    Property PrecoVendaComDescontoSemIVA As String
    Property PrecoVendaComDescontoComIVA As String
    Property PrecoVendaSemDescontoSemIvaTexto As String
    Property PrecoVendaComDescontoSemIvaTexto As String
    Property PrecoVendaComDescontoComIvaTexto As String
    Property ValorLucro As String
    Property ValorImposto As String
    Property EstoqueActual As Double
    Property DataExpiracao As String
    Property DataRegisto As String
    Property TipoDeItem As String
    Property NomeCategoria As String
    Property NomeUnidadeGrossista As String
    Property MetodoCusteio As String
    Property QuantidadeGrossista As String
    Property EstaEmPromocaoPT As String
    Property DescontoPromocao As String
    Property TempoGarantia As String
    Property NomeImposto As String
    Property CodigoExternoProduto As String
    Property ApelidoUnidade As String
    ''' <summary>
    ''' St50 is the OleDb connection string and Empresa50 supplies the company data repeated on each
    ''' record. The result is an empty list when the table has no rows.
    ''' </summary>
    Shared Function CRIAR_LISTA_DE_PRODUTOS(ByVal St50 As String, ByVal Empresa50 As Factura) As List(Of ImprimirPRODUTOSGeral)


        Dim Dv10 As OleDb.OleDbDataReader
        Dim Cmd10 As New OleDb.OleDbCommand
        Dim Cn10 As New OleDb.OleDbConnection
        Cn10.ConnectionString = St50

        Dim Num10 As Integer = 0
        ' The logo path is looked up once, before the loop, and reused for every record.
        Dim CaminhoLogo = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(Empresa50.CaminhoPastaDados80)

        Cn10.Open()

        Dim StrBaseDados As String = "tb03Produtos as C"
        Dim Campos As String
        Dim VamProdutosDados As String = "C.CodigoProduto, C.Designacao, C.QuantidadeGrossista,"
        Dim VamProdutosPreco As String = "C.PrecoDeVenda, C.MetodoCusteio, C.TaxaDeLucro,"
        Dim VamProdutosCusto As String = "C.PrecoFixoDeCompra, C.DataRegisto, C.EmPromocao,"
        Dim VamProdutosPromocao As String = "C.DescontoDePromocao, C.DescontoDePromocaoUnidade, C.TaxaDoImposto,"
        Dim VamProdutosImposto As String = "C.TempoDeGarantia, C.NomeDoImposto,"
        Dim VamProdutosOutros As String = "C.CodigoProdutoExterno, C.EstoqueActual, C.EssaCategoriaExpira,"
        Dim VamProdutosOutros2 As String = "C.NomeDaCategoria, C.NomeDaUnidade, C.ApelidoDaUnidade,"
        Dim VamProdutosOutros3 As String = "C.DataExpiracao, C.EhServico,"
        Dim VamProdutosModulo As String = "C.CodigoModulo"

        '########### OS CAMPOS QUE SERÃO CARREGADOS
        Campos = VamProdutosDados & VamProdutosPreco & VamProdutosCusto & VamProdutosPromocao & VamProdutosImposto &
            VamProdutosOutros & VamProdutosOutros2 & VamProdutosOutros3 & VamProdutosModulo

        ' Left empty, so every product row is returned with no WHERE filter.
        Dim ComCondicoes As String = ""
        Dim ComOrdem As String = " ORDER BY C.Designacao ASC"
        Dim St8 As String = "SELECT " & Campos & " FROM " & StrBaseDados & ComCondicoes & ComOrdem & ""

        Cmd10.CommandText = St8

        Cmd10.CommandType = CommandType.Text
        Cmd10.Connection = Cn10
        Dv10 = Cmd10.ExecuteReader

        Dim Lista As New List(Of ImprimirPRODUTOSGeral)

        Try
        While Dv10.Read
            Num10 += 1

            Dim ObjImprimir As New ImprimirPRODUTOSGeral

            ' Num10 counts the rows read so far, so the first record gets position 1, the second
            ' 2, and so on, formatted to a width of 3.
            ObjImprimir.NumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Num10, 3)

            ObjImprimir.CodigoProduto = Dv10.Item(0)
            ObjImprimir.NomeProduto = Dv10.Item(1)

            ObjImprimir.QuantidadeGrossista = Dv10.Item(2)
            ObjImprimir.PrecoVendaSemDescontoSemIVA = Dv10.Item(3)
            ObjImprimir.MetodoCusteio = Dv10.Item(4)
            ObjImprimir.TaxaLucro = Dv10.Item(5)

            ObjImprimir.PrecoCompra = Dv10.Item(6)
            ' Columns assigned to Date or Boolean locals must not be DBNull, or the conversion
            ' throws and reading stops at that row.
            Dim DataCriacao As Date = Dv10.Item(7)
            Dim EstaEmPromocao As Boolean = Dv10.Item(8)
            ObjImprimir.DescontoPromocao = Dv10.Item(9)
            Dim DescontoSimbolo As String = Dv10.Item(10)
            ObjImprimir.TaxaImposto = Dv10.Item(11)
            ObjImprimir.TempoGarantia = Dv10.Item(12)
            ObjImprimir.NomeImposto = Dv10.Item(13)
            ObjImprimir.CodigoExternoProduto = Dv10.Item(14)

            ObjImprimir.EstoqueActual = Dv10.Item(15)
            Dim EssaCategoriaExpira As Boolean = Dv10.Item(16)
            ObjImprimir.NomeCategoria = Dv10.Item(17)
            ObjImprimir.NomeUnidadeGrossista = Dv10.Item(18)
            ObjImprimir.ApelidoUnidade = Dv10.Item(19)
            Dim DataExpiracao As Date = Dv10.Item(20)
            Dim EhServico As Boolean = Dv10.Item(21)
            Dim CodigoModulo As String = Dv10.Item(22)


            ' A discount is taken as an absolute amount unless its unit symbol is "%". For
            ' example, with price 1000 and discount 10, "%" gives 100 off and any other symbol
            ' gives 10 off.
            Dim DescontoCorrente As Double = ObjImprimir.DescontoPromocao
            If DescontoSimbolo = "%" Then
                DescontoCorrente = ObjImprimir.PrecoVendaSemDescontoSemIVA * ObjImprimir.DescontoPromocao / 100
            End If
            ' These properties are Strings, so this subtraction relies on implicit conversion to
            ' numbers: 1000 - 100 stores "900".
            ObjImprimir.PrecoVendaComDescontoSemIVA = ObjImprimir.PrecoVendaSemDescontoSemIVA - DescontoCorrente

            ' Tax is charged on the discounted price: 900 at a 14 rate gives 126.
            ObjImprimir.ValorImposto = ObjImprimir.PrecoVendaComDescontoSemIVA * ObjImprimir.TaxaImposto / 100
            ' CDbl is needed on both operands; + on two Strings would join them as text ("900126")
            ' instead of adding them to 1026.
            ObjImprimir.PrecoVendaComDescontoComIVA = CDbl(ObjImprimir.PrecoVendaComDescontoSemIVA) + CDbl(ObjImprimir.ValorImposto)

            ' Defaults to product and switches only when the service flag is True.
            ObjImprimir.TipoDeItem = "Produto"
            If EhServico Then ObjImprimir.TipoDeItem = "Serviço"

            ObjImprimir.DataExpiracao = DataExpiracao
            ' The Date is converted to text using the current culture, and only its first 10
            ' characters are kept.
            ObjImprimir.DataRegisto = Left(DataCriacao, 10)

            ' The tax rate is formatted with a "%" suffix and the three prices with "AOA", each
            ' passing 4 as the last argument.
            ObjImprimir.TaxaImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjImprimir.TaxaImposto, False, "%", 4)
            ObjImprimir.PrecoVendaSemDescontoSemIvaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjImprimir.PrecoVendaSemDescontoSemIVA, False, "AOA", 4)
            ObjImprimir.PrecoVendaComDescontoSemIvaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjImprimir.PrecoVendaComDescontoSemIVA, False, "AOA", 4)
            ObjImprimir.PrecoVendaComDescontoComIvaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(ObjImprimir.PrecoVendaComDescontoComIVA, False, "AOA", 4)

            ' Header, company name, footers, logo and operator are identical on every record,
            ' copied from Empresa50 or computed per row.
            ObjImprimir.CabecalhoParaHorizontal = Empresa50.CabecalhoDaEmpresa

            ObjImprimir.NomeEmpresa = UCase(Empresa50.NomeEmpresa)

            ObjImprimir.RodapeBublicidade = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO()
            ObjImprimir.RodapeAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO()

            ObjImprimir.CaminhoDaLogo = CaminhoLogo

            ' Signature date and responsible person are left blank.
            ObjImprimir.DataAssinatura = ""

            ObjImprimir.TituloRelatorio = "Listagem de Produtos"

            ObjImprimir.NomeResponsavel = ""

            ObjImprimir.NomeOperador = Empresa50.GeneroFuncionario

            Lista.Add(ObjImprimir)
        End While

        Finally
            ' Runs even if a conversion inside the loop throws, so the reader is closed before its
            ' connection.
            Dv10.Close()
            Cn10.Close()
        End Try

        ' The list is returned only when the loop completes; an exception inside it propagates
        ' after the cleanup.
        Return Lista

    End Function
End Class
