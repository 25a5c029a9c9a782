Imports Newtonsoft.Json

Public Class ConcluirVendaAPI

    Public Property CodigoVenda As String
    Public Property CodigoTipoDocumento As String
    Public Property NomeFormapagamento As String
    Public Property ValorEntregue As String
    Public Property CodigoMoeda As String
    Public Property DataEnvio As String
    Public Property DescontoFinanceiro As String

    Public Shared Function CRIAR_JSON_PARA_INICIALIZAR_VENDA(Idvenda50 As String, NomeForma50 As String, IdTipoDoc50 As String, IdMoeda50 As String, Entregue50 As Double, Desconto50 As String, DataEnvio50 As String) As String

        Dim DadosBusca As New Dictionary(Of String, String)

        DadosBusca("CodigoVenda") = Idvenda50
        DadosBusca("CodigoTipoDocumento") = IdTipoDoc50
        DadosBusca("NomeFormapagamento") = NomeForma50
        DadosBusca("CodigoMoeda") = IdMoeda50
        ' CStr uses the current culture, so 1500.5 may be sent as "1500,5" on a machine using
        ' a comma decimal separator.
        DadosBusca("ValorEntregue") = CStr(Entregue50)
        DadosBusca("DescontoFinanceiro") = Desconto50
        DadosBusca("DataEnvio") = DataEnvio50

        Return JsonConvert.SerializeObject(DadosBusca, Formatting.Indented)
    End Function

    Public Shared Function CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json50 As String) As ConcluirVendaAPI

        Try
            Dim Resp As ConcluirVendaAPI = JsonConvert.DeserializeObject(Of ConcluirVendaAPI)(Json50)

            ' An empty string deserializes to Nothing, which gives an object whose properties
            ' are all Nothing. The catch path instead gives "" values, so callers can see
            ' either form.
            If Resp Is Nothing Then
                Return New ConcluirVendaAPI()
            Else
                Return Resp
            End If

        Catch ex As Exception
            Return New ConcluirVendaAPI With {
                .CodigoVenda = "",
                .CodigoTipoDocumento = "",
                .NomeFormapagamento = "",
                .CodigoMoeda = "",
                .ValorEntregue = "",
                .DescontoFinanceiro = "",
                .DataEnvio = ""
            }
        End Try
    End Function

End Class
