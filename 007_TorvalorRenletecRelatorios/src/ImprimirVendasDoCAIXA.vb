' Lists sales records from tb03VendasMercadoria for a date range as flat report rows, optionally
' limited to one operator and to a group of document types. CRIAR_LISTA builds the WHERE clause
' and report title, then runs the query on an OleDb connection it opens itself. It reads rows
' newest first, copies each column into a new row, derives totals and formatted texts, and stamps
' company header and footer data from DadosDaEmpresa onto every row. The connection is closed in
' the Finally block whether reading succeeds or throws.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Imports Eldatix
''' <summary>
''' Each instance is one printed line of the report; header, footer and title fields repeat the same
''' values on every row, so the report can bind to a plain list.
''' </summary>
Public Class ImprimirVendasDoCAIXA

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
    Public Property RodapePublicidade As String
    Public Property NomeDeusuario As String
    Public Property EstadoEfectivacaoPP As String

    Public Shared Function CRIAR_LISTA(St50 As String, TipoDoc50 As String, Username50 As String, DataInicio50 As String, DataFim50 As String, CaminhoLogo50 As String, UserPesquisa50 As String) As List(Of ImprimirVendasDoCAIXA)
        Dim TituloRelatorio = "LISTAGEM DE VENDAS"
        Dim Where As String
        Dim TipoDeEmissao As String

        ' Dates go into the SQL as #MM/dd/yyyy# literals, month first whatever the current
        ' culture, and BETWEEN includes both end days.
        Where = " WHERE (C.DataRegistoDiario BETWEEN #" & CDate(DataInicio50).ToString("MM/dd/yyyy") & "# AND #" & CDate(DataFim50).ToString("MM/dd/yyyy") & "#) "

        ' The positional ? is bound by the parameter added further down under the same test, so
        ' both places must change together.
        If UCase(UserPesquisa50) <> "TODOS" Then
            Where &= " AND C.Username = ? " 'se estiver a pesquisar apenas pelo username
        End If

        TipoDeEmissao = ""

        ' Either code of a pair selects the whole group, e.g. "fr" filters FT and FR. An unknown
        ' or empty code adds no type filter and keeps the title "LISTAGEM DE VENDAS".
        If UCase(TipoDoc50) = "FT" Or UCase(TipoDoc50) = "FR" Then
            TituloRelatorio = "LISTAGEM DE VENDAS"
            Where &= " AND (C.TipoDeEmissao = 'FT' OR C.TipoDeEmissao = 'FR')"
        ElseIf UCase(TipoDoc50) = "PP" Or UCase(TipoDoc50) = "OR" Then
            TituloRelatorio = "LISTAGEM DE PRÓ-FORMAS/ORÇAMENTOS"
            Where &= " AND (C.TipoDeEmissao = 'PP' OR C.TipoDeEmissao = 'OR')"
        ElseIf UCase(TipoDoc50) = "NC" Or UCase(TipoDoc50) = "ND" Then
            TituloRelatorio = "LISTAGEM DE DOCUMENTOS RECTIFICATIVOS"
            Where &= " AND (C.TipoDeEmissao = 'NC' OR C.TipoDeEmissao = 'ND')"
        ElseIf UCase(TipoDoc50) = "FTNC" Or UCase(TipoDoc50) = "FRNC" Then
            TituloRelatorio = "LISTAGEM DE DOCUMENTOS DE COMERCIAIS"
            Where &= " AND (C.TipoDeEmissao = 'FT' OR C.TipoDeEmissao = 'FR' OR C.TipoDeEmissao = 'NC' OR C.TipoDeEmissao = 'ND')"
        Else
