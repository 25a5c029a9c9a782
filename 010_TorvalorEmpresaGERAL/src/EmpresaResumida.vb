''' <summary>
''' Loads the company's parameter record into this object at construction, opening an OleDb
''' connection from the given connection string and selecting fourteen columns from
''' tb00ParametrosEmpresa with no filter. Only the first row returned is read, so the table is
''' treated as holding one company. Telefones is not a column: it is set to a copy of Telefone1
''' after the other fields, so Telefone2 never appears in it. The reader and connection are closed
''' in the Finally block, even when a column read throws, but an exception from Open propagates
''' before Try. Nothing else here queries the database, so the properties reflect the table only as
''' it was at construction.
''' </summary>
Public Class EmpresaResumida

    Public Property Designacao As String
    Public Property Contribuinte As String
    Public Property Sede As String
    Public Property Gerente As String
    Public Property Endereco As String
    Public Property Email As String
    Public Property Site As String
    Public Property Telefone1 As String
    Public Property Telefone2 As String
    Public Property Telefones As String
    Public Property Actividade As String
    Public Property ComentarioRodapeDaFactura As String
    Public Property EnderecoDoFacebook As String
    Public Property NumeroINSS As String
    Public Property Provincia As String


    Sub New(St50 As String)

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = St50
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader = Nothing
        Try

        Dim NOMES_DAS_COLUMNAS As String
        NOMES_DAS_COLUMNAS = "E.Designacao, E.Contribuinte, E.Sede," + " E.Gerente, E.Endereco, E.Email, E.Site," + " E.Telefone1, E.Telefone2, E.Actividade," + " E.ComentarioRodapeDaFactura, E.EnderecoDoFacebook, E.NumeroINSS," + "E.Provincia"

        Dim TABELA As String
        TABELA = "tb00ParametrosEmpresa E"

        Dim CONDICOES As String
        CONDICOES = ""

        Dim strsql As String = ""

        strsql = "SELECT " + NOMES_DAS_COLUMNAS + " FROM " + TABELA + CONDICOES + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        oledbreader = comandooleDb.ExecuteReader
        ' If the table is empty, Read returns False and every property is left as Nothing.
        If Not oledbreader.Read() Then Exit Sub

        ' A NULL column becomes the text "Vazio" rather than Nothing.
        Designacao = If(IsDBNull(oledbreader("Designacao")), "Vazio", oledbreader("Designacao").ToString)
        Contribuinte = If(IsDBNull(oledbreader("Contribuinte")), "Vazio", oledbreader("Contribuinte").ToString)
        Sede = If(IsDBNull(oledbreader("Sede")), "Vazio", oledbreader("Sede").ToString)
        Gerente = If(IsDBNull(oledbreader("Gerente")), "Vazio", oledbreader("Gerente").ToString)
        Endereco = If(IsDBNull(oledbreader("Endereco")), "Vazio", oledbreader("Endereco").ToString)
        Email = If(IsDBNull(oledbreader("Email")), "Vazio", oledbreader("Email").ToString)
        Site = If(IsDBNull(oledbreader("Site")), "Vazio", oledbreader("Site").ToString)
        Telefone1 = If(IsDBNull(oledbreader("Telefone1")), "Vazio", oledbreader("Telefone1").ToString)
        Telefone2 = If(IsDBNull(oledbreader("Telefone2")), "Vazio", oledbreader("Telefone2").ToString)
        Actividade = If(IsDBNull(oledbreader("Actividade")), "Vazio", oledbreader("Actividade").ToString)
        ComentarioRodapeDaFactura = If(IsDBNull(oledbreader("ComentarioRodapeDaFactura")), "Vazio", oledbreader("ComentarioRodapeDaFactura").ToString)
        EnderecoDoFacebook = If(IsDBNull(oledbreader("EnderecoDoFacebook")), "Vazio", oledbreader("EnderecoDoFacebook").ToString)
        NumeroINSS = If(IsDBNull(oledbreader("NumeroINSS")), "Vazio", oledbreader("NumeroINSS").ToString)
        Provincia = If(IsDBNull(oledbreader("Provincia")), "Vazio", oledbreader("Provincia").ToString)
        Telefones = Me.Telefone1
        Finally
            If oledbreader IsNot Nothing Then oledbreader.Close()
            connectadb.Close()
        End Try

    End Sub
End Class
