' Sends an invoice as JSON by HTTP POST with Basic authentication and turns the service's JSON
' reply into result objects. REGISTAR_FACTURA_FE_REST returns the raw reply text in every outcome:
' the success body, the body of an error status, or an exception message. That text can then go to
' CONVERTER_JSON_PARA_REGISTAR_FACTURA, which gives a RegistarFactura, or to
' CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN, which builds an ApiErroFacturaPT summary with a success
' flag, error count and readable error text. Both converters catch their own parsing failures and
' use "Vazio" when there is no request id.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Module Paranada
    Public AssinaturaJW As String = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
End Module
Public Class ProgramadorFE2

    ''' <summary>
    ''' Shared property, so one value applies to all callers and can be changed at runtime; it
    ''' starts at 5.
    ''' </summary>
    Public Shared Property MaximoDocNumaRequisicao As Integer = 5

End Class

Public Class RegistarFactura
    Public requestID As String
    Public errorList As List(Of String)

    Public Shared Function REGISTAR_FACTURA_FE_REST(FacturaJson50 As String, Url50 As String, User50 As String, Senha50 As String) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(Url50), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Accept = "application/json"

        ' The credentials are joined as "user:password" in UTF-8 and then Base64-encoded, so user
        ' "a" with password "b" becomes "YTpi".
        Dim authString As String = Convert.ToBase64String(Encoding.UTF8.GetBytes(User50 & ":" & Senha50))
        request.Headers(HttpRequestHeader.Authorization) = "Basic " & authString

        Dim data As Byte() = Encoding.UTF8.GetBytes(FacturaJson50)
        ' ContentLength must be the byte count, not the character count, because UTF-8 uses two
        ' bytes for characters such as "ç".
        request.ContentLength = data.Length

        ' Opening and writing the request stream happens outside the Try, so exceptions from this
        ' step reach the caller.
        Using stream As Stream = request.GetRequestStream()
            stream.Write(data, 0, data.Length)
        End Using

        ' HttpWebRequest throws WebException for non-success status codes, so the error body is
        ' read in the Catch.
        Try
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                Using reader As New StreamReader(response.GetResponseStream())
                    Dim responseText As String = reader.ReadToEnd()
                    ' fazer nada aqui ,este JsonString só é util caso tenhamos de verificar erros na API da FE
                    Return responseText
                End Using
            End Using
        Catch ex As WebException
            ' A status error still carries the server's body, which is returned so it can be
            ' parsed like a normal reply.
            If ex.Response IsNot Nothing Then
                Using reader As New StreamReader(ex.Response.GetResponseStream())
                    Return reader.ReadToEnd()
                End Using
            End If
            ' When there is no response at all, for example a timeout or name lookup failure, the
            ' message text is returned; it is not JSON, so CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN
            ' reports it as a wrong format.
            Return ex.Message
        End Try
    End Function

    Public Shared Function CONVERTER_JSON_PARA_REGISTAR_FACTURA(JsonRecebido50 As String) As RegistarFactura
        Dim RegistarFactura80 As New RegistarFactura
        Try
            ' DeserializeObject can return Nothing, for example for the literal null, which the
            ' next line replaces with an empty instance.
            RegistarFactura80 = JsonConvert.DeserializeObject(Of RegistarFactura)(JsonRecebido50)
            If RegistarFactura80 Is Nothing Then RegistarFactura80 = New RegistarFactura
            ' "Vazio" marks a reply that has no usable request id.
            If String.IsNullOrWhiteSpace(RegistarFactura80.requestID) Then
                RegistarFactura80.requestID = "Vazio"
            End If
        Catch
            ' When deserialization throws, the assignment never happens, so this sets fields on
            ' the fresh instance created above.
            RegistarFactura80.requestID = "Vazio"
            RegistarFactura80.errorList = New List(Of String)
        End Try
        Return RegistarFactura80
    End Function


End Class

