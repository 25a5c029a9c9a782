' Loads sales documents from the tb03VendasMercadoria table into VendaSoftware objects for
' listing. LISTAR_VENDAS builds a WHERE clause from its filters and binds the caller's values as
' positional OleDb parameters. It then reads each row into a new object and derives a readable
' electronic-invoice status from the stored AGT state and request code. The class itself only
' holds properties, and most of them are Strings, so numeric and date columns arrive already
' converted to text.
Imports System.Data.OleDb

Public Class VendaSoftware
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

    ''' <summary>
    ''' Declared without a type, so it holds Object; LISTAR_VENDAS never sets it.
    ''' </summary>
    Public Property ListaDeprodutosXML

    Public Property AgtFoiSubmetidoNaFE As String
    Public Property AgtCodigoRequisicaoNaFE As String
    Public Property AgtCodigoReRequisicaoNaFE As String
    Public Property AgtEstadoJalnevanNaFE As String
    Public Property AgtEstadoAgtNaFE As String
    Public Property AgtNumeroFacturaNaFE As String
    ''' <summary>
    ''' Not a table column: LISTAR_VENDAS computes it from AgtFoiSubmetidoNaFE, AgtEstadoAgtNaFE and
    ''' the request code.
    ''' </summary>
    Public Property AgtEstadoJalnevanFormatadoNaFE As String

    Public Property CodigoKilapiDado As String
    Public Property FoiEfectivadaPP As String
    Public Property FoiRectificadaEN As Boolean
    Public Property TipoRectificacao As String
    Public Property CodigoVendaFinalAGT As String
    ''' <summary>
    ''' Returns one object per matching row, in whatever order the reader yields them, because the
    ''' query has no ORDER BY; the list is empty when nothing matches. The three type arguments are
    ''' ORed against TipoDeEmissao, so passing the same code three times filters on a single type.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS(Username50 As String, DataInicio50 As Date, DataFim50 As Date, NomeCliente50 As String, TipoDoc1 As String, Tipo2 As String, Tipo3 As String, MostrarValidados50 As Boolean) As List(Of VendaSoftware)

        Dim ConQuerySuport = " AND (TipoDeEmissao = ? OR TipoDeEmissao = ? OR TipoDeEmissao = ?)"
        ' OleDb binds "?" placeholders by position, so values must be added in the same order
        ' their placeholders are appended to Cl1: the three types first, then the name, then the
        ' username.
        Dim ParametrosDaConsulta As New List(Of String) From {TipoDoc1, Tipo2, Tipo3}

        Dim Cl1 = " WHERE CodigoVenda <> '0'" & ConQuerySuport

        ' The dates are written into the SQL as #MM/dd/yyyy# literals rather than parameters, so
        ' they add no placeholder and do not shift the positions above.
        Cl1 = Cl1 & " AND (DataRegistoDiario BETWEEN " & "#" & DataInicio50.ToString("MM/dd/yyyy") & "#" & " AND " & "#" & DataFim50.ToString("MM/dd/yyyy") & "#" & ") "

        'FILTRAR POR CLINENTE
        If Trim(NomeCliente50) <> "" Then
            Cl1 = Cl1 & " AND NomeCliente LIKE ?"
            ParametrosDaConsulta.Add("%" & NomeCliente50 & "%")
        End If
        If UCase(Username50) <> "TODOS" Then
            Cl1 = Cl1 & " AND Username = ?"
            ParametrosDaConsulta.Add(Username50)
        End If

        If MostrarValidados50 = False Then
            ' SQL "<>" alone would drop rows where AgtEstadoAgtNaFE is null, so those are kept explicitly.
            Cl1 = Cl1 & " AND (AgtEstadoAgtNaFE <> 'V' OR AgtEstadoAgtNaFE IS NULL)"
        End If

        Dim DataInicio As Date = Now.Date
        Dim DataFim As Date = Now.Date

        Dim Conn22 = New OleDbConnection
        Dim cmd23 = New OleDbCommand

        'Abre a conexão
        Conn22.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conn22.Open()

        Dim MeuLeitor As OleDbDataReader = Nothing
        Try
        ' The first reads below use ordinal positions, so reordering this list changes what
        ' MeuLeitor(n) returns; for example, position 14 is TipoDeEmissao and position 16 is
        ' CodigoDoDocumentoNoSaft, which feeds CodigoVendaAGT.
        Dim SqlString As String, CamposTab1, CamposTab2, CamposTab3, CamposTab4, CamposTab5, CamposTab6, CamposTab As String

        CamposTab1 = "CodigoVenda,"
        CamposTab2 = "CodigoCliente, NomeCliente, GlobalValorLiquidoPorPagar, DataRegistoDiario,"
        CamposTab3 = "PrazoEmDias, Username, ValorCliente, ValorCaixa,"
        CamposTab4 = "ValorBanco, DescontoComercial, DescontoFinanceiro, ValorLiquidoEntregue,"
        CamposTab5 = "EstadoDoDocumento, TipoDeEmissao, NifDoCliente, CodigoDoDocumentoNoSaft,"
        CamposTab6 = "AgtFoiSubmetidoNaFE, AgtCodigoRequisicaoNaFE, AgtEstadoJalnevanNaFE, AgtEstadoAgtNaFE,"
        Dim CamposTab7 = "AgtNumeroFacturaNaFE, GlobalValorResidual, CodigoKilapiDado,"
        Dim CamposTab8 = "FoiEfectivadaPP, FoiRectificada, TipoDeNotaDeCredito, CodigoDaPreFactura, CodigoDaPreFacturaAGT, FeCodigoReRequisicao, AgtNumeroFacturaNaFE"

        CamposTab = CamposTab1 & CamposTab2 & CamposTab3 & CamposTab4 & CamposTab5 & CamposTab6 & CamposTab7 & CamposTab8

        Dim EstadoDaVendaPaga As String = ""
        SqlString = "SELECT " & CamposTab & " FROM tb03VendasMercadoria" & Cl1 & ""

        cmd23.CommandText = SqlString
        cmd23.CommandType = CommandType.Text
        cmd23.Connection = Conn22
        For Each Valor In ParametrosDaConsulta
            ' A Nothing filter value is sent as an empty string, so every placeholder always
            ' receives a value.
            cmd23.Parameters.AddWithValue("?", If(Valor, ""))
        Next

        MeuLeitor = cmd23.ExecuteReader()

        Dim TotalVendas = 0.0
        Dim ListaDeVendasSOftware = New List(Of VendaSoftware)
        Dim Cont2 = 0

        While MeuLeitor.Read
            Dim VendaSoftware0 = New VendaSoftware
            Cont2 = Cont2 + 1
            VendaSoftware0.CodigoVendaSige = MeuLeitor(0)
            VendaSoftware0.CodigoCliente = MeuLeitor(1)
            VendaSoftware0.NomeCliente = MeuLeitor(2)
            ' A null total is stored as the text "0", and ValorLiquido later copies this same
            ' text.
            VendaSoftware0.ValorVenda = If(IsDBNull(MeuLeitor("GlobalValorLiquidoPorPagar")), 0, MeuLeitor("GlobalValorLiquidoPorPagar").ToString)
            VendaSoftware0.DataHoraVenda = MeuLeitor(4)
            VendaSoftware0.PrazoEmDias = MeuLeitor(5)
            VendaSoftware0.UsernameDaVenda = MeuLeitor(6)
            VendaSoftware0.ValorCliente = MeuLeitor(7)
            VendaSoftware0.ValorCaixa = MeuLeitor(8)
            VendaSoftware0.ValorBanco = MeuLeitor(9)
            Dim DescontoComercial As Double = MeuLeitor(10)
            Dim DescontoFinanceiro As Double = MeuLeitor(11)
            VendaSoftware0.EstadoDoDocumento = MeuLeitor(13)
            VendaSoftware0.CodigoTipoDocumento = MeuLeitor(14)
            VendaSoftware0.CodigoVendaAGT = MeuLeitor(16)
            VendaSoftware0.AgtFoiSubmetidoNaFE = MeuLeitor(17)
            ' Null AGT fields become the text "Vazio", which the status logic below relies on to
            ' detect a missing request code.
            VendaSoftware0.AgtCodigoRequisicaoNaFE = If(IsDBNull(MeuLeitor("AgtCodigoRequisicaoNaFE")), "Vazio", MeuLeitor("AgtCodigoRequisicaoNaFE").ToString)
            VendaSoftware0.AgtCodigoReRequisicaoNaFE = If(IsDBNull(MeuLeitor("FeCodigoReRequisicao")), "Vazio", MeuLeitor("FeCodigoReRequisicao").ToString)
            VendaSoftware0.AgtEstadoJalnevanNaFE = If(IsDBNull(MeuLeitor("AgtEstadoJalnevanNaFE")), "Vazio", MeuLeitor("AgtEstadoJalnevanNaFE").ToString)
            VendaSoftware0.AgtEstadoAgtNaFE = If(IsDBNull(MeuLeitor("AgtEstadoAgtNaFE")), "Vazio", MeuLeitor("AgtEstadoAgtNaFE").ToString)
            VendaSoftware0.AgtNumeroFacturaNaFE = If(IsDBNull(MeuLeitor("AgtNumeroFacturaNaFE")), "Vazio", MeuLeitor("AgtNumeroFacturaNaFE").ToString)

            VendaSoftware0.ValorResidual = If(IsDBNull(MeuLeitor("GlobalValorResidual")), 0, MeuLeitor("GlobalValorResidual").ToString)

            VendaSoftware0.CodigoPreVendaSige = MeuLeitor("CodigoDaPreFactura").ToString
            VendaSoftware0.CodigoPreVendaAGT = MeuLeitor("CodigoDaPreFacturaAGT").ToString
            VendaSoftware0.CodigoKilapiDado = If(IsDBNull(MeuLeitor("CodigoKilapiDado")), "Vazio", MeuLeitor("CodigoKilapiDado").ToString)
            VendaSoftware0.FoiRectificadaEN = MeuLeitor("FoiRectificada")
            VendaSoftware0.FoiEfectivadaPP = If(IsDBNull(MeuLeitor("FoiEfectivadaPP")), "Vazio", MeuLeitor("FoiEfectivadaPP").ToString)
            ' A missing credit-note type defaults to "T", and a missing AGT invoice number becomes
            ' "N/A" in CodigoVendaFinalAGT.
            VendaSoftware0.TipoRectificacao = If(IsDBNull(MeuLeitor("TipoDeNotaDeCredito")), "T", MeuLeitor("TipoDeNotaDeCredito").ToString)
            VendaSoftware0.CodigoVendaFinalAGT = If(IsDBNull(MeuLeitor("AgtNumeroFacturaNaFE")), "N/A", MeuLeitor("AgtNumeroFacturaNaFE").ToString)
            VendaSoftware0.ValorLiquido = VendaSoftware0.ValorVenda

            ' Despite its name, this is an upper-cased copy of AgtCodigoRequisicaoNaFE, not of the
            ' FeCodigoReRequisicao column. It is taken before that property may be blanked at the
            ' end of the loop.
            Dim FeCodigoReRequisicao As String = UCase(VendaSoftware0.AgtCodigoRequisicaoNaFE)

            'Definição do estado da Factura no SIGEAGT
            If VendaSoftware0.AgtFoiSubmetidoNaFE = True Then
                If VendaSoftware0.AgtEstadoAgtNaFE = "V" Then
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Validado"

                ElseIf VendaSoftware0.AgtEstadoAgtNaFE = "I" Then
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Inválido"

                ElseIf VendaSoftware0.AgtEstadoAgtNaFE = "P" And FeCodigoReRequisicao <> "VAZIO" Then
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Submetido"

                ElseIf VendaSoftware0.AgtEstadoAgtNaFE = "P" And FeCodigoReRequisicao = "VAZIO" Then
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Contingência"

                ElseIf VendaSoftware0.AgtEstadoAgtNaFE = "E" Or VendaSoftware0.AgtEstadoAgtNaFE = "R" Then
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Rejeitado"
                    VendaSoftware0.AgtCodigoRequisicaoNaFE = VendaSoftware0.AgtCodigoRequisicaoNaFE

                ElseIf VendaSoftware0.AgtEstadoAgtNaFE = "" Or VendaSoftware0.AgtEstadoAgtNaFE = "D" Then
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Processando"
                    VendaSoftware0.AgtCodigoRequisicaoNaFE = VendaSoftware0.AgtCodigoRequisicaoNaFE
                Else
                    VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Desconhecido"
                    VendaSoftware0.AgtCodigoRequisicaoNaFE = VendaSoftware0.AgtCodigoRequisicaoNaFE
                End If

            Else
                ' Unsubmitted documents are shown as "Contingência" whatever their AGT state.
                VendaSoftware0.AgtEstadoJalnevanFormatadoNaFE = "Contingência"
                VendaSoftware0.AgtCodigoRequisicaoNaFE = VendaSoftware0.AgtCodigoRequisicaoNaFE
            End If

            ' Once the status is derived, the "Vazio" marker for the request code is replaced by
            ' an empty string. Other fields keep "Vazio".
            If FeCodigoReRequisicao = "VAZIO" Then
                VendaSoftware0.AgtCodigoRequisicaoNaFE = ""
            End If

            ListaDeVendasSOftware.Add(VendaSoftware0)
        End While

        'Fechamos a conexão
        Conn22.Close()
        Return ListaDeVendasSOftware
        Finally
            ' Runs on both success and failure, so the reader and connection are released even if
            ' a cast above throws. Closing the connection a second time after the explicit Close
            ' is harmless.
            If MeuLeitor IsNot Nothing Then MeuLeitor.Close()
            Conn22.Close()
        End Try
    End Function

End Class
