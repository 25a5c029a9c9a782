Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Torvalor

Partial Public Class Document

    ''' <summary>
    ''' One document a sale in tb03VendasMercadoria gives, per AGT code (CodigoDoDocumentoNoSaft) in
    ''' the list, with its lines (GeralFE2), its buyer (DadosDoCliente) and its JWS signature: the
    ''' document's own JSON, signed with the company key.
    ''' </summary>
    Public Shared Function CRIAR_LISTA_DE_DOCUMENTOS(ByVal St50 As String, ByVal ListaDeIdVendasAGT50 As List(Of String),
                                                     ByVal NifEmpresa50 As String, ByVal ChavePrivadaLoja50 As String,
                                                     ByVal EhReenvio50 As Boolean, ByVal EmDiagnostico50 As Boolean) As List(Of Document)
        Dim Lista As New List(Of Document)
        For Each IdVendaAGT In ListaDeIdVendasAGT50
            Dim Con50 As New OleDbConnection(St50)
            Dim cmd50 As New OleDbCommand
            Con50.Open()
            cmd50.CommandText = "SELECT CodigoVenda, TipoDeEmissao, DataRegistoDiario, CodigoCliente, EstadoDoDocumento, GlobalValorLiquidoComImposto, FormasDePagamento FROM tb03VendasMercadoria WHERE CodigoDoDocumentoNoSaft = ?"
            cmd50.CommandType = CommandType.Text
            cmd50.Connection = Con50
            cmd50.Parameters.AddWithValue("?", IdVendaAGT)
            Dim Dr50 As OleDbDataReader = cmd50.ExecuteReader
            Dr50.Read()
            Dim CodigoVenda As String = Dr50(0)
            Dim Doc As New Document
            Doc.documentNo = IdVendaAGT
            Doc.taxPayerCountry = "AO"
            Doc.documentType = Dr50(1)
            Doc.taxpayerRegistrationNumber = NifEmpresa50
            Doc.issueDate = Converter.FORMATAR_DATA_AAAA_MM_DD(Dr50(2))
            Doc.status = Dr50(4).ToString
            Doc.totalAmount = If(IsDBNull(Dr50(5)), 0, Converter.DEFINIR_PRECISAO_DECIMAL(Dr50(5), 2))
            Dim Formas = ModoPgmtoConverter11.DE_TEXTO_PARA_LISTA(Dr50(6).ToString)
            If Formas.Count > 0 Then Doc.paymentMethod = Formas(0).CodigoAGT
            Dim IdCliente As String = Dr50(3).ToString
            Con50.Close()

            Dim Cliente As New DadosDoCliente(St50, IdCliente)
            Doc.buyerCustomerPartyNo = IdCliente
            Doc.buyerTaxRegistrationNumber = Cliente.NifCliente
            Doc.buyerCustomerName = Cliente.NomeCliente
            Doc.buyerCustomerCountryCode = Cliente.CodigoPais
            Doc.buyerCustomerAddress = Cliente.EnderecoCliente
            Doc.lines = New GeralFE2(St50, CodigoVenda, Doc.documentType).ListaDeProdutos

            Dim Payload As String = JsonConvert.SerializeObject(Doc, New JsonSerializerSettings With {.NullValueHandling = NullValueHandling.Ignore})
            Doc.jwsDocumentSignature = AssinaturaDigitalFE.ASSINATURA_GERAL1(Payload, ChavePrivadaLoja50, EmDiagnostico50)
            Lista.Add(Doc)
        Next
        Return Lista
    End Function

End Class
