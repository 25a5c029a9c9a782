' Builds the municipio list of one province as JSON from an OLE DB database and posts a small JSON
' object to a URL the caller gives. The reply is deserialized into MunicipioUniversalResposta.
' GRAvar first calls LISTAR_MUNICIPIOS_DESTA_PROVINCIA_JSON and shows that JSON in an input box.
' The posted body carries only the province code and name, escaped by EscapeJsonString, and the
' reply text is shown in a message box before it is parsed.
Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Windows.Forms
Imports Newtonsoft.Json

Public Class MunicipioUniversal
    Public Property CodigoProvincia As String
    Public Property CodigoMunicipio As String
    Public Property NomeMunicipio As String


    Public Shared Function GRAvar(ByVal St50 As String, ByVal CaminhoAPI50 As String, ByVal IdProvincia50 As String, ByVal NomePovincia50 As String) As MunicipioUniversalResposta


        Dim JsonMunicipios As String = LISTAR_MUNICIPIOS_DESTA_PROVINCIA_JSON(St50, IdProvincia50)
        InputBox("", "", JsonMunicipios)
        ' The body is assembled by hand with the keys CodigoProvinciaEnviado, Nomeprovincia and
        ' Paranada; the last two both hold the province name.
        Dim dadosJson As String = String.Format("{{""CodigoProvinciaEnviado"":""{0}"",", EscapeJsonString(IdProvincia50)) &
                              String.Format("""Nomeprovincia"":""{0}"",", EscapeJsonString(NomePovincia50)) &
                              String.Format("""Paranada"":""{0}""}}", EscapeJsonString(NomePovincia50)) ' Certifique-se de que não há vírgula antes de }

        Dim apiUrl As String = CaminhoAPI50
        Dim httpRequest As HttpWebRequest = DirectCast(WebRequest.Create(apiUrl), HttpWebRequest)
        httpRequest.Method = "POST"
        httpRequest.ContentType = "application/json"
        httpRequest.Accept = "application/json"

        Dim dadosByte As Byte() = Encoding.UTF8.GetBytes(dadosJson)
        ' ContentLength is the UTF-8 byte count, not the character count: a name containing "í"
        ' adds two bytes for that letter.
        httpRequest.ContentLength = dadosByte.Length

        Using requestStream As Stream = httpRequest.GetRequestStream()
            requestStream.Write(dadosByte, 0, dadosByte.Length)
        End Using

        Using httpResponse As HttpWebResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
            Using reader As New StreamReader(httpResponse.GetResponseStream(), Encoding.UTF8)
                Dim responseJson As String = reader.ReadToEnd()
                MessageBox.Show(responseJson)
                Return JsonConvert.DeserializeObject(Of MunicipioUniversalResposta)(responseJson)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Rows are not filtered on Excluido, so deleted municipios are included. NULL columns become
    ''' "Vazio", and only the three MunicipioUniversal properties reach the JSON array. The Finally
    ''' closes the reader, command and connection on every path.
    ''' </summary>
    Public Shared Function LISTAR_MUNICIPIOS_DESTA_PROVINCIA_JSON(ByVal St50 As String, ByVal IdProvincia50 As String) As String

        Dim Conexao As OleDbConnection
        Dim Comando As OleDbCommand
        Dim Leitor As OleDbDataReader = Nothing

        Conexao = New OleDbConnection
        Comando = New OleDbCommand
        Conexao.ConnectionString = St50
        Try
        Conexao.Open()

        Dim CamposM As String = "M.CodigoMunicipio, M.CodigoProvincia, "
        CamposM &= "M.Designacao AS NomeMunicipio, "
        CamposM &= "M.EhCapital, "

        Dim CamposP As String = "P.Designacao AS NomeProvincia, "
        CamposP &= "P.CodigoPais"

        Dim Campos As String = CamposM & CamposP


        Dim Condicao = " WHERE M.CodigoProvincia = P.CodigoProvincia AND M.CodigoProvincia = ? ORDER BY M.Designacao"

        Dim SQLCommand As String = "SELECT " & Campos & " FROM Tb00Municipios AS M, Tb00Provincias AS P" & Condicao

        Comando.CommandText = SQLCommand
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdProvincia50, ""))
        Leitor = Comando.ExecuteReader
        Dim Lista As New List(Of MunicipioUniversal)
        Dim this As MunicipioUniversal
        While Leitor.Read()

            this = New MunicipioUniversal
            this.CodigoMunicipio = If(IsDBNull(Leitor("CodigoMunicipio")), "Vazio", Leitor("CodigoMunicipio").ToString())
            this.CodigoProvincia = If(IsDBNull(Leitor("CodigoProvincia")), "Vazio", Leitor("CodigoProvincia").ToString())
            this.NomeMunicipio = If(IsDBNull(Leitor("NomeMunicipio")), "Vazio", Leitor("NomeMunicipio").ToString())
            Lista.Add(this)

        End While
        Conexao.Close()

        ''Começa o código json
        Dim jsonResult As String

        ' Converte a lista para uma string JSON
        jsonResult = JsonConvert.SerializeObject(Lista)

        Return jsonResult
        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Comando.Dispose()
            Conexao.Close()
        End Try


    End Function

    Private Shared Function EscapeJsonString(ByVal value As String) As String
        If value Is Nothing Then
            Return String.Empty
        End If

        ' Backslashes are doubled first, so the backslashes added for quotes are not doubled
        ' again. CRLF is replaced before a lone CR or LF, so a Windows line break becomes one \n
        ' rather than two. Example: a"b becomes a\"b.
        Return value.Replace("\", "\\").Replace("""", "\""").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")
    End Function

End Class
