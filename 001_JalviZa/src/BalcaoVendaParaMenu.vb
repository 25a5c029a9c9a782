' Loads sales rows from the tb03VendasMercadoria table over OleDb and turns each into a flat
' record for a menu. Rows are filtered by emission type, an inclusive date range, and optionally
' by customer name and by user. CRIAR_LISTA_JSON is the entry point: it parses a JSON filter
' through BalcaoVendaParaMenuFiltro.JSON_PARA_OBJECTO, calls LISTAR_VENDAS, and serialises the
' returned list to indented JSON. LISTAR_VENDAS builds the WHERE clause and its positional
' parameters in the same order. It then maps null columns to defaults such as "Vazio", 0 or "T"
' and derives a readable electronic-invoice status for each sale.
Imports System.Data.OleDb
Imports System.Text.Json
Imports Torvalor.ACCESS.Constantes
Imports Torvalor.AGT.AGT.ConstantesENCRIPTO
Imports Torvalor.ClienteServidor.CS
Imports Torvalor.ClienteServidor.OperacoesComLOG
Imports Torvalor.UniversalForms.ClasseGeral
''' <summary>
''' One sale row as shown in the menu; most values are held as strings, so the JSON output carries
''' amounts and flags as text.
''' </summary>
Public Class BalcaoVendaParaMenu
    Public Property CodigoCliente As String
    Public Property UsernameDaVenda As String
    Public Property CodigoModuloDaActividade As String
    Public Property CodigoTipoDocumento As String
    Public Property CodigoVendaSige As String
    Public Property CodigoVendaAGT As String
    Public Property CodigoPreVendaSige As String
    Public Property CodigoPreVendaAGT As String
    Public Property ValorVenda As String
    Public Property ValorLiquido As String
    Public Property ValorCaixa As String
    Public Property ValorBanco As String
    Public Property ValorCliente As String
    Public Property ValorResidual As String
    Public Property ImpostoDeConsumo As String
    Public Property PrazoEmDias As String
    Public Property NomeCliente As String
    Public Property NifCliente As String
    Public Property TelefoneCliente As String
    Public Property EstadoDoDocumento As String
    Public Property FoiRectificado As String
    Public Property DataHoraVenda As String
    Public Property ListaDeprodutosXML As Object
    Public Property AgtFoiSubmetidoNaFE As String
    Public Property AgtCodigoRequisicaoNaFE As String
    Public Property AgtCodigoReRequisicaoNaFE As String
    Public Property AgtEstadoJalnevanNaFE As String
    Public Property AgtEstadoAgtNaFE As String
    Public Property AgtNumeroFacturaNaFE As String
    ''' <summary>
    ''' Not read from the database; LISTAR_VENDAS derives it from the submitted flag, the status
    ''' letter and the request code.
    ''' </summary>
    Public Property AgtEstadoJalnevanFormatadoNaFE As String
    Public Property CodigoKilapiDado As String
    Public Property FoiEfectivadaPP As String
    ''' <summary>
    ''' Filled straight from the Boolean FoiRectificada column, unlike the string-typed properties
    ''' around it.
    ''' </summary>
    Public Property FoiRectificadaEN As Boolean
    Public Property TipoRectificacao As String

    Public Shared Function LISTAR_VENDAS(ByVal Username50 As String, ByVal DataInicio50 As Date, ByVal DataFim50 As Date, ByVal NomeCliente50 As String, ByVal TipoDoc1 As String, ByVal Tipo2 As String, ByVal Tipo3 As String) As List(Of BalcaoVendaParaMenu)

        ' OleDb binds "?" placeholders by position only, so the Parameters calls below must follow
        ' the SQL order: three types, start date, end date, then name, then user.
        Dim Sql3 As String = " AND (TipoDeEmissao = ? OR TipoDeEmissao = ? OR TipoDeEmissao = ?)"


        ' Rows whose CodigoVenda is '0' are always excluded.
        Dim WhereEspecifico As String = " WHERE CodigoVenda <> '0'" + Sql3

        'DATA 
        WhereEspecifico = WhereEspecifico + " AND (DataRegistoDiario BETWEEN ? AND ?) "

        'NOME CLIENTE 
        If Trim(NomeCliente50) <> "" Then
            ' The wildcards are joined to the parameter inside the SQL, so a name such as "Ana"
            ' matches any customer name containing it.
            WhereEspecifico = WhereEspecifico + " AND NomeCliente LIKE '%' & ? & '%'"
        End If

        'USERNAME 
        If UCase(Username50) <> "TODOS" Then
            ' Added only when a specific user is given, matching the conditional parameter added
            ' further down.
            WhereEspecifico = WhereEspecifico + " AND Username = ?"
        End If


        Dim PrimeiraData As Date
        Dim UltimaData As Date
        PrimeiraData = Now.Date
        UltimaData = Now.Date
        Dim Con As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Con.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Con.Open()
        ' Finally closes the connection whether the read loop returns normally or throws.
        Try
        Dim Reader As OleDbDataReader
        Dim CamposBancoString1 As String
        Dim CampBan2 As String
        Dim CampBan3 As String
        Dim CampBan4 As String
        Dim CampBan5 As String
        Dim CampBan6 As String
        Dim CampBan7 As String
        Dim CampBan8 As String
        CamposBancoString1 = "CodigoVenda,"
        CampBan2 = "CodigoCliente, NomeCliente, GlobalValorLiquidoPorPagar, DataRegistoDiario,"
        CampBan3 = "PrazoEmDias, Username, ValorCliente, ValorCaixa,"
        CampBan4 = "ValorBanco, DescontoComercial, DescontoFinanceiro, ValorLiquidoEntregue,"
        CampBan5 = "EstadoDoDocumento, TipoDeEmissao, NifDoCliente, CodigoDoDocumentoNoSaft,"
        CampBan6 = "AgtFoiSubmetidoNaFE, AgtCodigoRequisicaoNaFE, AgtEstadoJalnevanNaFE, AgtEstadoAgtNaFE,"
        CampBan7 = "AgtNumeroFacturaNaFE, GlobalValorResidual, CodigoKilapiDado,"

        CampBan8 = "FoiEfectivadaPP, FoiRectificada, TipoDeNotaDeCredito, CodigoDaPreFactura, CodigoDaPreFacturaAGT, FeCodigoReRequisicao"

        ' Order matters because the loop reads several columns by index: 0 CodigoVenda, 4
        ' DataRegistoDiario, 13 EstadoDoDocumento, 14 TipoDeEmissao, 16 CodigoDoDocumentoNoSaft
        ' and 17 AgtFoiSubmetidoNaFE.
        Dim CampBan As String = (CamposBancoString1 & CampBan2 & CampBan3 & CampBan4 & CampBan5 & CampBan6 & CampBan7 & CampBan8)
        Dim sql As String = ("SELECT " + CampBan + " FROM tb03VendasMercadoria" + WhereEspecifico) & ""
        Dim Motivo As String = ""
        Cmd.CommandText = sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Con
        ' A Nothing type becomes an empty string, so the placeholder still receives a value.
        Cmd.Parameters.AddWithValue("?", If(TipoDoc1, ""))
        Cmd.Parameters.AddWithValue("?", If(Tipo2, ""))
        Cmd.Parameters.AddWithValue("?", If(Tipo3, ""))
        ' Both bounds are reduced to midnight with .Date before BETWEEN compares them with
        ' DataRegistoDiario.
        Cmd.Parameters.Add("?", OleDbType.Date).Value = DataInicio50.Date
        Cmd.Parameters.Add("?", OleDbType.Date).Value = DataFim50.Date
        If Trim(NomeCliente50) <> "" Then
            Cmd.Parameters.AddWithValue("?", NomeCliente50)
        End If
        If UCase(Username50) <> "TODOS" Then
            Cmd.Parameters.AddWithValue("?", If(Username50, ""))
        End If
        Reader = Cmd.ExecuteReader
        Dim TOTALPP As Double = 0
        Dim ListaDadosJS As New List(Of BalcaoVendaParaMenu)


        Dim ContadorVenda As Integer = 0
        Do While Reader.Read = True
            Dim Venda As New BalcaoVendaParaMenu
            ContadorVenda = ContadorVenda + 1
            Venda.CodigoVendaSige = Reader(0)
            Venda.CodigoCliente = Reader(1)
            Venda.NomeCliente = Reader(2)

            ' A null amount is stored as "0"; otherwise the column's text form is kept, and
            ' ValorLiquido later copies it.
            Venda.ValorVenda = If(IsDBNull(Reader("GlobalValorLiquidoPorPagar")) = True, 0, Reader("GlobalValorLiquidoPorPagar").ToString)

            Venda.DataHoraVenda = Reader(4)
            Venda.PrazoEmDias = Reader(5)
            Venda.UsernameDaVenda = Reader(6)
            Venda.ValorCliente = Reader(7)
            Venda.ValorCaixa = Reader(8)
            Venda.ValorBanco = Reader(9)
            Dim DescontoCom As Double = Reader(10)
            Dim DescontoFin As Double = Reader(11)
            Venda.EstadoDoDocumento = Reader(13)
            Venda.CodigoTipoDocumento = Reader(14)
            Venda.CodigoVendaAGT = Reader(16)
            Venda.AgtFoiSubmetidoNaFE = Reader(17)
            ' "Vazio" marks a missing request code; the status logic below relies on this value to
            ' tell contingency from processing.
            Venda.AgtCodigoRequisicaoNaFE = If(IsDBNull(Reader("AgtCodigoRequisicaoNaFE")) = True, "Vazio", Reader("AgtCodigoRequisicaoNaFE").ToString)
            Venda.AgtCodigoReRequisicaoNaFE = If(IsDBNull(Reader("FeCodigoReRequisicao")) = True, "Vazio", Reader("FeCodigoReRequisicao").ToString)
            Venda.AgtEstadoJalnevanNaFE = If(IsDBNull(Reader("AgtEstadoJalnevanNaFE")) = True, "Vazio", Reader("AgtEstadoJalnevanNaFE").ToString)
            Venda.AgtEstadoAgtNaFE = If(IsDBNull(Reader("AgtEstadoAgtNaFE")) = True, "Vazio", Reader("AgtEstadoAgtNaFE").ToString)
            Venda.AgtNumeroFacturaNaFE = If(IsDBNull(Reader("AgtNumeroFacturaNaFE")) = True, "Vazio", Reader("AgtNumeroFacturaNaFE").ToString)
            Venda.ValorResidual = If(IsDBNull(Reader("GlobalValorResidual")) = True, 0, Reader("GlobalValorResidual").ToString)
            Venda.CodigoPreVendaSige = Reader("CodigoDaPreFactura").ToString
            Venda.CodigoPreVendaAGT = Reader("CodigoDaPreFacturaAGT").ToString
            Venda.CodigoKilapiDado = If(IsDBNull(Reader("CodigoKilapiDado")) = True, "Vazio", Reader("CodigoKilapiDado").ToString)
            Venda.FoiRectificadaEN = Reader("FoiRectificada")
            Venda.FoiEfectivadaPP = If(IsDBNull(Reader("FoiEfectivadaPP")) = True, "Vazio", Reader("FoiEfectivadaPP").ToString)
            ' A missing credit-note type defaults to "T".
            Venda.TipoRectificacao = If(IsDBNull(Reader("TipoDeNotaDeCredito")) = True, "T", Reader("TipoDeNotaDeCredito").ToString)
            Venda.ValorLiquido = Venda.ValorVenda


            ' Upper-cased so the comparison with "VAZIO" matches the sentinel set above.
            Dim CodigoF As String = UCase(Venda.AgtCodigoRequisicaoNaFE)

            ' CBool converts the stored text, for example "True" or "0", and throws on other text.
            ' Example: a submitted sale with status "P" and a null request code maps to "Vazio",
            ' so it is shown as "Contingência" rather than "Processando".
            If CBool(Venda.AgtFoiSubmetidoNaFE) Then
                'Venda Submetida 
                If Venda.AgtEstadoAgtNaFE = "V" Then
                    'Venda foi Validado 
                    Venda.AgtEstadoJalnevanFormatadoNaFE = "Validado"
                ElseIf Venda.AgtEstadoAgtNaFE = "I" Then
                    'Foi validado com Erro 
                    Venda.AgtEstadoJalnevanFormatadoNaFE = "Inválido"
                ElseIf Venda.AgtEstadoAgtNaFE = "P" And CodigoF <> "VAZIO" Then
                    'Está a Ser Processado 
                    Venda.AgtEstadoJalnevanFormatadoNaFE = "Processando"
                ElseIf Venda.AgtEstadoAgtNaFE = "P" And CodigoF = "VAZIO" Then
                    'Está em Modo de contingência 
                    Venda.AgtEstadoJalnevanFormatadoNaFE = "Contingência"
                ElseIf Venda.AgtEstadoAgtNaFE = "E" Then
                    'FOI REJEITADA 
                    Venda.AgtEstadoJalnevanFormatadoNaFE = "Rejeitado"
                Else
                    Venda.AgtEstadoJalnevanFormatadoNaFE = "Desconhecido"
                    ' With an unrecognised status letter, the request code is blanked so that no
                    ' code is shown beside "Desconhecido".
                    Venda.AgtCodigoRequisicaoNaFE = ""
                End If
            Else 'Não foi submetido NA FE 
                ' Unsubmitted sales are shown as contingency, and the "Vazio" sentinel is replaced
                ' by an empty code.
                Venda.AgtEstadoJalnevanFormatadoNaFE = "Contingência"
                Venda.AgtCodigoRequisicaoNaFE = ""
            End If


            ListaDadosJS.Add(Venda)
        Loop
        Reader.Close()

        ' The list is empty when no row matches the filters.
        Return ListaDadosJS
        Finally
            Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Declared without a return type, so it returns the JSON string as Object. CDate converts the
    ''' filter's date strings, and an unparseable date throws before any query runs. Query errors
    ''' propagate to the caller, while only serialisation errors fall back to "[]".
    ''' </summary>
    Public Shared Function CRIAR_LISTA_JSON(ByVal JSonRecebido50 As String)
        Dim objresumo As New BalcaoVendaParaMenuFiltro
        objresumo = BalcaoVendaParaMenuFiltro.JSON_PARA_OBJECTO(JSonRecebido50)
        Dim Username50 As String = objresumo.Username
        Dim DataInicio50 As Date = CDate(objresumo.DataInicio)
        Dim DataFim50 As Date = CDate(objresumo.DataFim)
        Dim NomeCliente50 As String = objresumo.NomeCliente
        Dim Tipo1 As String = objresumo.Tipo1
        Dim Tipo2 As String = objresumo.Tipo2
        Dim Tipo3 As String = objresumo.Tipo3
        Dim LISTA_DE_PREVENDAS_PARA_O_JSON_MENU As List(Of BalcaoVendaParaMenu) = New List(Of BalcaoVendaParaMenu)

        LISTA_DE_PREVENDAS_PARA_O_JSON_MENU = LISTAR_VENDAS(Username50, DataInicio50, DataFim50, NomeCliente50, Tipo1, Tipo2, Tipo3)

        Dim JsonResumo As String = "[]"
        Try
            Dim opcionesDeJson As New JsonSerializerOptions()
            ' Indented output makes the JSON larger but does not change its content.
            opcionesDeJson.WriteIndented = True
            JsonResumo = JsonSerializer.Serialize(LISTA_DE_PREVENDAS_PARA_O_JSON_MENU, opcionesDeJson)
        Catch ex As Exception
            ' A serialisation failure yields an empty JSON array rather than an exception.
            JsonResumo = "[]"
        End Try
        Return JsonResumo

    End Function
End Class
