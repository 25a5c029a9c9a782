' Holds one line of a payment receipt as stored in tb100RecibosDePagamentoDetalhes and offers two
' shared OleDb helpers over that table. One loads a single line, matched by receipt code and line
' code, into a new instance; the other rewrites the amount paid on a line together with its debit
' and credit. Each helper opens its own connection from the passed connection string and closes it
' after the command runs. The parameters are positional ? markers, so the order of AddWithValue
' calls must follow the order of the markers in the SQL text.
Imports System.Data.OleDb
Imports Torvalor.AGT
Public Class GlobalReciboPagamentoDetalhe

    ''' <summary>
    ''' Not read from the table by BUSCAR_UM_ITEM_DO_RECIBO, so loaded items keep the default 0.
    ''' </summary>
    Public Property NumeroOrdem As Integer
    Public Property CodigoReciboDetalhe As String
    Public Property CodigoRecibo As String
    Public Property CodigoCaeNata As String
    Public Property IdInvoiceDeOrigemAGT As String
    Public Property DataDocOrigem As Date
    Public Property DescricaoDaLinha As String
    Public Property DescontoFinanceiro As Double
    Public Property ValorDaDivida As Double
    Public Property Debito As Double
    Public Property Credito As Double
    Public Property TaxaDeImposto As Double
    Public Property CodigoTipoImposto As String
    Public Property IdPaisDoImposto As String
    Public Property CodigoTaxaImposto As String
    Public Property PercentagemDaTaxa As Double
    Public Property MontanteDoImposto As Double
    Public Property MotivoDeIsencao As String
    Public Property CodigoMotivoIsencao As String
    Public Property DataRegistoDiario As Date
    Public Property CodigoDaVendaOuPS As String
    Public Property CodigoTipoDopcumento As String
    Public Property Numero_da_prestacao As Integer
    Public Property CodigoDoKilapiDado As String
    ''' <summary>
    ''' Kept as text, and AJUSTAR_VALOR_EM_PAGAMENTO_DO_RECIBO writes it back unchanged.
    ''' </summary>
    Public Property ValorPagoDestaVez As String

    Public Shared Function BUSCAR_UM_ITEM_DO_RECIBO(St50 As String, Codigo_Recibo50 As String, CodigoItem80 As String) As GlobalReciboPagamentoDetalhe
        Dim CC50 As New OleDbConnection
        Dim CMD50 As New OleDbCommand
        Dim DR50 As OleDbDataReader
        CC50.ConnectionString = St50
        ' Open runs before Try, so if opening fails the Finally block is never entered.
        CC50.Open()
        Try

        ' The fragments are joined with no spaces, so each one except the last must end with a
        ' comma. Their column order fixes the reader indices 0 to 23 used below.
        Dim S1 As String = "CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata,"
        Dim S2 As String = "IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, DescontoFinanceiro,"
        Dim S3 As String = "ValorDaDivida, Debito, Credito, TaxaDeImposto,"
        Dim S4 As String = "CodigoTipoImposto, IdPaisDoImposto, CodigoTaxaImposto, PercentagemDaTaxa,"
        Dim S5 As String = "MontanteDoImposto, MotivoDeIsencao, CodigoMotivoIsencao, DataRegistoDiario,"
        Dim S6 As String = "CodigoDaVendaOuPS, CodigoTipoDocumento, NumeroDaPrestacao, CodigoDoKilapiDado, ValorPagoDestaVez"
        Dim SQL As String = S1 + S2 + S3 + S4 + S5 + S6
        Dim CMD_SQL As String
        Dim WH As String = " where CodigoRecibo = ? AND CodigoReciboDetalhe = ?"

        CMD_SQL = "SELECT " & SQL & " FROM tb100RecibosDePagamentoDetalhes" & WH & ""
        CMD50.CommandText = CMD_SQL
        CMD50.CommandType = CommandType.Text
        CMD50.Connection = CC50
        ' A Nothing code is sent as an empty string. OleDb binds by position, so the receipt code
        ' must come first and the detail code second.
        CMD50.Parameters.AddWithValue("?", If(Codigo_Recibo50, ""))
        CMD50.Parameters.AddWithValue("?", If(CodigoItem80, ""))

        DR50 = CMD50.ExecuteReader
        ' When no row matches, the method returns Nothing, and Finally still closes the
        ' connection.
        If Not DR50.Read() Then Return Nothing

        Dim GRD As New GlobalReciboPagamentoDetalhe
        ' Each index must match the column's position in the SELECT list above.
        GRD.CodigoReciboDetalhe = DR50(0)
        GRD.CodigoRecibo = DR50(1)
        GRD.CodigoCaeNata = DR50(2)
        GRD.IdInvoiceDeOrigemAGT = DR50(3)
        GRD.DataDocOrigem = DR50(4)
        GRD.DescricaoDaLinha = DR50(5)
        GRD.DescontoFinanceiro = DR50(6)
        GRD.ValorDaDivida = DR50(7)
        GRD.Debito = DR50(8)
        GRD.Credito = DR50(9)
        GRD.TaxaDeImposto = DR50(10)
        GRD.CodigoTipoImposto = DR50(11)
        GRD.IdPaisDoImposto = DR50(12)
        GRD.CodigoTaxaImposto = DR50(13)
        GRD.PercentagemDaTaxa = DR50(14)
        GRD.MontanteDoImposto = DR50(15)
        GRD.MotivoDeIsencao = DR50(16)
        GRD.CodigoMotivoIsencao = DR50(17)
        GRD.DataRegistoDiario = DR50(18)
        GRD.CodigoDaVendaOuPS = DR50(19)
        GRD.CodigoTipoDopcumento = DR50(20)
        GRD.Numero_da_prestacao = DR50(21)
        GRD.CodigoDoKilapiDado = DR50(22)
        GRD.ValorPagoDestaVez = DR50(23)
        Return GRD
        Finally
            CC50.Close()
        End Try
    End Function

    Public Shared Function AJUSTAR_VALOR_EM_PAGAMENTO_DO_RECIBO(St50 As String, IdDetalheRecibo50 As String, ValorEmPagar50 As String) As Boolean
        Dim CC50 As New OleDbConnection
        Dim CMD50 As New OleDbCommand
        Dim DR50 As OleDbDataReader
        CC50.ConnectionString = St50
        ' Debit and credit come from the same amount with document type "RC". CDbl throws on
        ' non-numeric text before any connection is opened.
        Dim D50 As Double = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO("RC", CDbl(ValorEmPagar50), "D")
        Dim C50 As Double = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO("RC", CDbl(ValorEmPagar50), "C")
        CC50.Open()
        Dim S1 As String = "ValorPagoDestaVez = ?,"
        Dim S2 As String = "Debito = ?, Credito = ?"
        Dim S3 As String = ""
        Dim S4 As String = ""
        Dim SQL As String = S1 + S2 + S3 + S4
        ' Only the detail code selects the row; the receipt code is not part of the filter.
        Dim CMD_SQLcc As String = "UPDATE tb100RecibosDePagamentoDetalhes SET " & SQL & " WHERE CodigoReciboDetalhe = ?"
        CMD50.CommandText = CMD_SQLcc
        CMD50.CommandType = CommandType.Text
        CMD50.Connection = CC50
        CMD50.Parameters.AddWithValue("?", If(ValorEmPagar50, ""))
        CMD50.Parameters.AddWithValue("?", CStr(D50))
        CMD50.Parameters.AddWithValue("?", CStr(C50))
        CMD50.Parameters.AddWithValue("?", If(IdDetalheRecibo50, ""))
        ' ExecuteReader runs the UPDATE, and RecordsAffected then reports how many rows it
        ' changed.
        DR50 = CMD50.ExecuteReader()
        Dim RETORNO As Integer = DR50.RecordsAffected
        CC50.Close()

        ' Returns True only when exactly one row changed. An unknown detail code changes 0 rows
        ' and returns False.
        If RETORNO = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
