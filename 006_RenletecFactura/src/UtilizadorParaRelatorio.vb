' Fetches one user record by username from an OLE DB source into a UtilizadorParaRelatorio,
' opening and closing a connection on each call. The class also carries a header builder that
' matches the one in ClienteParaFactura except for a colon after the greeting. That builder
' neither reads nor changes the user fields.
Imports System.Data.OleDb

Public Class UtilizadorParaRelatorio
    Public Property Username As String
    Public Property NomeCompleto As String
    Public Property Genero As String
    Public Property Telefone As String
    Public Property Email As String

    ''' <summary>
    ''' Returns Nothing when no row has this NomeDeUsuario; otherwise only the first row is read.
    ''' The connection is closed explicitly before each of the two returns.
    ''' </summary>
    Public Overloads Shared Function BUSCAR_UM_CLIENTE(ByVal St50 As String, ByVal Username50 As String) As UtilizadorParaRelatorio
        Dim Conexao9 As New OleDbConnection
        Dim Comando9 As New OleDbCommand

        Conexao9.ConnectionString = St50
        Conexao9.Open()

        Dim Leitor9 As OleDbDataReader
        Dim ListaDeCampos9 As String = "U.NomeDeUsuario, U.NomeCompleto, U.Genero, U.EmailDoUsuario,"
        Dim Campos50_1 As String = "U.TelefoneDoUsuario"
        Dim Campos50_2 As String = ""
        Dim Campos50_3 As String = ""
        Dim Campos50 As String = ListaDeCampos9 + Campos50_1 + Campos50_2 + Campos50_3
        Dim Tabelas50 As String = "Tb00Utilizadores as U"
        Dim Condicoes50 As String = " WHERE U.NomeDeUsuario = ?"
        Dim S50 As String = If("SELECT " + Campos50 + " FROM " + Tabelas50 + Condicoes50, "")
        S50 = S50

        Comando9.CommandText = S50
        ' Positional OLE DB parameter for the single ?; a Nothing username is sent as an empty
        ' string.
        Comando9.Parameters.AddWithValue("?", If(Username50, ""))

        Comando9.CommandType = CommandType.Text
        Comando9.Connection = Conexao9

        Leitor9 = Comando9.ExecuteReader()
        If Not Leitor9.Read() Then
            Conexao9.Close()
            Return Nothing
        End If

        Dim RegistoActual As New UtilizadorParaRelatorio

        ' Indexes follow the SELECT list, so Email is column 3 and Telefone column 4, the reverse
        ' of the order the properties are declared in. Each column must be non-null to convert to
        ' String.
        RegistoActual.Username = Leitor9.Item(0)
        RegistoActual.NomeCompleto = Leitor9.Item(1)
        RegistoActual.Genero = Leitor9.Item(2)
        RegistoActual.Email = Leitor9.Item(3)
        RegistoActual.Telefone = Leitor9.Item(4)

        Conexao9.Close()

        Return RegistoActual
    End Function


    ''' <summary>
    ''' Produces the same six-line layout as ClienteParaFactura.Criar_Cabecalho_do_Cliente,
    ''' differing only by the colon in "Exmo (s) Sr.(s): ". Both must change together if the header
    ''' format is to stay the same across reports.
    ''' </summary>
    Public Shared Function Criar_Cabecalho_do_Cliente(ByVal Nome50 As String, ByVal Nif50 As String, ByVal Telefone50 As String, ByVal Email50 As String, ByVal Pais50 As String, ByVal Provincia50 As String, ByVal Endereco50 As String) As String
        Dim Nome As String = Nome50
        Dim Telefone As String = Telefone50
        Dim Nif As String = Nif50
        Dim Provincia As String = Provincia50
        Dim Endereco As String = Endereco50
        Dim CABECALHO_1 As String = "Exmo (s) Sr.(s): " + vbCrLf + Nome + vbCrLf
        Dim CABECALHO_2 As String = "NIF: " + Nif + vbCrLf + Endereco + vbCrLf + "TELEFONE: " + Telefone
        Dim CABECALHO_3 As String = vbCrLf + Provincia + " - " + Pais50
        Dim CABECALHO As String = CABECALHO_1 + CABECALHO_2 + CABECALHO_3
        Return CABECALHO
    End Function
End Class
