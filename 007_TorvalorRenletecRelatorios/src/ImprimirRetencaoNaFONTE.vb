' Builds withholding-tax report rows from sales records whose daily register date falls within a
' given range. CRIAR_LISTA opens an OleDb connection with the supplied connection string and
' selects the sales table filtered by date, newest first. It turns each record into one instance
' of this class, holding raw amounts, their display text, and company header and footer data.
' Because the class serves as both the row type and the report data, every row repeats the same
' company and title fields. The connection is opened and closed within the call, and callers
' receive the filled list, which is empty when nothing matches.
Imports System.Data.OleDb
Public Class ImprimirRetencaoNaFONTE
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
    Public Property RodapePublicidade As String
    Public Property NomeDeusuario As String
    Public Property DataRegisto As String
    Public Property DataHoraVenda As String
    Public Property CodigoTipoDocumento As String
    Public Property NomeTipoDocumento As String
    Public Property EstadoVendaSige As String
    Public Property EstadoVendaAGT As String
    Public Property ValorLiquidoDavenda As Double
    Public Property ValorLiquidoDavendaTexto As String
    Public Property NomeRetencao As String
    Public Property NomeRetencaoAGT As String
    Public Property ValorRetencao As Double
    Public Property ValorRetencaoTexto As String
    Public Property ValorPago As Double
    Public Property ValorPagoTexto As String
    Public Property GlobalValorLiquido As Double
    Public Property GlobalValorLiquidoTexto As String
    Public Property GlobalValorRetencao As Double
    Public Property GlobalValorRetencaoTexto As String
    ''' <summary>
    ''' DataInicio50 and DataFim50 must be strings that CDate can parse; St50 and Username50 are
    ''' reused both for the query and for loading company data on every row.
    ''' </summary>
    Public Shared Function CRIAR_LISTA(St50 As String, Username50 As String, DataInicio50 As String, DataFim50 As String, CaminhoLogo50 As String) As List(Of ImprimirRetencaoNaFONTE)
        ' Dates are written month-first between # delimiters, which is the form Access-style OleDb
        ' SQL expects for date literals, so day 5 of month 3 becomes 03/05 and is not read as day
        ' 3 of month 5. BETWEEN includes both ends of the range.
        Dim Filtro2 As String = " WHERE (C.DataRegistoDiario BETWEEN #" & CDate(DataInicio50).ToString("MM/dd/yyyy") & "# AND #" & CDate(DataFim50).ToString("MM/dd/yyyy") & "#) "
        Dim Ct As New OleDbConnection, Cmd As New OleDbCommand, DataReader As OleDbDataReader
        Ct.ConnectionString = St50
        Ct.Open()
        Dim Tabela As String, Campos As String, CamposNatureza As String, CamposUtilizador As String, CamposTipoDocumento As String, CampoCodigoSaft As String, Where As String, Complemento As String, ListaCampos As String, OrdemClassificacao As String, Sql As String
        Tabela = "tb03VendasMercadoria as C"
        Campos = "C.GlobalValorVendaBruta, C.GlobalValorLiquidoComImposto, C.GlobalValorRetencaoTotal,"
        CamposTipoDocumento = "C.GlobalValorLiquidoPorPagar, C.NomeRetencaoNaFonte, CodigoTipoRetencaoAGT, C.DescricaoRetencaoAGT,"
        CamposUtilizador = "C.AgtCodigoRequisicaoNaFE,"
        CamposNatureza = "C.NomeCliente, C.DataRegistoDiario, C.TipoDeEmissao,"
        CampoCodigoSaft = "C.CodigoDoDocumentoNoSaft"
        Where = ""
        Complemento = ""

        ' The fragments are joined in this order, and each one except the last ends with a comma,
        ' so the final fragment must have no trailing comma or the SELECT list breaks.
        ListaCampos = Campos + CamposTipoDocumento + CamposUtilizador + CamposNatureza + CampoCodigoSaft + Where + Complemento
        OrdemClassificacao = " ORDER BY C.DataRegistoDiario DESC"

        Sql = "SELECT " & ListaCampos & " FROM " & Tabela & Filtro2 & OrdemClassificacao & ""
        If Sql Is Nothing Then Sql = ""
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Ct
        ' The reader streams rows over the open connection, so the connection must stay open until
        ' the While loop ends.
        DataReader = Cmd.ExecuteReader
        Dim ListaConversa As New List(Of ImprimirRetencaoNaFONTE), Conversa As ImprimirRetencaoNaFONTE, Contador As Integer = 0, GlobalValorSaida As Double
        Dim NumeroAGT As String, DataRegistoDiario As DateTime
        While DataReader.Read
            ' Contador counts the rows read, so NumeroOrdem is a 1-based sequence that follows the
            ' descending date order; the first row is built from 1 and the third from 3, with 3
            ' passed as the length.
            Contador += 1
            Conversa = New ImprimirRetencaoNaFONTE
            Conversa.NumeroOrdem = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 3)

            ' Each DBNull check substitutes a default: 0 for amounts, "----" for text and "--" for
            ' the emission type, so none of these properties is left as Nothing.
            GlobalValorSaida = If(IsDBNull(DataReader("GlobalValorVendaBruta")), 0, DataReader("GlobalValorVendaBruta"))
            Conversa.ValorLiquidoDavenda = If(IsDBNull(DataReader("GlobalValorLiquidoComImposto")), 0, DataReader("GlobalValorLiquidoComImposto"))
            Conversa.ValorRetencao = If(IsDBNull(DataReader("GlobalValorRetencaoTotal")), 0, DataReader("GlobalValorRetencaoTotal"))
            Conversa.ValorPago = If(IsDBNull(DataReader("GlobalValorLiquidoPorPagar")), 0, DataReader("GlobalValorLiquidoPorPagar"))
            Conversa.NomeRetencao = If(IsDBNull(DataReader("NomeRetencaoNaFonte")), "----", DataReader("NomeRetencaoNaFonte").ToString)
            Conversa.NomeRetencaoAGT = If(IsDBNull(DataReader("DescricaoRetencaoAGT")), "----", DataReader("DescricaoRetencaoAGT").ToString)
            NumeroAGT = If(IsDBNull(DataReader("AgtCodigoRequisicaoNaFE")), "----", DataReader("AgtCodigoRequisicaoNaFE").ToString)
            Conversa.NomeCliente = If(IsDBNull(DataReader("NomeCliente")), "----", DataReader("NomeCliente").ToString)
            ' A missing date falls back to today's date. Otherwise the value's string form is
            ' implicitly converted back to DateTime, so the result depends on the current culture.
            DataRegistoDiario = If(IsDBNull(DataReader("DataRegistoDiario")), Now.Date, DataReader("DataRegistoDiario").ToString)
            Conversa.CodigoTipoDocumento = If(IsDBNull(DataReader("TipoDeEmissao")), "--", DataReader("TipoDeEmissao").ToString)
            Conversa.CodigovendaAGT = If(IsDBNull(DataReader("CodigoDoDocumentoNoSaft")), "----", DataReader("CodigoDoDocumentoNoSaft").ToString)

            ' The Double amounts are kept, and their formatted text is produced with currency code
            ' "AOA" and argument 4.
            Conversa.ValorLiquidoDavendaTexto = Eldatix.Converter.COLOCAR_NO_FORMATO_CLIENTE(Conversa.ValorLiquidoDavenda, False, "AOA", 4)
            Conversa.ValorRetencaoTexto = Eldatix.Converter.COLOCAR_NO_FORMATO_CLIENTE(Conversa.ValorRetencao, False, "AOA", 4)
            Conversa.ValorPagoTexto = Eldatix.Converter.COLOCAR_NO_FORMATO_CLIENTE(Conversa.ValorPago, False, "AOA", 4)
            Conversa.GlobalValorLiquido = 7777
            Conversa.GlobalValorLiquidoTexto = Eldatix.Converter.COLOCAR_NO_FORMATO_CLIENTE(Conversa.GlobalValorLiquido, False, "AOA", 4)
            Conversa.GlobalValorRetencao = 7777
            Conversa.GlobalValorRetencaoTexto = Eldatix.Converter.COLOCAR_NO_FORMATO_CLIENTE(Conversa.GlobalValorRetencao, False, "AOA", 4)
            Conversa.DataRegisto = Eldatix.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataRegistoDiario)
            ' DataHoraVenda receives the same day-only text as DataRegisto, so it carries no time.
            Conversa.DataHoraVenda = Conversa.DataRegisto

            ' A new DadosDaEmpresa is created for every row with the same arguments, so the
            ' header, footers, operator and upper-cased company name are identical on all rows.
            Dim Ent As New Torvalor.JalviZa.DadosDaEmpresa(St50, Username50)
            Conversa.CabecalhoParaHorizontal = Ent.CabecalhoDaEmpresa
            Conversa.NomeEmpresa = UCase(Ent.NomeEmpresa)
            Conversa.RodapeBublicidade = Ent.InfoPublicidadeSistema
            Conversa.RodapePublicidade = Ent.InfoPublicidadeSistema
            Conversa.RodapeAGT = Ent.InfoCertificado
            Conversa.CaminhoDaLogo = CaminhoLogo50
            Conversa.TituloRelatorio = "CÁLCULO DA RETENÇÃO NA FONTE"
            ' NomeResponsavel is set to empty, while DataAssinatura, CodigoVenda and NomeDeusuario
            ' are never assigned here and stay Nothing.
            Conversa.NomeResponsavel = ""
            Conversa.NomeOperador = Ent.NomeFuncionarioLogado
            ListaConversa.Add(Conversa)
        End While
        Ct.Close()
        ' Assigning to the function name sets the return value to the accumulated list.
        CRIAR_LISTA = ListaConversa
    End Function
End Class
