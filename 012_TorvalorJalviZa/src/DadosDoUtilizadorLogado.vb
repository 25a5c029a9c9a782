''' <summary>
''' Loads one row from Tb00Utilizadores whose NomeDeUsuario equals the given username into these
''' properties. DadosDaEmpresa builds it to get the logged-in user's gender and full name. The
''' Finally block closes the reader and the connection even when the query or a read fails.
''' </summary>
Public Class DadosDoUtilizadorLogado
    Public Property Username As String
    Public Property NomeCompleto As String
    Public Property Telefone As String
    Public Property Genero As String
    Public Property Email As String

    Public Sub New(ByVal StringDeConexao50 As String, Username50 As String)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StringDeConexao50
        Conexao.Open()
        Dim Leitor As OleDb.OleDbDataReader = Nothing
        Try

        'A MONTAGEM DA STRING DOS DADOS A SAIR
        Dim DadosDoUtlizador As String = "E.NomeDeUsuario, E.NomeCompleto,"
        Dim OutrasInfo As String = "E.Genero, E.EmailDoUsuario,"
        Dim Contacto As String = "E.TelefoneDoUsuario"


        Dim StringDeDados As String = DadosDoUtlizador & OutrasInfo & Contacto

        'A STRING DA CONDIÇÃO
        Dim StringCondição As String = " where NomeDeUsuario = ?"

        Dim Sql As String = If(
        "SELECT " & StringDeDados &
        " FROM Tb00Utilizadores as E" &
        StringCondição, "")
        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' OleDb binds the ? by position, not by this name; a Nothing username is sent as an empty
        ' string.
        Comando.Parameters.AddWithValue("@NomeDeUsuario", If(Username50, ""))
        Leitor = Comando.ExecuteReader



        'ACTIVAR O LEITOR
        Leitor.Read()
        ' Indexes follow StringDeDados: 0 NomeDeUsuario, 1 NomeCompleto, 2 Genero, 3
        ' EmailDoUsuario, 4 TelefoneDoUsuario.
        Me.Username = Leitor(0)
        Me.NomeCompleto = Leitor(1)
        Me.Genero = Leitor(2)

        Me.Email = Leitor(3)
        Me.Telefone = Leitor(4)

        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Conexao.Close()
        End Try
    End Sub
End Class
