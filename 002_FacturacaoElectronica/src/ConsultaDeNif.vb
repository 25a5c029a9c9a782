' Looks up a taxpayer through the tax authority's NIF endpoint and turns the reply into a
' ConsultaDeNif. ConsultarNIF does not let request failures escape. On success it returns the
' server's body, and on failure it returns a generated JSON in the same ObterContribuinte shape,
' with a source tag in numeroNIF. CONVERTER_JSON_PARA_CONSULTA_NIF reads that nested shape and
' fills every missing value with "Vazio". FromJson maps fields found directly under
' ObterContribuinte instead, and returns Nothing on any error.
Imports System
Imports System.Net
Imports System.IO
Imports System.Text
Imports Eldatix

Public Class ConsultaDeNif

    ''' <summary>
    ''' These fields hold one lookup's result. The converter sets each one to "Vazio" when it is
    ''' absent.
    ''' </summary>
    Public Property mensagem As String
    Public Property numeroNIF As String
    Public Property nome As String
    Public Property tipoContribuinte As String
    Public Property estadoContribuinte As String
    Public Property regimeIva As String
    Public Property indicadorNaoResidente As String

    Public Sub New()
    End Sub

    Public Shared Function ConsultarNIF(ByVal CaminhoAPI50 As String, ByVal tipoDocumento As String, ByVal numeroDocumento As String, ByVal username As String, ByVal password As String) As String
        Try
            ' Values are appended as given. For example, tipoDocumento "T" and numeroDocumento
            ' "500" produce "?tipoDocumento=T&numeroDocumento=500" after the endpoint.
            Dim url As String = CaminhoAPI50 & "?tipoDocumento=" & tipoDocumento & "&numeroDocumento=" & numeroDocumento

            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            request.Method = "GET"
            request.Accept = "application/json"

            ' This is HTTP Basic authentication, the Base64 of "username:password". ASCII encoding
            ' turns any non-ASCII character into '?'.
            Dim credentials As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(username & ":" & password))
            request.Headers.Add("Authorization", "Basic " & credentials)

            ' GetResponse throws a WebException on any non-success HTTP status, so only successful
            ' bodies are returned here.
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                    Return reader.ReadToEnd()
                End Using
            End Using

        Catch ex As WebException
            Dim Mensagem50 As String = "Falha de comunicação"
            Dim MensagemSigenatica50 As String = "Erro"
            ' A non-null Response means the server answered with an error status. Its body becomes
            ' the message, tagged "API". With no response, as after a connection failure, the
            ' exception text is tagged "INTERNET".
            If ex.Response IsNot Nothing Then
                Using errorResponse As HttpWebResponse = CType(ex.Response, HttpWebResponse)
                    Using reader As StreamReader = New StreamReader(errorResponse.GetResponseStream())
                        Mensagem50 = reader.ReadToEnd()
                        MensagemSigenatica50 = "API"
                    End Using
                End Using
            Else
                Mensagem50 = ex.Message
                MensagemSigenatica50 = "INTERNET"
            End If
            Return GERAR_JSON_PADRAO_ERRO(Mensagem50, MensagemSigenatica50)

        Catch ex As Exception
            ' Any other exception is tagged "ANGOGESTAO", so callers can tell the three failure
            ' sources apart by reading numeroNIF.
            Dim Mensagem50 As String = ex.Message
            Dim MensagemSigenatica50 As String = "ANGOGESTAO"
            Return GERAR_JSON_PADRAO_ERRO(Mensagem50, MensagemSigenatica50)
        End Try
    End Function

    Private Shared Function GERAR_JSON_PADRAO_ERRO(ByVal Mensagem50 As String, ByVal MensagemSigenatica50 As String) As String

        ' Double quotes in the message are replaced by single quotes so they do not end the JSON
        ' string early. The remaining contribuinte fields are fixed to "Vazio".
        Return "{
                ""ObterContribuinte"": {
                ""mensagem"": """ & Mensagem50.Replace("""", "'") & """,
                ""contribuinte"": {
                  ""numeroNIF"": """ & MensagemSigenatica50 & """,
                  ""nome"": ""Vazio"",
                  ""tipoContribuinte"": ""Vazio"",
                  ""estadoContribuinte"": ""Vazio"",
                  ""regimeIva"": ""Vazio"",
                  ""indicadorNaoResidente"": ""Vazio""
                }
              }
            }"
    End Function

    Public Shared Function CONVERTER_JSON_PARA_CONSULTA_NIF(ByVal JsonRecebido50 As String) As ConsultaDeNif
        Dim Resultado As New ConsultaDeNif()

        ' Parse throws on text that is not a JSON object, and nothing here catches it, unlike in
        ' FromJson.
        Dim root As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(JsonRecebido50)
        ' A missing ObterContribuinte key gives Nothing, and the ?. chains below then fall back to
        ' "Vazio".
        Dim obter = CType(root("ObterContribuinte"), Newtonsoft.Json.Linq.JObject)

        Resultado.mensagem = If(obter?("mensagem")?.ToString(), "Vazio")
        Dim contribuinte As Newtonsoft.Json.Linq.JObject = CType(obter?("contribuinte"), Newtonsoft.Json.Linq.JObject)

        If contribuinte Is Nothing Then
            Resultado.numeroNIF = "Vazio"
            Resultado.nome = "Vazio"
            Resultado.tipoContribuinte = "Vazio"
            Resultado.estadoContribuinte = "Vazio"
            Resultado.regimeIva = "Vazio"
            Resultado.indicadorNaoResidente = "Vazio"
        Else
            Resultado.numeroNIF = If(contribuinte?("numeroNIF")?.ToString(), "Vazio")
            Resultado.nome = If(contribuinte?("nome")?.ToString(), "Vazio")
            Resultado.tipoContribuinte = If(contribuinte?("tipoContribuinte")?.ToString(), "Vazio")
            Resultado.estadoContribuinte = If(contribuinte?("estadoContribuinte")?.ToString(), "Vazio")
            Resultado.regimeIva = If(contribuinte?("regimeIva")?.ToString(), "Vazio")
            Resultado.indicadorNaoResidente = If(contribuinte?("indicadorNaoResidente")?.ToString(), "Vazio")
        End If

        Return Resultado
    End Function

    ''' <summary>
    ''' Properties are matched directly under ObterContribuinte, not inside a nested contribuinte
    ''' object. With the nested shape, only mensagem can be filled.
    ''' </summary>
    Public Shared Function FromJson(ByVal json As String) As ConsultaDeNif
        Try
            Dim root As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(json)
            Dim obter = root("ObterContribuinte")
            Dim resultado = obter.ToObject(Of ConsultaDeNif)()

            ' The result is copied field by field into a fresh instance before it is returned.
            Dim dto As New ConsultaDeNif() With {
                .mensagem = resultado.mensagem,
                .numeroNIF = resultado.numeroNIF,
                .nome = resultado.nome,
                .tipoContribuinte = resultado.tipoContribuinte,
                .estadoContribuinte = resultado.estadoContribuinte,
                .regimeIva = resultado.regimeIva,
                .indicadorNaoResidente = resultado.indicadorNaoResidente
            }

            Return dto
        Catch ex As System.Exception
            ' Any failure, such as bad JSON or a missing ObterContribuinte key, returns Nothing
            ' instead of throwing.
            Return Nothing
        End Try
    End Function

End Class
