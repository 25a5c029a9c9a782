''' <summary>
''' Building this object queries the database twice, so the connection string must reach a database
''' holding both tables.
''' </summary>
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
    ''' With no WHERE clause, only the first row of tb00ParametrosEmpresa is used. An empty table
    ''' makes Leitor(0) throw after Read returns False. A DBNull value in any column throws when it
    ''' is assigned to a String.
    ''' </summary>
    Public Sub New(ByVal StringDeConexao50 As String, Username50 As String)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StringDeConexao50
        Conexao.Open()
        Dim Leitor As OleDb.OleDbDataReader = Nothing
        Try

        'A MONTAGEM DA STRING DOS DADOS A SAIR
        Dim DadosDaEmpresa As String = "E.Designacao, E.Contribuinte, E.Sede, E.Gerente,"
        Dim Contactos As String = "E.Endereco, E.Email, E.Site, E.Telefone1, E.Telefone2, E.Provincia,"
        Dim OutrasInfo As String = "E.NumeroINSS, E.EnderecoDoFacebook"

        ' Each piece ends with a comma so the concatenation forms one column list. The column
        ' order must match indexes 0 to 11 read below.
        Dim StringDeDados As String = DadosDaEmpresa & Contactos & OutrasInfo


        'A STRING DA CONDIÇÃO
        Dim StringCondição As String = ""

        Dim Sql As String = If(
            "SELECT " & StringDeDados &
            " FROM tb00ParametrosEmpresa as E" &
            StringCondição, "")
        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader


        'ACTIVAR O LEITOR
        ' Indexes follow StringDeDados: 0 Designacao, 1 Contribuinte, 2 Sede, 3 Gerente, 4
        ' Endereco, 5 Email, 6 Site, 7 Telefone1, 8 Telefone2, 9 Provincia, 10 NumeroINSS, 11
        ' EnderecoDoFacebook. With no row the fields stay empty; a NULL field 6 to 11 reads as "".
        If Leitor.Read() Then
        Me.NomeEmpresa = Leitor(0)
        Me.NifEmpresa = Leitor(1)
        Me.Sede = Leitor(2)
        Me.Gerente = Leitor(3)
        Me.Endereco = Leitor(4)
        Me.Email = Leitor(5)
        Me.Site = Leitor(6).ToString()

        Me.Telefone1 = Leitor(7).ToString()
        Me.Telefone2 = Leitor(8).ToString()
        Me.Provincia = Leitor(9).ToString()
        Me.NumeroINSS = Leitor(10).ToString()
        Me.EnderecoDoFacebook = Leitor(11).ToString()
        End If

        'Preencher as Infos do Utilizador que está Logado
        Dim DadosDoUtilizadorLogado As New DadosDoUtilizadorLogado(StringDeConexao50, Username50)
        Me.GeneroFuncioarioLogado = DadosDoUtilizadorLogado.Genero
        Me.NomeFuncionarioLogado = DadosDoUtilizadorLogado.NomeCompleto

        'Criar o Cabeçalho da Empresa
        Me.CabecalhoDaEmpresa = CRIAR_CABECALHO_PARA_A4_HORIZONTAL(Me.NifEmpresa, Me.Telefone1, Me.Email, Me.Provincia, Me.Endereco)

        'Criar a Info do Certificado
        Me.InfoCertificado = CRIAR_INFORMACAO_DO_CERTIFICADO()

        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 1.0. Cria um Cabeçalho para A4 Horizontal.
    ''' </summary>
    ''' <returns>String</returns>
    Public Function CRIAR_CABECALHO_PARA_A4_HORIZONTAL(ByVal Nif50 As String, ByVal Telefone50 As String, ByVal Email50 As String, ByVal NomeProvincia50 As String, ByVal Endereco50 As String) As String

        'Declarar as variáveis
        Dim NIF As String = Nif50
        Dim Telefone As String = Telefone50
        Dim Email As String = Email50
        Dim Pais As String = "Angola"
        Dim Provincia As String = NomeProvincia50
        Dim Endereco As String = Endereco50

        'Montar o cabeçalho para A4 Horizontal
        Dim Linha01 As String = "NIF: " & NIF & vbCrLf & "ENDEREÇO: " & Endereco & vbCrLf
        Dim Linha02 As String = Provincia & " - " & Pais & vbCrLf
        Dim Linha03 As String = "TELEFONE: " & Telefone & vbCrLf & "EMAIL: " & Email
        Dim CABECALHO As String = Linha01 & Linha02 & Linha03

        Return CABECALHO
    End Function

    ''' <summary>
    ''' 2.0. Cria a Informação do Certificado
    ''' </summary>
    ''' <returns>String</returns>
    Public Function CRIAR_INFORMACAO_DO_CERTIFICADO() As String

        'Declarar as variáveis
        Dim Texto_No_Ficheiro_De_Backup As String
        Dim Info01 As String = "Processado por programa validado nº FE/96/AGT/2025" & " " & "ANGOGESTÃO [vERSÃO 8.5]"
        Dim Info02 As String = ""
        Texto_No_Ficheiro_De_Backup = Info01 & Info02

        Return Texto_No_Ficheiro_De_Backup
    End Function

End Class
