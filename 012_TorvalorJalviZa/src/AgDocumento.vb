Imports Newtonsoft.Json

''' <summary>
''' O documento de venda completo (empresa, cliente, informação, totais, linhas e quadros) que
''' CriadorDefacturaJSON converte em JSON e que MinhaVenda e FrmUniversalFacturaA4 lêem de volta.
''' </summary>
Public Class AgDocumento
    Public Property CodigoDocumento As String
    Public Property CodigoDocumentoAGT As String
    Public Property CodigoRequisicao As String
    Public Property CodigoTipoDocumento As String
    Public Property DataDocuemnto As String
    Public Property DataHoraDocumento As String
    Public Property EstadoDocumentoAGT As String
    Public Property AgtFoiSubmetidoNaFeEN As String
    Public Property QuatroDigitosHash As String
    Public Property InformacaoCertificado As String
    Public Property EnderecoEntrega As String
    Public Property EnderecoFacturacao As String
    Public Property Emissor As AgEmissor
    Public Property Empresa As AgEmpresa
    Public Property Cliente As AgCliente
    Public Property InformacaoGeral As AgInformacao
    Public Property TotaisDocumento As AgTotais
    Public Property Produtos As List(Of AgProdutos)
    Public Property Impostos As List(Of AgImposto)
    Public Property MotivosIsencao As List(Of AgMotivo)
    Public Property Retencoes As List(Of AgRetencao)
    Public Property FormasdePagamento As List(Of AgFormaPagamento)
    Public Property CoordenadasBancarias As List(Of AgBanco)

    Public Sub New()
    End Sub

    Public Sub New(Empresa50 As AgEmpresa, Cliente50 As AgCliente, Informacao50 As AgInformacao, Totais50 As AgTotais, Produtos50 As List(Of AgProdutos), Impostos50 As List(Of AgImposto), Motivos50 As List(Of AgMotivo), Retencoes50 As List(Of AgRetencao), FormasDePagamento50 As List(Of AgFormaPagamento), Bancos50 As List(Of AgBanco))
        Empresa = Empresa50
        Cliente = Cliente50
        InformacaoGeral = Informacao50
        TotaisDocumento = Totais50
        Produtos = Produtos50
        Impostos = Impostos50
        MotivosIsencao = Motivos50
        Retencoes = Retencoes50
        FormasdePagamento = FormasDePagamento50
        CoordenadasBancarias = Bancos50
    End Sub

    Public Shared Function CONVERTER_DE_DOCUMENTO_PARA_JSON1(Documento50 As AgDocumento) As String
        Return JsonConvert.SerializeObject(Documento50, Formatting.Indented)
    End Function

    Public Shared Function CONVERTER_DE_JSON_PARA_DOCUMENTO11(Json50 As String) As AgDocumento
        Return JsonConvert.DeserializeObject(Of AgDocumento)(Json50)
    End Function
End Class
