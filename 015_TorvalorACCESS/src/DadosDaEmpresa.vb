Imports System.Data.OleDb
Public Class DadosDaEmpresa
    Public Property NomeEmpresa As String
    Public Property NifEmpresa As String
    Public Property Telefone As String
    Public Property Telefone1 As String
    Public Property Site As String
    Public Property Email As String
    Public Property Endereco As String
    Public Property Gerente As String
    Public Property Sede As String
    Public Property Provincia As String
    Public Property NumeroINSS As String
    Public Property EnderecoDoFacebook As String
    Public Property Telefone2 As String

    Public Property CabecalhoDaEmpresa As String
    Public Property InfoCertificado As String
    Public Property InfoPublicidadeSistema As String
    Public Property GeneroFuncioarioLogado As String
    Public Property NomeFuncionarioLogado As String

    ''' <summary>
    ''' Opens the connection before the Try, so a failed Open raises straight to the caller, while
    ''' any failure after it still reaches the Finally that closes the connection. The company
    ''' fields are filled first, then the logged-in user's gender and full name, and finally the two
    ''' text blocks built from those fields.
    ''' </summary>
    Sub New(StringDeConexao50 As String, Username50 As String)
        Dim CONEXAO As New OleDbConnection
        Dim QUERY As New OleDbCommand

        CONEXAO.ConnectionString = StringDeConexao50
        CONEXAO.Open()
        Try
        Dim CAMPOS_COM_E As String,
            CAMPOS_COM_F As String,
            CAMPOS_COM_P As String,
            TODOS_OS_CAMPOS_COM_A_E_F_P As String,
            CLAUSULAS_FROM_JOINs_WHERE_ORDERBY As String,
            SQL_COMMAND As String

        DIM READER AS OleDbDataReader

        ' The select list names twelve columns. Their order fixes the reader indexes 0 to 11 used
        ' below, so adding or moving a column means renumbering those reads.
        CAMPOS_COM_E = "E.Designacao, E.Contribuinte, E.Sede, E.Gerente,"
        CAMPOS_COM_E &= "E.Endereco, E.Email, E.Site, E.Telefone1, E.Telefone2, E.Provincia,"
        CAMPOS_COM_E &= "E.NumeroINSS, E.EnderecoDoFacebook"

        ' Both this piece and the next are empty, so the combined list is exactly the company
        ' columns.
        CAMPOS_COM_F = ""

        CAMPOS_COM_P = ""


        TODOS_OS_CAMPOS_COM_A_E_F_P = CAMPOS_COM_E & CAMPOS_COM_F & CAMPOS_COM_P


        CLAUSULAS_FROM_JOINs_WHERE_ORDERBY = ""

        ' With the clauses text empty, the query has no WHERE, so it returns every parameter row.
        ' The existing comment covers which of them is used.
        SQL_COMMAND = "SELECT " & TODOS_OS_CAMPOS_COM_A_E_F_P & " FROM tb00ParametrosEmpresa as E" & CLAUSULAS_FROM_JOINs_WHERE_ORDERBY

        QUERY.CommandText = SQL_COMMAND ' Mandando a Instrução
        QUERY.CommandType = CommandType.Text
        QUERY.Connection = CONEXAO

        READER = QUERY.ExecuteReader
        ' Only the first row is used, and the column indexes below follow the order of
        ' CAMPOS_COM_E.
        ' With no row the fields stay empty. A NULL optional field (6 to 11) reads as "".
        If READER.Read() Then
        ' Fields 0 to 5 are assigned without ToString, so a NULL in any of these columns fails the
        ' conversion and throws. The connection is then still closed by the Finally.
        Me.NomeEmpresa = READER(0)
        Me.NifEmpresa = READER(1)
        Me.Sede = (READER(2))
        Me.Gerente = (READER(3))
        Me.Endereco = (READER(4))
        Me.Email = (READER(5))
        Me.Site = READER(6).ToString()
        Me.Telefone1 = READER(7).ToString()
        Me.Telefone2 = READER(8).ToString()
        Me.Provincia = READER(9).ToString()
        Me.NumeroINSS = READER(10).ToString()
        Me.EnderecoDoFacebook = READER(11).ToString()
        End If

        ' Runs while this method's connection is still open, passing the same connection string
        ' and username.
        Dim DadosDoUtilizador As New DadosDoUtilizadorLogado(StringDeConexao50, Username50)

        Me.GeneroFuncioarioLogado = DadosDoUtilizador.Genero
        Me.NomeFuncionarioLogado = DadosDoUtilizador.NomeCompleto

        ' The header uses Telefone1 only. If no row was read, the arguments are Nothing, and the
        ' concatenations treat Nothing as empty text, giving lines such as "NIF: ".
        CabecalhoDaEmpresa = CRIAR_CABECALHO_PARA_A4_HORIZONTAL(Me.NifEmpresa, Me.Telefone1, Me.Email, Me.Provincia, Me.Endereco)

        Me.InfoCertificado = CRIAR_INFORMACAO_DO_CERTIFICADO()

        Finally
        CONEXAO.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Builds five lines with no trailing line break. For example, Nif "123" and Provincia "P" give
    ''' "NIF: 123", then "ENDEREÇO: …", "P - Angola", "TELEFONE: …" and "EMAIL: …".
    ''' </summary>
    Function CRIAR_CABECALHO_PARA_A4_HORIZONTAL(Nif50 As String, Telefone50 As String, Email50 As String, NomeProvincia50 As String, Endereco50 As String) As String
        Dim Nif As String = Nif50,
            Telefone As String = Telefone50,
            Email As String = Email50,
            Pais As String = "Angola"
        Dim Provincia As String = NomeProvincia50,
            Endereco As String = Endereco50


        Dim Linha1, Linha2, Linha3, CabecalhoDaEspresa As String


        Linha1 = "NIF: " & Nif & vbNewLine
        Linha1 &= "ENDEREÇO: " & Endereco & vbNewLine

        Linha2 = Provincia & " - " & Pais & vbNewLine

        Linha3 = "TELEFONE: " & Telefone & vbNewLine
        Linha3 &= "EMAIL: " & Email

        CabecalhoDaEspresa = Linha1 & Linha2 & Linha3
        Return CabecalhoDaEspresa
    End Function


    Function CRIAR_INFORMACAO_DO_CERTIFICADO() As String
        Dim Informacao, CodigoDeProcesamento, Texto As String


        Informacao = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [vERSÃO 8.5]"
        Texto = ""


        ' Texto is empty, so the result is always the fixed certification line.
        CodigoDeProcesamento = Informacao & Texto

        Return CodigoDeProcesamento
    End Function

End Class
