' Stand-in for the software vendor's API (the addresses of the missing Caminhos module), for tests
' and tries on this machine only. On 127.0.0.1 it serves:
'   POST /Listar_vendas          the vendor's invoices to this company (facturas.json), filtered by
'                                DataInicio/DataFim and NomeOuNif;
'   POST /buscarjsondaFactura    one invoice's document JSON, by CodigoFactura or CodigoFacturaAGT;
'   POST /gravaractivacaodelicenca and /buscarumalicencaporfacturaagt: licence requests, always refused.
' Use: mono VendorApi.exe [port]   (or the VENDOR_API_PORTA environment variable; default 8382).
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json.Linq

Module Programa
    Sub Main(args As String())
        Dim Porta As String = If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("VENDOR_API_PORTA"), "8382"))
        Dim Facturas = JArray.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "facturas.json")))
        Dim Servidor As New HttpListener
        Servidor.Prefixes.Add("http://127.0.0.1:" & Porta & "/")
        Servidor.Prefixes.Add("http://localhost:" & Porta & "/")
        Servidor.Start()
        Console.WriteLine("VendorApi em http://127.0.0.1:" & Porta & "/")
        While True
            Dim Contexto = Servidor.GetContext()
            Try
                Dim Pedido As JObject
                Using Leitor As New StreamReader(Contexto.Request.InputStream, Encoding.UTF8)
                    Dim Corpo = Leitor.ReadToEnd()
                    Pedido = If(Corpo.Trim() = "", New JObject(), JObject.Parse(Corpo))
                End Using
                Select Case Contexto.Request.Url.AbsolutePath.ToLowerInvariant()
                    Case "/listar_vendas"
                        RESPONDER(Contexto, 200, New JArray(Facturas.Where(Function(f) FILTRO(Pedido, f("Venda"))).Select(Function(f) f("Venda"))).ToString())
                    Case "/buscarjsondafactura"
                        Dim Factura = Facturas.FirstOrDefault(Function(f) CStr(f("Venda")("CodigoVendaSige")) = CStr(Pedido("CodigoFactura")) OrElse
                                                                  CStr(f("Venda")("CodigoVendaAGT")) = CStr(Pedido("CodigoFacturaAGT")))
                        If Factura Is Nothing Then
                            RESPONDER(Contexto, 404, "{""erro"":""Factura não encontrada""}")
                        Else
                            RESPONDER(Contexto, 200, Factura("Documento").ToString())
                        End If
                    Case "/gravaractivacaodelicenca", "/buscarumalicencaporfacturaagt"
                        RESPONDER(Contexto, 200, "{""Mensagem"":""Licença recusada"",""ComSucesso"":false,""NifDaEmpresa"":""""}")
                    Case Else
                        RESPONDER(Contexto, 404, "{""erro"":""Rota não encontrada""}")
                End Select
            Catch ex As Exception
                RESPONDER(Contexto, 400, "{""erro"":""" & ex.Message.Replace("""", "'") & """}")
            End Try
        End While
    End Sub

    ''' <summary>The period (when both dates can be read) and a piece of the client's name or NIF.</summary>
    Private Function FILTRO(Pedido As JObject, Venda As JToken) As Boolean
        Dim Inicio, Fim, Data As Date
        If Date.TryParse(CStr(Pedido("DataInicio")), Inicio) AndAlso Date.TryParse(CStr(Pedido("DataFim")), Fim) AndAlso
           Date.TryParse(CStr(Venda("DataHoraVenda")), Data) AndAlso (Data.Date < Inicio.Date OrElse Data.Date > Fim.Date) Then Return False
        Dim NomeOuNif = If(CStr(Pedido("NomeOuNif")), "").ToUpperInvariant()
        Return CStr(Venda("NomeCliente")).ToUpperInvariant().Contains(NomeOuNif) OrElse CStr(Venda("NifCliente")).Contains(NomeOuNif)
    End Function

    Private Sub RESPONDER(Contexto As HttpListenerContext, Estado As Integer, Corpo As String)
        Dim Bytes = Encoding.UTF8.GetBytes(Corpo)
        Contexto.Response.StatusCode = Estado
        Contexto.Response.ContentType = "application/json; charset=utf-8"
        Contexto.Response.ContentLength64 = Bytes.Length
        Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Contexto.Response.Close()
    End Sub
End Module
