''' <summary>
''' Holds one detail record as auto-implemented properties with no logic or validation of its own.
''' The debt, amount paid this time and residual values each pair a Double with its own text
''' property, so callers must set both halves of each pair themselves. The financial discount is
''' held only as strings.
''' </summary>
Public Class DetalheReciboParaRelatorio

    Public Property CodigoReciboDetalhe As String
    Public Property CodigoRecibo As String

    Public Property CodigoCaeNata As String
    Public Property IdInvoiceDeOrigemAGT As String
    Public Property DataFacturaOrigem As String
    Public Property DescricaoDaLinha As String

    Public Property DescontoFinanceiro As String
    Public Property DescontoFinanceiroTexto As String
    Public Property ValorDaDivida As Double
    Public Property ValorDaDividaTexto As String
    Public Property ValorPagoDestaVez As Double
    Public Property ValorPagoDestaVezTexto As String
    Public Property ValorResidual As Double
    Public Property ValorResidualTexto As String

    Public Property DataRegistoDiario As String
    Public Property CodigoDaVendaOuPS As String
    Public Property CodigoTipoDocumento As String

    Public Property NumeroDaPrestacao As String

End Class
