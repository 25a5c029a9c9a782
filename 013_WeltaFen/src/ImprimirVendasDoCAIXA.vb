' Builds the rows for a printed listing of sales documents issued between two dates, optionally
' limited to one user. CRIAR_LISTA reads the sales table through OLE DB. It turns each row into an
' ImprimirVendasDoCAIXA holding numeric amounts plus their AOA text forms. It also stamps every
' row with the same company header, footer, logo path and title, so a report can bind to the list
' alone. The properties are the report's fields: some hold per-sale values, others repeat
' document-level data on every row.
Imports System.Data.OleDb
Imports Torvalor.ACCESS
Imports Eldatix.Converter
Imports Eldatix.Numeros

Public Class ImprimirVendasDoCAIXA
    ''' <summary>
    ''' Zero-based row position from the loop counter, padded to a width of three.
    ''' </summary>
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
    ''' <summary>
    ''' Gross with IVA minus the commercial discount only; DescontoFinanceiro is not subtracted.
    ''' </summary>
    Public Property ValorLiquidoDaVenda As Double
    Public Property ValorLiquidoDaVendaTexto As String
    Public Property ValorAdiantado As Double
    Public Property RodapePublicidade As String
    Public Property NomeDeusuario As String

#Region "  Listagem    "

    Public Shared Function CRIAR_LISTA(ByVal St50 As String, ByVal Username50 As String, _
                                       ByVal DataInicio50 As String, ByVal DataFim50 As String, _
                                       ByVal CaminhoLogo50 As String, ByVal UserPesquisa50 As String) As List(Of ImprimirVendasDoCAIXA)

        ' Access date literals are wrapped in # and read as month/day/year, so the dates are
        ' reformatted whatever the current culture. BETWEEN includes both end dates.
        Dim SqlWhere As String = " WHERE (C.DataRegistoDiario BETWEEN " & _
               "#" & CDate(DataInicio50).ToString("MM/dd/yyyy") & "# AND " & _
               "#" & CDate(DataFim50).ToString("MM/dd/yyyy") & "#)" & _
               " "
        ' This test must match the one before the parameter is added, because OLE DB binds ?
        ' placeholders by position, not by name.
        If UCase(UserPesquisa50) <> "TODOS" Then
            SqlWhere &= " AND C.Username = ? "
        End If

#Region " DDDDDDDDDDDD"
        Dim CampoCodigoDocumentoNOSafT As String = " C.CodigoDoDocumentoNoSaft, C.FoiRectificada"

        Dim CampoFoiRectificadobB As String = ""

        Dim CampoC As String = "C.CodigoVenda, C.NomeCliente, C.ValorVenda,"
        Dim CampoD As String = "C.DataRegistoDiario, C.Username, C.ValorCliente,"
        Dim CampoF As String = "C.ValorCaixa, C.ValorBanco, C.DescontoComercial,"
        Dim CampoG As String = "C.DescontoFinanceiro, C.ImpostoDeConsumo, C.EstadoDoDocumento,"
        Dim CampoH As String = "C.ValorAdiantado, C.TipoDeEmissao,"

        '' TABELAS 
        Dim Tabela1 As String = "tb03VendasMercadoria as C"

        ' Column order here fixes the ordinals read below, from 0 CodigoVenda to 15
        ' FoiRectificada, so inserting a field shifts every later dr.Item index. CampoH's trailing
        ' comma joins it to the next block, which starts with a space.
        Dim SelectAll As String = CampoC & CampoD & CampoF & CampoG & CampoH & CampoCodigoDocumentoNOSafT & CampoFoiRectificadobB


        Dim Ordem = " ORDER BY C.DataRegistoDiario DESC"


