' Loads one client from an OLE DB source by client code and fills a ClienteParaFactura with the
' client's fields and a ready-made multi-line header. The client row is joined with the
' municipality, province and country tables to get their names. BUSCAR_UM_CLIENTE opens and closes
' its own connection and reads only the first matching row. It then passes the display parts to
' Criar_Cabecalho_do_Cliente, which only concatenates strings and touches no data source.
Imports System.Data.OleDb

Public Class ClienteParaFactura
    Public Property CodigoCliente As String
    Public Property Designacao As String
    Public Property Telefone1 As String
    Public Property Telefone2 As String
    Public Property Email As String
    Public Property EnderecoDoCliente As String
    Public Property Site As String

    Public Property Contribuinte As String
    Public Property CodigoProvincia As String
    Public Property NomePais As String
    Public Property NomeProvincia As String
    Public Property CodigoMunicipio As String
    Public Property CodigoPais As String
    Public Property NomeDaRua As String
    Public Property NumeroDaPorta As String

    Public Property Cabecalho As String

    ''' <summary>
    ''' Returns Nothing when no row matches, otherwise an object built from the first row. The
    ''' connection is opened before the Try, so a failure in Open is raised without reaching
    ''' Finally. Every later path, including the early Return, closes the connection.
    ''' </summary>
    Public Overloads Shared Function BUSCAR_UM_CLIENTE(ByVal St50 As String, ByVal IdCliente50 As String) As ClienteParaFactura
        Dim Conexao3 As New OleDbConnection
        Dim Comando3 As New OleDbCommand

        Conexao3.ConnectionString = St50
        Conexao3.Open()
        Try

        Dim Leitor3 As OleDbDataReader
        Dim ListaDeCampos As String = "C.CodigoCliente, C.Designacao, C.Telefone1, C.Telefone2, C.Email,"
        Dim Campos50_1 As String = "C.Site, C.Contribuinte, C.CodigoProvincia, C.CodigoMunicipio,"
        Dim Campos50_2 As String = "C.CodigoPais, C.NomeDaRua, C.NumeroDaPorta, C.Endereco, C.NomeCidade, M.Designacao, P.Designacao, N.Designacao"
        Dim Campos50_3 As String = ""
        Dim Campos50 As String = ListaDeCampos + Campos50_1 + Campos50_2 + Campos50_3
        Dim Tabelas50 As String = "tb01Clientes as C, Tb00Municipios as M, Tb00Provincias as P, Tb00Paises as N"
        ' The joins are written as WHERE conditions. A client whose country, province or
        ' municipality code has no row in its lookup table therefore yields no result, and the
        ' method returns Nothing.
        Dim Condicoes50 As String = " WHERE C.CodigoPais = N.CodigoPais AND C.CodigoProvincia = P.CodigoProvincia AND C.CodigoMunicipio = M.CodigoMunicipio AND C.CodigoCliente = ?"
        Dim S50 As String = If("SELECT " + Campos50 + " FROM " + Tabelas50 + Condicoes50, "")
        S50 = S50

        Comando3.CommandText = S50
        ' OLE DB binds by position, so this one parameter fills the single ? in the WHERE clause;
        ' a Nothing id is sent as an empty string.
        Comando3.Parameters.AddWithValue("?", If(IdCliente50, ""))

        Comando3.CommandType = CommandType.Text
        Comando3.Connection = Conexao3

        Leitor3 = Comando3.ExecuteReader()
        If Not Leitor3.Read() Then Return Nothing

        Dim RegistoActual As New ClienteParaFactura

        ' Indexes follow the SELECT list order: 0 to 12 come from the client table, 13 is
        ' NomeCidade, and 14 to 16 are the municipality, province and country Designacao columns.
        ' Each assignment to a String needs a non-null column value, since DBNull does not convert
        ' to String.
        RegistoActual.CodigoCliente = Leitor3.Item(0)
        RegistoActual.Designacao = Leitor3.Item(1)
        RegistoActual.Telefone1 = Leitor3.Item(2)
        RegistoActual.Telefone2 = Leitor3.Item(3)
        RegistoActual.Email = Leitor3.Item(4)
        RegistoActual.Site = Leitor3.Item(5)

        RegistoActual.Contribuinte = Leitor3.Item(6)
        RegistoActual.CodigoProvincia = Leitor3.Item(7)
        RegistoActual.CodigoMunicipio = Leitor3.Item(8)
        RegistoActual.CodigoPais = Leitor3.Item(9)
        RegistoActual.NomeDaRua = Leitor3.Item(10)
        RegistoActual.NumeroDaPorta = Leitor3.Item(11)
        RegistoActual.EnderecoDoCliente = Leitor3.Item(12)

        ' Held as Object, unlike its neighbours, so it is not converted to String before it goes
        ' into the address line.
        Dim NomeCidade As Object = Leitor3.Item(13)
        Dim NomeMunicipio As String = Leitor3.Item(14)
        Dim NomeProvincia As String = Leitor3.Item(15)
        Dim NomePais As String = Leitor3.Item(16)

        Dim Nome As String = RegistoActual.Designacao
        Dim Nif As String = RegistoActual.Contribuinte
        Dim Telefone As String = RegistoActual.Telefone1
        Dim Email As String = RegistoActual.Email
        Dim Pais As String = NomePais
        Dim Provincia As String = NomeProvincia
        ' For example, city "X", street "Y" and door "5" give "Endereço: X, Rua Y, 5".
        Dim Endereco As String = "Endereço: " & NomeCidade & ", Rua " & RegistoActual.NomeDaRua & ", " & RegistoActual.NumeroDaPorta
        RegistoActual.Cabecalho = Criar_Cabecalho_do_Cliente(Nome, Nif, Telefone, Email, Pais, Provincia, Endereco)
        Return RegistoActual
        Finally
            Conexao3.Close()
        End Try
    End Function

    ''' <summary>
    ''' Joins three parts with vbCrLf: greeting and name, then NIF, address and phone, then
    ''' "province - country". With Nome "A", Nif "1", Telefone "2", Provincia "P" and Pais50 "Q",
    ''' the lines are "Exmo (s) Sr.(s) ", "A", "NIF: 1", the address, "TELEFONE: 2" and "P - Q".
    ''' </summary>
    Public Shared Function Criar_Cabecalho_do_Cliente(ByVal Nome50 As String, ByVal Nif50 As String, ByVal Telefone50 As String, ByVal Email50 As String, ByVal Pais50 As String, ByVal Provincia50 As String, ByVal Endereco50 As String) As String
        Dim Nome As String = Nome50
        Dim Telefone As String = Telefone50
        Dim Nif As String = Nif50
        Dim Provincia As String = Provincia50
        Dim Endereco As String = Endereco50
        Dim CABECALHO_1 As String = "Exmo (s) Sr.(s) " + vbCrLf + Nome + vbCrLf
        Dim CABECALHO_2 As String = "NIF: " + Nif + vbCrLf + Endereco + vbCrLf + "TELEFONE: " + Telefone
        Dim CABECALHO_3 As String = vbCrLf + Provincia + " - " + Pais50
        Dim CABECALHO As String = CABECALHO_1 + CABECALHO_2 + CABECALHO_3
        Return CABECALHO
    End Function

End Class