Teste:
            TipoDeEmissao = ""
        End If

        Where &= TipoDeEmissao

        Dim CnDaFct As OleDbConnection = New OleDbConnection()
        Dim CmdDaFct As OleDbCommand = New OleDbCommand()
        CnDaFct.ConnectionString = St50
        ' Open runs before Try, so a failed open leaves nothing for Finally to close.
        CnDaFct.Open()
        Try
        Dim Rst3 As OleDbDataReader

        Dim Tabela = "tb03VendasMercadoria as C"

        Dim SELECT1, SELECT2, SELECT3, SELECT4, SELECT5, SELECT6, SELECT7, Select8, SELECT9 As String
        SELECT1 = "C.CodigoVenda, C.NomeCliente, C.ValorVenda,"
        SELECT2 = "C.DataRegistoDiario, C.Username, C.ValorCliente,"
        SELECT3 = "C.ValorCaixa, C.ValorBanco, C.DescontoComercial,"
        SELECT4 = "C.DescontoFinanceiro, C.ImpostoDeConsumo, C.EstadoDoDocumento,"
        SELECT5 = "C.ValorAdiantado, C.TipoDeEmissao,"
        SELECT9 = "C.CodigoDoDocumentoNoSaft, C.FoiRectificada,"
        SELECT8 = "C.FoiEfectivadaPP"

        ' Concatenation order fixes the ordinals read below; SELECT9 comes before SELECT8, so
        ' FoiRectificada is 15 and FoiEfectivadaPP 16. Inserting a column shifts every Rst3(n)
        ' after it.
        Dim Campos As String = SELECT1 & SELECT2 & SELECT3 & SELECT4 & SELECT5 & SELECT9 & SELECT8
        Dim OrdemDaQuery As String = " ORDER BY C.DataRegistoDiario DESC"
        Dim Query As String = "SELECT " & Campos & " FROM " & Tabela & Where & OrdemDaQuery
        Query = Query & ""

        CmdDaFct.CommandText = Query
        CmdDaFct.CommandType = CommandType.Text
        CmdDaFct.Connection = CnDaFct
        If UCase(UserPesquisa50) <> "TODOS" Then
            CmdDaFct.Parameters.AddWithValue("?", UserPesquisa50)
        End If
        Rst3 = CmdDaFct.ExecuteReader
        ' Counter gives each row a 1-based running number, passed with width 3.
        Dim NumeroOrdem As Integer = 0


        Dim Lista As New List(Of ImprimirVendasDoCAIXA)

        Do While Rst3.Read = True

            NumeroOrdem = NumeroOrdem + 1

            Dim nnn50 = New ImprimirVendasDoCAIXA
            nnn50.NumeroOrdem = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NumeroOrdem, 3)
            ' These assignments rely on implicit conversion from the reader's Object; a DBNull in
            ' any of these columns makes the conversion throw, unlike FoiEfectivadaPP, which is
            ' null-checked.
            nnn50.CodigoVenda = Rst3(0)
            nnn50.NomeCliente = Rst3(1)
            nnn50.ValoreVendaSemImposto = Rst3(2)
            nnn50.DataRegisto = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(CDate(Rst3(3)))
            nnn50.NomeDeusuario = Rst3(4)
            ' ValorCliente feeds the credit (prazo) amount, ValorCaixa the cash amount and
            ' ValorBanco the bank amount.
            nnn50.ValorPagoPrazo = Rst3(5)
            nnn50.ValorPagoCaixa = Rst3(6)
            nnn50.ValorPagoBanco = Rst3(7)
            nnn50.DescontoComercial = Rst3(8)
            nnn50.DescontoFinanceiro = Rst3(9)
            nnn50.ValorIVA = Rst3(10)
            nnn50.EstadoVendaAGT = Rst3(11)
            nnn50.ValorAdiantado = Rst3(12)
            nnn50.CodigoTipoDocumento = Rst3(13)
            nnn50.CodigovendaAGT = Rst3(14)
            Dim FoiRectificada = CBool(Rst3(15))
            ' Read by name; a null counts as False, otherwise the value's string form is parsed by
            ' CBool.
            Dim FoiEfectivadaPP = CBool(If(IsDBNull(Rst3("FoiEfectivadaPP")), CObj(False), Rst3("FoiEfectivadaPP").ToString))

            ' Example: ValorVenda 1000 and IVA 140 give 1140; with DescontoComercial 50 the net
            ' value becomes 1090. DescontoFinanceiro is not subtracted.
            nnn50.ValoreVendaComImposto = nnn50.ValoreVendaSemImposto + nnn50.ValorIVA

            ' Every amount text uses the same formatting arguments, currency "AOA" and 4.
            nnn50.ValoreVendaSemImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(nnn50.ValoreVendaSemImposto, False, "AOA", 4)
            nnn50.ValoreVendaComImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(nnn50.ValoreVendaComImposto, False, "AOA", 4)
            nnn50.ValorPagoCaixaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(nnn50.ValorPagoCaixa, False, "AOA", 4)
            nnn50.ValorPagoBancoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(nnn50.ValorPagoBanco, False, "AOA", 4)
            nnn50.ValorPagoPrazoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(nnn50.ValorPagoPrazo, False, "AOA", 4)
            ' The sale's net value as 001 DetalheVendaResumo27 sums it: gross less commercial discount, plus IVA.
            nnn50.ValorLiquidoDaVenda = nnn50.ValoreVendaComImposto - nnn50.DescontoComercial
            nnn50.ValorLiquidoDaVendaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(nnn50.ValorLiquidoDaVenda, False, "AOA", 4)
            ' DataHoraVenda carries only the formatted date, and the document type name is just
            ' its code.
            nnn50.DataHoraVenda = nnn50.DataRegisto
            nnn50.NomeTipoDocumento = nnn50.CodigoTipoDocumento
            If FoiEfectivadaPP = True Then
                nnn50.EstadoEfectivacaoPP = "Efectivado"
            Else
                nnn50.EstadoEfectivacaoPP = "N/Efectivado"
            End If

            ' A new DadosDaEmpresa is built for each row from the same St50 and Username50
            ' arguments. RodapeBublicidade and RodapePublicidade receive identical text.
            Dim Eds As New DadosDaEmpresa(St50, Username50)
            nnn50.CabecalhoParaHorizontal = Eds.CabecalhoDaEmpresa
            nnn50.NomeEmpresa = UCase(Eds.NomeEmpresa)
            nnn50.RodapeBublicidade = Eds.InfoPublicidadeSistema
            nnn50.RodapePublicidade = Eds.InfoPublicidadeSistema
            nnn50.RodapeAGT = Eds.InfoCertificado
            nnn50.CaminhoDaLogo = CaminhoLogo50
            nnn50.TituloRelatorio = TituloRelatorio
            nnn50.NomeResponsavel = ""
            nnn50.NomeOperador = Eds.NomeFuncionarioLogado

            Lista.Add(nnn50)
        Loop

        ' No matching rows yield an empty list, not Nothing.
        Return Lista
        Finally
            ' Finally runs after the return value is taken, so the caller gets the list with the
            ' connection already closed.
            CnDaFct.Close()
        End Try
    End Function

End Class
