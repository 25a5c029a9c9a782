' Loads the company's parameter row from tb00ParametrosEmpresa over OLE DB and copies its columns
' into a new Factura. It then builds the company header text with CRIAR_CABECALHO_DA_EMPRESA. The
' same connection string goes to ClienteParaFactura.BUSCAR_UM_CLIENTE and
' UtilizadorParaRelatorio.BUSCAR_UM_CLIENTE, which add the client header and the employee's full
' name. The company connection is closed in Finally before either of those lookups runs.
Imports System.Data.OleDb
Public Class Factura
    Property CodigoEmpresa As String
    Property NomeEmpresa As String
    Property NIF As String
    Property Telefone As String
    Property Emai As String
    Property Site As String
    Property Endereco As String
    Property Sede As String
    Property NomePais As String
    Property NomeProvincia As String
    Property EnderecoFacebook As String
    Property NumeroINSS As String

    Property NomeFuncionario As String
    Property GeneroFuncionario As String
    Property CaminhoPastaDados80 As String
    Property CabecalhoDaEmpresa As String

    Property CabecalhoDoCliente As String


    Property DadosDaVenda As String

    ''' <summary>
    ''' The query has no WHERE clause, so the first row returned is taken as the company. Columns
    ''' are read by position, so the order in ColEmp11 to ColEmp13 must match the indexes used
    ''' below.
    ''' </summary>
    Public Shared Function BUSCAR_A_MINHA_EMPRESA(St50 As String, PastaDados50 As String, IdCliente50 As String, Username50 As String) As Factura
        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()
        Dim MinhaEmpresa = New Factura
        Try

        Dim dtr As OleDbDataReader
        Dim ColEmp11 As String = "D.Designacao, D.Contribuinte, D.Sede, D.Endereco, D.Email,"
        Dim ColEmp12 As String = "D.Site, D.Telefone1, D.Telefone2, D.Provincia,"
        Dim ColEmp13 As String = "D.EnderecoDoFacebook, NumeroINSS"
        ' Each piece ends with a comma, so the joins read correctly: "...D.Email," & "D.Site, ..."
        ' gives "D.Email,D.Site, ...".
        Dim ColEmp1 = ColEmp11 & ColEmp12 & ColEmp13

        Dim TabEmp1 = "tb00ParametrosEmpresa as D"

        Dim Criterio As String = ""

        Dim sql0 As String = ("SELECT " & ColEmp1 & " FROM " & TabEmp1) & Criterio & ""

        Dim sql As String = sql0
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        dtr = comand.ExecuteReader

        ' If no row comes back, the indexing below throws InvalidOperationException. A DBNull
        ' column fails the implicit conversion to String.
        dtr.Read()

        MinhaEmpresa.NomeEmpresa = dtr(0)
        MinhaEmpresa.NIF = dtr(1)
        MinhaEmpresa.Endereco = dtr(3)
        ' Index 2 is Sede and index 3 is Endereco, following the SELECT order, not the order of
        ' these assignments.
        MinhaEmpresa.Sede = dtr(2)
        MinhaEmpresa.Emai = dtr(4)
        MinhaEmpresa.Site = dtr(5)
        Dim lTelefone As String = dtr(6)
        Dim lTelefone2 As String = dtr(7)
        MinhaEmpresa.NomeProvincia = dtr(8)
        MinhaEmpresa.EnderecoFacebook = dtr(9)
        MinhaEmpresa.NumeroINSS = dtr(10)
        MinhaEmpresa.Telefone = lTelefone
        ' The second phone is appended only when it is longer than 4 characters, with no
        ' separator: "222111000" and "923456789" give "222111000923456789", while a second value
        ' of "923" is dropped.
        If lTelefone2.Length > 4 Then
            MinhaEmpresa.Telefone = lTelefone & lTelefone2
        End If

        Finally
            conn.Close()
        End Try

        ' The country passed to the header is fixed here and not read from the table. NomePais is
        ' never assigned.
        Dim Pais As String = "Angola"


        MinhaEmpresa.CaminhoPastaDados80 = PastaDados50

        ' This must follow the read, because the header is built from values already copied into
        ' MinhaEmpresa.
        MinhaEmpresa.CabecalhoDaEmpresa = CRIAR_CABECALHO_DA_EMPRESA(MinhaEmpresa.NIF, MinhaEmpresa.Telefone, MinhaEmpresa.Emai, Pais, MinhaEmpresa.NomeProvincia, MinhaEmpresa.Endereco)

        Dim MeuCliente = New ClienteParaFactura

        ' The instance created above is replaced by the returned one. When the lookup returns
        ' Nothing, CabecalhoDoCliente stays Nothing.
        MeuCliente = ClienteParaFactura.BUSCAR_UM_CLIENTE(St50, IdCliente50)

        If MeuCliente IsNot Nothing Then MinhaEmpresa.CabecalhoDoCliente = MeuCliente.Cabecalho

        Dim MeuUtilizador = New UtilizadorParaRelatorio

        MeuUtilizador = UtilizadorParaRelatorio.BUSCAR_UM_CLIENTE(St50, Username50)

        ' The user result is used without a Nothing check, so the lookup must return an object.
        MinhaEmpresa.NomeFuncionario = MeuUtilizador.NomeCompleto
        Return MinhaEmpresa

    End Function

    ''' <summary>
    ''' The result has five lines and no trailing newline: NIF, ENDEREÇO, "Provincia - Pais",
    ''' TELEFONE and EMAIL. For example, Provincia "Luanda" and Pais "Angola" give the line "Luanda
    ''' - Angola".
    ''' </summary>
    Public Shared Function CRIAR_CABECALHO_DA_EMPRESA(Nif50 As String, Telefone50 As String, Email50 As String, Pais50 As String, Prodvincia50 As String, Endereco50 As String) As String
        Dim Pais As String = Pais50
        Dim Provincia As String = Prodvincia50
        Dim Endereco As String = Endereco50

        Dim L0 As String = "NIF: " & Nif50 & vbNewLine &
                            "ENDEREÇO: " & Endereco & vbNewLine
        Dim L1 As String = Provincia & " - " & Pais & vbNewLine
        Dim L2 As String = "TELEFONE: " & Telefone50 & vbNewLine &
                           "EMAIL: " & Email50

        Dim L4 As String = L0 & L1 & L2

        Return L4
    End Function
End Class
