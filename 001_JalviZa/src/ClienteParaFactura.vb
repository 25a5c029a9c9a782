' Loads one customer by code from an OLE DB database and fills a ClienteParaFactura with the
' stored fields plus a ready-made header text. BUSCAR_UM_CLIENTE1 opens its own connection from
' the given connection string and runs one parameterised query. The query joins the customer with
' its municipality, province and country rows. It then hands the names, contacts and a composed
' address line to AjudaRelatorio.Criar_Cabecalho_do_Cliente and closes the connection before
' returning.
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

    ''' <summary>
    ''' Set only by BUSCAR_UM_CLIENTE1, from AjudaRelatorio.Criar_Cabecalho_do_Cliente.
    ''' </summary>
    Public Property Cabecalho As String

    Public Shared Function BUSCAR_UM_CLIENTE1(ByVal St50 As String, ByVal IdCliente50 As String) As ClienteParaFactura

        Dim cn As New OleDbConnection
        Dim cmm As New OleDbCommand

        cn.ConnectionString = St50
        cn.Open()

        With cmm

            Dim st1 As String = "C.CodigoCliente, C.Designacao, C.Telefone1, C.Telefone2, C.Email,"
            Dim st2 As String = "C.Site, C.Contribuinte, C.CodigoProvincia, C.CodigoMunicipio,"
            Dim st3 As String = "C.CodigoPais, C.NomeDaRua, C.NumeroDaPorta, C.Endereco, C.NomeCidade, M.Designacao, P.Designacao, N.Designacao"
            Dim st4 As String = ""

            Dim st_mid As String = st1 & st2 & st3 & st4
            Dim st_tables As String = "tb01Clientes as C, Tb00Municipios as M, Tb00Provincias as P, Tb00Paises as N"
            ' The joins are written as WHERE equalities, so a customer whose country, province or
            ' municipality code has no matching row produces no result and the function returns
            ' Nothing.
            Dim st_where As String = " WHERE C.CodigoPais = N.CodigoPais AND C.CodigoProvincia = P.CodigoProvincia AND C.CodigoMunicipio = M.CodigoMunicipio AND C.CodigoCliente = ?"


            Dim st_ok As String = "SELECT " & st_mid & " FROM " & st_tables & st_where & ""

            .CommandText = st_ok
            .CommandType = CommandType.Text
            .Connection = cn
            ' OLE DB binds parameters by position, not by name. A Nothing id is sent as an empty
            ' string.
            .Parameters.AddWithValue("?", If(IdCliente50, ""))
        End With

        Dim dr As OleDbDataReader
        dr = cmm.ExecuteReader
        ' No matching customer: the connection is closed and Nothing is returned, so callers must
        ' test for Nothing.
        If Not dr.Read() Then
            cn.Close()
            Return Nothing
        End If

        Dim Cliente As New ClienteParaFactura

        ' Indexes follow the column order in the SELECT text, so inserting a column there shifts
        ' every index below. A DBNull in any of these String assignments throws an
        ' InvalidCastException.
        Cliente.CodigoCliente = dr(0)
        Cliente.Designacao = dr(1)
        Cliente.Telefone1 = dr(2)
        Cliente.Telefone2 = dr(3)

        Cliente.Email = dr(4)
        Cliente.Site = dr(5)
        Cliente.Contribuinte = dr(6)
        Cliente.CodigoProvincia = dr(7)

        Cliente.CodigoMunicipio = dr(8)
        Cliente.CodigoPais = dr(9)
        Cliente.NomeDaRua = dr(10)
        Cliente.NumeroDaPorta = dr(11)

        Cliente.EnderecoDoCliente = dr(12)

        Dim Nome_Cidade As Object = dr(13)
        Dim Nome_Municio As String = dr(14)
        Dim Nome_Provincia As String = dr(15)
        Dim Nome_Pais As String = dr(16)

        Dim tell As String = Cliente.Telefone1
        ' For city "Luanda", street "A" and door "12", this gives "Endereço: Luanda, Rua A, 12".
        Dim endereco As String = "Endereço: " & Nome_Cidade & ", Rua " & Cliente.NomeDaRua & ", " & Cliente.NumeroDaPorta

        Cliente.Cabecalho = AjudaRelatorio.Criar_Cabecalho_do_Cliente(Cliente.Designacao, Cliente.Contribuinte, tell, Cliente.Email, Nome_Pais, Nome_Provincia, endereco)

        cn.Close()

        Return Cliente

    End Function


End Class
