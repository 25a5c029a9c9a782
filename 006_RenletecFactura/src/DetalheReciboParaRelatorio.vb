''' <summary>
''' Data holder for one receipt detail line, with each monetary amount kept as a Double plus a
''' separate String property; nothing here links the two, so each must be set on its own.
''' </summary>
Public Class DetalheReciboParaRelatorio
    Public Property CodigoReciboDetalhe As String
    Public Property CodigoRecibo As String
    Public Property CodigoCaeNata As String
    Public Property IdInvoiceDeOrigemAGT As String
    Public Property DataFacturaOrigem As String
    Public Property DescricaoDaLinha As String
    ''' <summary>
    ''' Unlike the other amounts, this discount and its text counterpart are both String, with no
    ''' numeric property.
    ''' </summary>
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