Public Class ApiRespostaGEGISTO
    Public Property requestID As String
    Public Property errorList As List(Of ApiErroFactura)

    ''' <summary>
    ''' The result starts as an error with "Vazio" and zero errors, so every early return below only
    ''' needs to set the detail text.
    ''' </summary>
    Public Shared Function CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN(JsonString80 As String) As ApiErroFacturaPT
        ' se o JsonString50 for VAZIO ou Se estiver em formato Errado (ex: HTML ou XML)
        Dim ApiErroFacturaPT80 As New ApiErroFacturaPT() With {
        .Resposta = "Erro",
        .CodigoRequisicao = "Vazio",
        .DetalheDeErros = "",
        .TotalErros = 0,
        .FoiRegistado = False
    }

        ' Only object-shaped JSON is accepted, so a JSON array, HTML or XML reply is rejected
        ' before deserialization.
        If String.IsNullOrWhiteSpace(JsonString80) OrElse Not JsonString80.TrimStart().StartsWith("{") Then
            ApiErroFacturaPT80.DetalheDeErros = "Resposta em formato incorrecto (não é JSON)"
            Return ApiErroFacturaPT80
        End If

        Try
            Dim ApiRespostaGEGISTO80 = JsonConvert.DeserializeObject(Of ApiRespostaGEGISTO)(JsonString80)

            If ApiRespostaGEGISTO80 Is Nothing Then
                ApiErroFacturaPT80.DetalheDeErros = "JSON inválido ou não reconhecido"
                Return ApiErroFacturaPT80
            End If

            ' Success depends only on whether requestID is present. A reply with an id and a
            ' non-empty errorList still gives "Sucesso" and FoiRegistado True, with TotalErros
            ' above zero.
            If String.IsNullOrWhiteSpace(ApiRespostaGEGISTO80.requestID) Then
                ApiErroFacturaPT80.Resposta = "Erro"
                ApiErroFacturaPT80.CodigoRequisicao = "Vazio"
            Else
                ApiErroFacturaPT80.Resposta = "Sucesso"
                ApiErroFacturaPT80.CodigoRequisicao = ApiRespostaGEGISTO80.requestID

                ApiErroFacturaPT80.FoiRegistado = True
            End If

            If ApiRespostaGEGISTO80.errorList IsNot Nothing AndAlso ApiRespostaGEGISTO80.errorList.Count > 0 Then
                For Each erro In ApiRespostaGEGISTO80.errorList
                    ' Entries without idError are skipped and are neither counted nor shown.
                    If erro IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(erro.idError) Then
                        ApiErroFacturaPT80.TotalErros += 1
                        Dim metadeUm As String = "[ID Erro: " & erro.idError & "] [DOC: " & erro.documentNo & "] - Descrição: " & erro.descriptionError

                        ' A newline goes only between entries, so two errors give "[ID Erro: E1]
                        ' [DOC: D1] - Descrição: x", a line break, then the second entry.
                        ApiErroFacturaPT80.DetalheDeErros &= If(String.IsNullOrEmpty(ApiErroFacturaPT80.DetalheDeErros), "", vbNewLine) & metadeUm
                    End If
                Next
                ' A list in which every entry lacked idError is reported the same way as an empty
                ' list.
                If ApiErroFacturaPT80.TotalErros = 0 Then ApiErroFacturaPT80.DetalheDeErros = "Nenhum Erro"
            Else
                ApiErroFacturaPT80.DetalheDeErros = "Nenhum Erro"
                ApiErroFacturaPT80.TotalErros = 0
            End If
        Catch ex As Exception
            ' Exceptions here come mostly from DeserializeObject, for example malformed JSON or a
            ' field whose type does not match.
            ApiErroFacturaPT80.Resposta = "Erro"
            ApiErroFacturaPT80.DetalheDeErros = "Erro ao processar JSON: " & ex.Message
            ApiErroFacturaPT80.TotalErros = 0
        End Try
        Return ApiErroFacturaPT80
    End Function

End Class

''' <summary>
''' Summary returned to callers; FoiRegistado is True only when a requestID was found.
''' </summary>
Public Class ApiErroFacturaPT
    Public Property Resposta As String
    Public Property CodigoRequisicao As String
    Public Property DetalheDeErros As String
    Public Property TotalErros As Integer
    Public Property FoiRegistado As Boolean
End Class

''' <summary>
''' One item of the errorList array that CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN reads.
''' </summary>
Public Class ApiErroFactura
    Public Property idError As String
    Public Property documentNo As String
    Public Property descriptionError As String

End Class

Public Class RespostaDoEnvioDeFactura
    Public Property requestID As String
    ''' <summary>
    ''' This errorList is a single object, so it binds only when the JSON errorList is an object and
    ''' not an array.
    ''' </summary>
    Public Property errorList As RespostaDoEnvioDeFacturaListaDeErros

End Class
Public Class RespostaDoEnvioDeFacturaListaDeErros
    Public Property idError As String
    Public Property documentNo As String
    Public Property descriptionError As String
End Class
