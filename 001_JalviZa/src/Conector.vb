''' <summary>
''' Builds a connection string from the server, database, user and password fields of Inicializacao.
''' The fields are read at each call, so it reflects whichever branch InicializaConexaoMySQL1 last
''' ran.
''' </summary>
Public Class Conector
    Public Shared Function CRIAR_STRING_DE_CONEXAO() As String
        Dim NS77 As String = Inicializacao.NomeDoServidor77
        Dim NBS77 As String = Inicializacao.NomeDoBanco77
        Dim NDU77 As String = Inicializacao.NomeDeutilizador77
        Dim SDU77 As String = Inicializacao.SenhaDoUtilizador77
        Dim STRCON As String = "Server='" + NS77 + "';Database='" + NBS77 + "';Uid='" + NDU77 + "';Pwd='" + SDU77 + "';"
        Return STRCON
    End Function
End Class