#End Region

        Dim S As String = "SELECT " & SelectAll & " FROM " & Tabela1 & SqlWhere & Ordem & ""

        Dim Cn As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cn.ConnectionString = St50
        ' Opened before Try, so a failed open leaves nothing to close. Finally closes the
        ' connection after Using has disposed the reader, including on the early Return.
        Cn.Open()
        Try
        Cmd.CommandText = S
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        If UCase(UserPesquisa50) <> "TODOS" Then
            Cmd.Parameters.AddWithValue("?", If(UserPesquisa50, ""))
        End If
        Using dr As OleDbDataReader = Cmd.ExecuteReader


        Dim Lista As List(Of ImprimirVendasDoCAIXA) = New List(Of ImprimirVendasDoCAIXA)
        Dim Ct As Integer = 0
        Dim Leitura As ImprimirVendasDoCAIXA
        Dim FoiRec As Boolean


        While dr.Read
            Leitura = New ImprimirVendasDoCAIXA()

            Leitura.NumeroOrdem = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Ct, 3)
            ' Values convert implicitly to the property types, so every selected column must be
            ' non-NULL and convertible, or the read throws.
            Leitura.CodigoVenda = dr.Item(0)
            Leitura.NomeCliente = dr.Item(1)
            Leitura.ValoreVendaSemImposto = dr.Item(2)
            Leitura.DataRegisto = dr.Item(3)
            Leitura.NomeDeusuario = dr.Item(4)
            Leitura.ValorPagoPrazo = dr.Item(5)
            Leitura.ValorPagoCaixa = dr.Item(6)
            Leitura.ValorPagoBanco = dr.Item(7)
            Leitura.DescontoComercial = dr.Item(8)
            Leitura.DescontoFinanceiro = dr.Item(9)
            Leitura.ValorIVA = dr.Item(10)
            Leitura.EstadoVendaAGT = dr.Item(11)
            Leitura.ValorAdiantado = dr.Item(12)
            Leitura.CodigoTipoDocumento = dr.Item(13)
            Leitura.CodigovendaAGT = dr.Item(14)
            FoiRec = dr.Item(15)

            ' Worked example: a ValorVenda of 1000 with IVA 140 gives 1140 here; a commercial
            ' discount of 50 then gives a net value of 1090 below.
            Leitura.ValoreVendaComImposto = Leitura.ValoreVendaSemImposto + Leitura.ValorIVA
            Leitura.ValoreVendaSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Leitura.ValoreVendaSemImposto, False, "AOA", 4)
            Leitura.ValoreVendaComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Leitura.ValoreVendaComImposto, False, "AOA", 4)

            Leitura.ValorPagoCaixaTexto = COLOCAR_NO_FORMATO_CLIENTE(Leitura.ValorPagoCaixa, False, "AOA", 4)
            Leitura.ValorPagoBancoTexto = COLOCAR_NO_FORMATO_CLIENTE(Leitura.ValorPagoBanco, False, "AOA", 4)
            Leitura.ValorPagoPrazoTexto = COLOCAR_NO_FORMATO_CLIENTE(Leitura.ValorPagoPrazo, False, "AOA", 4)
            ' The sale's net value as 001 DetalheVendaResumo27 sums it: gross less commercial discount, plus IVA.
            Leitura.ValorLiquidoDaVenda = Leitura.ValoreVendaComImposto - Leitura.DescontoComercial
            Leitura.ValorLiquidoDaVendaTexto = COLOCAR_NO_FORMATO_CLIENTE(Leitura.ValorLiquidoDaVenda, False, "AOA", 4)

            Leitura.DataHoraVenda = Leitura.DataRegisto
            Leitura.NomeTipoDocumento = Leitura.CodigoTipoDocumento

            ' Built again for each row, so every item carries the same company data and the report
            ' can take its header and footer from any row.
            Dim DT_Empresa As New DadosDaEmpresa(St50, Username50)
            Leitura.CabecalhoParaHorizontal = DT_Empresa.CabecalhoDaEmpresa
            Leitura.NomeEmpresa = UCase(DT_Empresa.NomeEmpresa)
            Leitura.RodapeBublicidade = DT_Empresa.InfoPublicidadeSistema
            Leitura.RodapePublicidade = DT_Empresa.InfoPublicidadeSistema

            Leitura.RodapeAGT = DT_Empresa.InfoCertificado
            Leitura.CaminhoDaLogo = CaminhoLogo50
            Leitura.TituloRelatorio = "Listagem de Documentos Emitidos"
            Leitura.NomeResponsavel = ""
            Leitura.NomeOperador = DT_Empresa.NomeFuncionarioLogado
            Lista.Add(Leitura)

            Ct += 1
        End While




        ' When no sale falls in the range, this returns an empty list, not Nothing.
        Return Lista
        End Using
        Finally
            Cn.Close()
        End Try
    End Function
#End Region

End Class
