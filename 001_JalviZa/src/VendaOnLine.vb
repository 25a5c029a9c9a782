' Sends four identifiers to the invoice-lookup address held in Caminhos.buscarjsondaFactura as a
' JSON POST and returns the reply text unparsed. JSON_PARA_OBJECTO then turns such text into a
' VendaSoftwareOnLine. When the server answers with an error status, its body is returned instead.
' When there is no answer at all, a small fixed error JSON is returned.
Imports System.Net
Imports System.Text
Imports System.IO
Imports Newtonsoft.Json

Public Class VendaOnLine

    Public Shared Function BUSCAR_JSON_DE_UMA_FACTURA(IdEmpresa50 As String, IdVenda50 As String, IdVendaAGT50 As String, IdTipoDoc50 As String) As String
        Dim Resultado As String = ""
        Dim Json As String = ""

        Try

            ' The Try guards only this concatenation. In VB, & treats a Nothing argument as empty
            ' text, so that key gets an empty string value.
            Json = "{""CodigoFactura"":""" & IdVenda50 & """," &
                      """CodigoFacturaAGT"":""" & IdVendaAGT50 & """," &
                      """CodigoTipoDocumento"":""" & IdTipoDoc50 & """," &
                      """CodigoEmpresaEnviado"":""" & IdEmpresa50 & """}"
        Catch ex As Exception
            Return "{""erro"":""Erro ao montar JSON""}"
        End Try

        ' These are process-wide ServicePointManager settings, so they also affect every later
        ' request in the process. With Expect100Continue off, the body is sent without waiting for
        ' a 100 reply.
        System.Net.ServicePointManager.Expect100Continue = False
        ServicePointManager.SecurityProtocol =
            SecurityProtocolType.Tls Or
            SecurityProtocolType.Tls11 Or
            SecurityProtocolType.Tls12

        Dim URL As String = Caminhos.buscarjsondaFactura

        Dim request = CType(HttpWebRequest.Create(URL), HttpWebRequest)
        request.Method = "POST"
        request.ProtocolVersion = HttpVersion.Version11
        request.KeepAlive = False
        request.AllowAutoRedirect = False
        request.ContentType = "application/json; charset=UTF-8"
        request.Accept = "application/json"

        Dim data = Encoding.UTF8.GetBytes(Json)
        ' ContentLength must be the UTF-8 byte count, not the character count. For example, "ção"
        ' is 3 characters but 5 bytes.
        request.ContentLength = data.Length

        ' Opening the request stream lies outside the Try, so connection failures reach the caller
        ' as exceptions rather than as the error JSON.
        Using Str = request.GetRequestStream
            Str.Write(data, 0, data.Length)
        End Using

        Try
            Using response = CType(request.GetResponse(), HttpWebResponse)
                Using reader = New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                    Resultado = reader.ReadToEnd()
                End Using
            End Using

        Catch ex As WebException

            ' A WebException carries a Response for HTTP error statuses such as 404 or 500. DNS
            ' failures and timeouts leave it Nothing.
            If ex.Response IsNot Nothing Then
                Using reader = New StreamReader(ex.Response.GetResponseStream())
                    Resultado = reader.ReadToEnd()
                End Using
            Else
                Resultado = "{""erro"":""Erro na requisição""}"
            End If
        End Try
        Return Resultado

    End Function

    Public Shared Function JSON_PARA_OBJECTO(JSon50 As String) As VendaSoftwareOnLine
        Try
            Return JsonConvert.DeserializeObject(Of VendaSoftwareOnLine)(JSon50)

        Catch ex As Exception
            ' Malformed or mismatched JSON gives Nothing, so callers must check before using the
            ' result.
            Return Nothing
        End Try
    End Function

End Class
