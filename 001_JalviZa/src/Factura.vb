' Gathers what a sales invoice report prints: company details, a company header, the customer
' header and the employee's full name. BUSCAR_A_MINHA_EMPRESA11 reads the company row inside
' Try/Finally so its connection closes even when reading throws. It then builds the company header
' with CRIAR_CABECALHO_DA_EMPRESA. After that it calls ClienteParaFactura.BUSCAR_UM_CLIENTE1 and
' UtilizadorParaRelatorio.BUSCAR_UM_CLIENTE, each of which opens its own connection with the same
' connection string. The third company telephone comes from a stored preference read through
' Navegacao's connection string, not St50.
Imports System.Data.OleDb

Public Class Factura

    Public Property CodigoEmpresa As String
    Public Property NomeEmpresa As String
    Public Property NIF As String
    Public Property Telefone As String
    Public Property Emai As String
    Public Property Site As String
    Public Property Endereco As String
    Public Property Sede As String

    Public Property NomePais As String
    Public Property NomeProvincia As String
    Public Property EnderecoFacebook As String
    Public Property NumeroINSS As String
    Public Property NomeFuncionario As String
    Public Property GeneroFuncionario As String
    Public Property CaminhoPastaDados80 As String
    Public Property CabecalhoDaEmpresa As String
    ''' <summary>
    ''' Left as Nothing when the customer code matches no row.
    ''' </summary>
    Public Property CabecalhoDoCliente As String
    Public Property DadosDaVenda As String

    Public Shared Function BUSCAR_A_MINHA_EMPRESA11(ByVal St50 As String, ByVal PastaDados50 As String, ByVal IdCliente50 As String, ByVal Username50 As String) As Factura

        Dim cn As New OleDbConnection
        Dim cmm As New OleDbCommand

        cn.ConnectionString = St50
        cn.Open()

        Dim Factura As New Factura
        Try

        With cmm

            Dim st1 As String = "D.Designacao, D.Contribuinte, D.Sede, D.Endereco, D.Email,"
            Dim st2 As String = "D.Site, D.Telefone1, D.Telefone2, D.Provincia,"
            Dim st3 As String = "D.EnderecoDoFacebook, NumeroINSS"

            Dim st_mid As String = st1 & st2 & st3
            Dim st_tables As String = "tb00ParametrosEmpresa as D"
            ' With no filter, only the first row returned is used, so the parameters table is
            ' treated as holding the company's single record.
            Dim st_where As String = ""


            Dim st_ok As String = "SELECT " & st_mid & " FROM " & st_tables & st_where & ""

            .CommandText = st_ok
            .CommandType = CommandType.Text
            .Connection = cn
        End With

        Dim dr As OleDbDataReader
        dr = cmm.ExecuteReader
        ' The result of Read is not checked, so at least one row is required for the reads below.
        dr.Read()

        Factura.NomeEmpresa = dr(0)
        Factura.NIF = dr(1)
        ' Endereco is column 3 and Sede column 2, matching the order in the SELECT text.
        Factura.Endereco = dr(3)
        Factura.Sede = dr(2)
        Factura.Emai = dr(4)
        Factura.Site = dr(5)

        Dim Telefone1 As String = dr(6)
        Dim Telefone2 As String = dr(7)
        Dim Telefone3 As String = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_TelefoneDaEmpresa3")

        Factura.NomeProvincia = dr(8)
        Factura.EnderecoFacebook = dr(9)
        Factura.NumeroINSS = dr(10)
        ' The three phone numbers are merged into one display string by
        ' Formatar.TELEFONES_PARA_CABECALHO.
        Factura.Telefone = Torvalor.JalviZa.Formatar.TELEFONES_PARA_CABECALHO(Telefone1, Telefone2, Telefone3)

        Finally
            cn.Close()
        End Try

        ' The country printed in the company header is fixed here, not read from the database.
        Dim Pais50 As String = "Angola"
        Factura.CaminhoPastaDados80 = PastaDados50
        Factura.CabecalhoDaEmpresa = CRIAR_CABECALHO_DA_EMPRESA(
            Factura.NIF, Factura.Telefone, Factura.Emai, Pais50, Factura.NomeProvincia, Factura.Endereco)


        Dim Cliente As New ClienteParaFactura
        Cliente = ClienteParaFactura.BUSCAR_UM_CLIENTE1(St50, IdCliente50)
        ' A missing customer does not stop the invoice from being built; only the customer header
        ' stays empty.
        If Cliente IsNot Nothing Then Factura.CabecalhoDoCliente = Cliente.Cabecalho

        Dim User As New UtilizadorParaRelatorio
        User = UtilizadorParaRelatorio.BUSCAR_UM_CLIENTE(St50, Username50)
        Factura.NomeFuncionario = User.NomeCompleto


        Return Factura

    End Function

    ''' <summary>
    ''' Produces five lines with no trailing newline. For example: "NIF: 5000", "ENDEREÇO: Rua A",
    ''' "Luanda - Angola", "TELEFONE: 923", "EMAIL: x@y". The Endereco50 value is what appears after
    ''' "ENDEREÇO:".
    ''' </summary>
    Public Shared Function CRIAR_CABECALHO_DA_EMPRESA(ByVal Nif50 As String, ByVal Telefone50 As String, ByVal Email50 As String,
                                               ByVal Pais50 As String, ByVal Prodvincia50 As String, ByVal Endereco50 As String) As String

        Dim pais As String = Pais50
        Dim provin As String = Prodvincia50
        Dim municipio As String = Endereco50
        Dim Painel_Empresa1 As String = "NIF: " & Nif50 & vbNewLine & "ENDEREÇO: " & municipio & vbNewLine
        Dim Painel_Empresa2 As String = provin & " - " & pais & vbNewLine
        Dim Painel_Empresa3 As String = "TELEFONE: " & Telefone50 & vbNewLine & "EMAIL: " & Email50

        Dim Painel_Empresa As String = Painel_Empresa1 & Painel_Empresa2 & Painel_Empresa3

        Return Painel_Empresa

    End Function

End Class
