''' <summary>
''' When the button is clicked, parses the JSON typed into textoJSON through
''' CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN and shows the result's response, request code, error
''' count and error details in four labels.
''' </summary>
Public Class FrmRespostaREGISTO
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim textoJSONRecebido As String = textoJSON.Text

        Dim Reposta2 As New FacturacaoElectronica.ApiErroFacturaPT

        Reposta2 = FacturacaoElectronica.ApiRespostaGEGISTO.CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN(textoJSONRecebido)

        legendaResposta.Text = Reposta2.Resposta
        legendaRequestId.Text = Reposta2.CodigoRequisicao
        legendaTotalErros.Text = Reposta2.TotalErros
        legendaListaErros.Text = Reposta2.DetalheDeErros
    End Sub
End Class
