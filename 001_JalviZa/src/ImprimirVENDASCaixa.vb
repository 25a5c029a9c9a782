''' <summary>
''' Holds one printable row of a sales listing plus the report-wide header and footer values, and
''' builds the whole list from the database. CRIAR_LISTA opens an OleDb connection and reads every
''' sale from tb03VendasMercadoria, newest first. For each row it creates one object, numbers it,
''' copies sixteen columns by position, and derives the taxed and net totals. It then formats
''' amounts as AOA text and attaches the same company, logo, certificate and operator details to
''' every row. The connection is closed in Finally whether the read succeeds or throws.
''' </summary>
Public Class ImprimirVENDASCaixa

    Public Property NumeroOrdem As String
    Public Property CabecalhoParaHorizontal As String
    Public Property NomeEmpresa As String
    Public Property TituloRelatorio As String

    Public Property NomeResponsavel As String
    Public Property DataAssinatura As String
    Public Property RodapeBublicidade As String
    Public Property RodapeAGT As String
    Public Property CaminhoDaLogo As String
    Public Property NomeOperador As String

    Public Property CodigoVenda As String
    Public Property CodigovendaAGT As String
    Public Property NomeCliente As String

    Public Property ValoreVendaSemImposto As Double
    Public Property ValoreVendaSemImpostoTexto As String
    Public Property ValoreVendaComImposto As Double
    Public Property ValoreVendaComImpostoTexto As String
    Public Property ValorIVA As Double
    Public Property ValorRetencaoNaFonte As Double
    Public Property ValorPagoCaixa As Double
    Public Property ValorPagoPrazo As Double
    Public Property ValorPagoBanco As Double

    Public Property ValorPagoCaixaTexto As String
    Public Property ValorPagoPrazoTexto As String
    Public Property ValorPagoBancoTexto As String

    Public Property DataRegisto As String
    Public Property DataHoraVenda As String

    Public Property CodigoTipoDocumento As String
    Public Property NomeTipoDocumento As String

    Public Property ValorDebitado As Double
    Public Property ValorCreditado As Double


    Public Property EstadoVendaSige As String
    Public Property EstadoVendaAGT As String

    Public Property DescontoComercial As Double
    Public Property DescontoFinanceiro As Double
    Public Property DescontoTotal As Double
    Public Property ValorLiquidoDaVenda As Double
    Public Property ValorLiquidoDaVendaTexto As String

    Public Property ValorAdiantado As Double


    Public Property NomeDeusuario As String

    Public Shared Function CRIAR_LISTA() As List(Of ImprimirVENDASCaixa)

        Dim DbConnection As New OleDb.OleDbConnection
        Dim DbCommand As New OleDb.OleDbCommand

        DbConnection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        DbConnection.Open()
        Try

        Dim SQLComand As OleDb.OleDbDataReader

        Dim Tabela As String = "tb03VendasMercadoria as C"

        Dim Campo1 As String
        Dim Campo2 As String
        Dim Campo3 As String
        Dim Campo4 As String
        Dim Campo5 As String
        Dim Campo6 As String
        Dim Campo7 As String

        ' Each fragment except the last ends with a comma, so plain concatenation yields a valid
        ' field list. The field order fixes the reader indices 0 to 15 used in the loop, so
        ' reordering or inserting a field means renumbering every Item read.
        Campo1 = "C.CodigoVenda, C.NomeCliente, C.ValorVenda,"
        Campo2 = "C.DataRegistoDiario, C.Username, C.ValorCliente,"
        Campo3 = "C.ValorCaixa, C.ValorBanco, C.DescontoComercial,"
        Campo4 = "C.DescontoFinanceiro, C.ImpostoDeConsumo, C.EstadoDoDocumento,"
        Campo5 = "C.ValorAdiantado, C.TipoDeEmissao,"
        Campo6 = "C.CodigoDoDocumentoNoSaft, C.FoiRectificada"

        Campo7 = ""

        Dim Comando As String
        Dim CampoOrdem As String

        Dim VariavelAuxiliarCampos As String
        ' Left empty, so the query has no WHERE clause and returns every sale in the table.
        Dim VariavelAuxiliarCondicao As String = ""

        VariavelAuxiliarCampos = Campo1 & Campo2 & Campo3 & Campo4 & Campo5 & Campo6 & Campo7

        ' Newest registration date comes first, so NumeroOrdem 001 is the most recent sale.
        CampoOrdem = " ORDER BY C.DataRegistoDiario DESC"

        Comando = "SELECT " & VariavelAuxiliarCampos & " FROM " & Tabela & VariavelAuxiliarCondicao & CampoOrdem & ""

        DbCommand.CommandText = Comando
        DbCommand.CommandType = CommandType.Text
        DbCommand.Connection = DbConnection

        SQLComand = DbCommand.ExecuteReader()

        Dim DadoLido As ImprimirVENDASCaixa
        Dim ListaDeDadoLidos As New List(Of ImprimirVENDASCaixa)

        Dim Orderm As Integer = 0

        '' Ler Pedido --------------------------------------------------------
        Dim FoiRectificada As Boolean
        ' Read returns False once the rows run out; with no rows the loop is skipped and an empty
        ' list is returned.
        While SQLComand.Read() = True

            Orderm += 1

            DadoLido = New ImprimirVENDASCaixa

            ' Orderm counts rows from 1 and is passed with length 3, so the fifth row gets a
            ' three-character number built from 5.
            DadoLido.NumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Orderm, 3)

            ' Values reach typed properties through implicit conversion; a DBNull in any column
            ' makes the conversion throw, and the Finally still closes the connection.
            DadoLido.CodigoVenda = SQLComand.Item(0)
            DadoLido.NomeCliente = SQLComand.Item(1)
            DadoLido.ValoreVendaSemImposto = SQLComand.Item(2)
            DadoLido.DataRegisto = SQLComand.Item(3)
            DadoLido.NomeDeusuario = SQLComand.Item(4)


            ' ValorPagoPrazo is filled from C.ValorCliente, the sixth selected field.
            DadoLido.ValorPagoPrazo = SQLComand.Item(5)
            DadoLido.ValorPagoCaixa = SQLComand.Item(6)
            DadoLido.ValorPagoBanco = SQLComand.Item(7)
            DadoLido.DescontoComercial = SQLComand.Item(8)
            DadoLido.DescontoFinanceiro = SQLComand.Item(9)
            DadoLido.ValorIVA = SQLComand.Item(10)
            DadoLido.EstadoVendaAGT = SQLComand.Item(11)
            DadoLido.ValorAdiantado = SQLComand.Item(12)
            DadoLido.CodigoTipoDocumento = SQLComand.Item(13)
            DadoLido.CodigovendaAGT = SQLComand.Item(14)
            FoiRectificada = SQLComand.Item(15)

            ' The taxed value is the untaxed value plus IVA, e.g. 1000 + 140 = 1140.
            DadoLido.ValoreVendaComImposto = DadoLido.ValoreVendaSemImposto + DadoLido.ValorIVA
            ' Only the commercial discount is subtracted; DescontoFinanceiro is read but not used
            ' here. With 1140 and a commercial discount of 40, the net value is 1100.
            DadoLido.ValorLiquidoDaVenda = DadoLido.ValoreVendaComImposto - DadoLido.DescontoComercial

            ' Every amount shown as text goes through the same call with "AOA" and 4, so all the
            ' text amounts share one format.
            DadoLido.ValoreVendaSemImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DadoLido.ValoreVendaSemImposto, False, "AOA", 4)
            DadoLido.ValoreVendaComImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DadoLido.ValoreVendaComImposto, False, "AOA", 4)

            DadoLido.ValorPagoCaixaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DadoLido.ValorPagoCaixa, False, "AOA", 4)
            DadoLido.ValorPagoBancoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DadoLido.ValorPagoBanco, False, "AOA", 4)
            DadoLido.ValorPagoPrazoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DadoLido.ValorPagoPrazo, False, "AOA", 4)

            DadoLido.ValorLiquidoDaVendaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DadoLido.ValorLiquidoDaVenda, False, "AOA", 4)

            ' No separate time column is selected, so the date-time field repeats the registration
            ' date.
            DadoLido.DataHoraVenda = DadoLido.DataRegisto

            ' The document type name holds the raw type code, C.TipoDeEmissao.
            DadoLido.NomeTipoDocumento = DadoLido.CodigoTipoDocumento

            ' These report-wide values are the same for every row and are fetched again on each
            ' pass, so each row carries its own copy of the header, footer, logo path, signature
            ' date and operator name.
            DadoLido.CabecalhoParaHorizontal = AjudaRelatorioDepreciado.CRIAR_CABECALHO_PARA_A4_HORIZONTAL()
            DadoLido.NomeEmpresa = UCase(Navegacao.NomeEmpresa)
            DadoLido.RodapeBublicidade = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO()
            DadoLido.RodapeAGT = AjudaRelatorioDepreciado.CRIAR_INFORMACAO_DO_CERTIFICADO()
            DadoLido.CaminhoDaLogo = Navegacao.CaminhoCompletoDoLogotipo80
            DadoLido.DataAssinatura = AjudaRelatorioDepreciado.CRIAR_DATA_ASSINATURA()
            DadoLido.TituloRelatorio = "Listagem de Documentos Emitidos"
            DadoLido.NomeResponsavel = ""
            DadoLido.NomeOperador = Navegacao.NomeFuncionarioLogado

            ListaDeDadoLidos.Add(DadoLido)

        End While

        Return ListaDeDadoLidos
        Finally
        ' Open runs before Try, so this Close covers every failure after the connection is open,
        ' including the query, the reads and the conversions.
        DbConnection.Close()
        End Try

    End Function

End Class
