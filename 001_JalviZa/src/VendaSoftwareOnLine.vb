' Holds one online sale as the sales API returns it, with amounts, dates and codes all kept as
' strings. The shared LISTAR_VENDAS_DA_API posts caller-built JSON to Caminhos.Listar_vendas and
' deserializes the reply into a list of these objects. Newtonsoft maps JSON keys onto the
' properties by name, so renaming a property stops that field from being filled.
Imports System.Net
Imports System.Text
Imports System.IO
Imports Newtonsoft.Json

Public Class VendaSoftwareOnLine

    Public Property CodigoCliente As String

    Public Property UsernameDaVenda As String
    Public Property CodigoModuloDaActividade As String
    Public Property CodigoTipoDocumento As String
    Public Property CodigoVendaSige As String

    Public Property CodigoVendaAGT As String
    Public Property ValorVenda As String
    Public Property ValorLiquido As String
    Public Property ValorCaixa As String
    Public Property ValorBanco As String

    Public Property ValorCliente As String
    Public Property ImpostoDeConsumo As String
    Public Property PrazoEmDias As String
    Public Property NomeCliente As String
    Public Property NifCliente As String

    Public Property TelefoneCliente As String
    Public Property EstadoDoDocumento As String
    Public Property FoiRectificado As String
    Public Property DataHoraVenda As String

    ''' <summary>
    ''' These flags are the only Boolean fields. When their key is absent they stay False.
    ''' </summary>
    Public Property InfonataFoiEntregue As Boolean
    Public Property InfonataFoiVisto As Boolean
    Public Property InfonataDataHoraEntregue As String
    Public Property InfonataCodigoDividendo As String
    Public Property InfonataCodigoDividendoDetalhe As String
    ''' <summary>
    ''' Typed as Object, this receives whatever JSON token arrives, such as a Newtonsoft JArray,
    ''' JObject or plain value, and callers must inspect it themselves.
    ''' </summary>
    Public Property ListaDeprodutosXML As Object

    ''' <summary>
    ''' Nothing here catches exceptions, so network failures, HTTP error statuses and parse errors
    ''' all propagate to the caller.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS_DA_API(JSonParaEnviar50 As String) As List(Of VendaSoftwareOnLine)

        Dim listadevendasonline As New List(Of VendaSoftwareOnLine)

        Dim Url As String = Caminhos.Listar_vendas
        Dim Request = CType(WebRequest.Create(Url), HttpWebRequest)

        Request.Method = "POST"
        Request.ContentType = "application/json"
        Request.Accept = "application/json"

        Dim data() As Byte = Encoding.UTF8.GetBytes(JSonParaEnviar50)
        Request.ContentLength = data.Length

        Using Str = Request.GetRequestStream()
            Str.Write(data, 0, data.Length)
        End Using

        Using Response = CType(Request.GetResponse(), HttpWebResponse)
            Using reader = New StreamReader(Response.GetResponseStream(), Encoding.UTF8)
                Dim JSON = reader.ReadToEnd()
                ' This replaces the empty list created above. A reply of the JSON literal null
                ' makes the result Nothing rather than an empty list.
                listadevendasonline = JsonConvert.DeserializeObject(Of List(Of VendaSoftwareOnLine))(JSON)
            End Using
        End Using

        Return listadevendasonline

    End Function


End Class
