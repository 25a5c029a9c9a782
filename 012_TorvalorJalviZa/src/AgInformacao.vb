''' <summary>
''' Gathers a sale's header data into one object, mostly as strings: currency and exchange rate,
''' operator, comments, certificate and advertising text, and the sale, shipping and due dates. It
''' is built through the shared CRIAR factory, which also sets fixed defaults for fields that have
''' no parameter.
''' </summary>
Public Class AgInformacao
    Public Property TaxaDeCambioMoeda As String
    Public Property Username As String
    Public Property NomeUtilizador As String
    Public Property InfoCertificado As String
    Public Property Comentario1 As String
    Public Property Comentario2 As String
    Public Property InfoPublicidade As String
    Public Property CodigoMoeda As String
    Public Property NomeMoeda As String
    Public Property DataVenda As String
    Public Property DataHoraVenda As String
    Public Property DataEnvio As String
    Public Property DataHoraEntrega As String
    Public Property DataVencimento As String
    Public Property PrazoEmDias As String
    Public Property TaxaDeJuros As String
    Public Property NumeroPrestacoes As Integer
    Public Property CodigoPreFactura As String
    Public Property CodigoPreFacturaAGT As String
    Public Property CaeNata As String
    Public Property CaeAGT As String


    Public Shared Function CRIAR(TaxaCambio50 As String, User50 As String, NomeOperador50 As String, InfoCertificado50 As String, Comentario1 As String, Comentario250 As String, InfoPublicidade50 As String,
                                 CodigoMoeda50 As String, NomeMoeda50 As String, DataVenda50 As Date, DataHoraVenda50 As Date, DataEnvio50 As Date, DiasVencimento50 As String) As AgInformacao
        Dim DataVencimento As Date
        ' The due date is the sale date plus DiasVencimento50 days converted with CDbl, so a
        ' non-numeric value throws. For example, "30" gives a date 30 days after the sale, and
        ' "0.5" adds 12 hours.
        DataVencimento = DataVenda50.AddDays(CDbl(DiasVencimento50))

        Dim Obj As New AgInformacao
        Obj.TaxaDeCambioMoeda = TaxaCambio50
        Obj.Username = User50
        Obj.NomeUtilizador = NomeOperador50
        Obj.InfoCertificado = InfoCertificado50
        Obj.Comentario1 = Comentario1
        Obj.Comentario2 = Comentario250
        Obj.InfoPublicidade = InfoPublicidade50

        Obj.CodigoMoeda = CodigoMoeda50
        Obj.NomeMoeda = NomeMoeda50
        ' Dates are stored as CStr text in the current culture's format.
        Obj.DataVenda = CStr(DataVenda50)
        Obj.DataHoraVenda = CStr(DataHoraVenda50)
        Obj.DataEnvio = CStr(DataEnvio50)
        ' DataHoraEntrega reuses the shipping date.
        Obj.DataHoraEntrega = CStr(DataEnvio50)
        Obj.DataVencimento = CStr(DataVencimento)
        ' These defaults ignore DiasVencimento50: PrazoEmDias stays "0" even when a later due date
        ' was computed. "Vazio" marks the empty codes, the same marker AgFormaPagamento treats as
        ' no data.
        Obj.PrazoEmDias = CStr(0)
        Obj.TaxaDeJuros = CStr(0)
        Obj.NumeroPrestacoes = 1
        Obj.CodigoPreFactura = "Vazio"
        Obj.CodigoPreFacturaAGT = "Vazio"
        Obj.CaeNata = "Vazio"
        Obj.CaeAGT = "Vazio"
        Return Obj
    End Function

End Class
