Imports Newtonsoft.Json

''' <summary>
''' A sale (FT, FR or NC) that the tax authority has not validated, with the action it still needs:
''' the list of FrmEnviaDocumentoNaFE and the count that opens it.
''' </summary>
Public Class VendaSoftwareEnvio
    Inherits VendaSoftware

    Public Property AccaoNecessaaria As String
    Public Property TextoDoBotao As String

    Public Shared Function LISTAR_VENDAS_PARA_REENVIO() As List(Of VendaSoftwareEnvio)
        Dim Lista As New List(Of VendaSoftwareEnvio)
        For Each Venda In VendaSoftware.LISTAR_VENDAS("TODOS", #1/1/2000#, Now.Date.AddDays(1), "", "FT", "FR", "NC", True)
            If Venda.AgtEstadoAgtNaFE <> "V" Then
                Dim Envio = JsonConvert.DeserializeObject(Of VendaSoftwareEnvio)(JsonConvert.SerializeObject(Venda))
                If Not CBool(Venda.AgtFoiSubmetidoNaFE) Then
                    Envio.AccaoNecessaaria = "ENVIAR"
                    Envio.TextoDoBotao = "Enviar"
                ElseIf Venda.AgtEstadoAgtNaFE = "I" Or Venda.AgtEstadoAgtNaFE = "E" Or Venda.AgtEstadoAgtNaFE = "R" Then
                    Envio.AccaoNecessaaria = "REENVIAR"
                    Envio.TextoDoBotao = "Reenviar"
                Else
                    Envio.AccaoNecessaaria = "CONSULTAR"
                    Envio.TextoDoBotao = "Consultar Estado"
                End If
                Lista.Add(Envio)
            End If
        Next
        Return Lista
    End Function

    Public Shared Function QUANTAS_FACTURAS_NAO_FORAM_ENVIADAS() As Integer
        Return LISTAR_VENDAS_PARA_REENVIO().Where(Function(V) V.AccaoNecessaaria = "ENVIAR").Count
    End Function

End Class
