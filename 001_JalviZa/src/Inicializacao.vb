Module Inicializacao
    Public dalbenia As Conector
    Public NomeDoServidor77 As String = "Localhost"
    Public NomeDoBanco77 As String = "kkkkkk"
    Public NomeDeutilizador77 As String = "root"
    Public SenhaDoUtilizador77 As String = ""

    Public NomeDoUtilizadorActual As String = "kkkkkk"

    Public NomeDoServidor As String = "Nenhum"
    Public ConexaoRemotaEmDia As Boolean = False


    Public ServidorDeEmail As String = "smtp.hostinger.com"
    Public PortaDoEmail As Integer = 587
    Public NossoEmail As String = "contacto@exemplo.example"
    Public SenhaDoNossoEmail As String = "<SENHA_DO_EMAIL>"


    Public EstamosEmTesteNoLocalHost As Boolean = False
    ''' <summary>
    ''' Overwrites the MySQL fields that Conector reads. Call it before the first connection string
    ''' is built, or the module defaults above are used.
    ''' </summary>
    Public Sub InicializaConexaoMySQL1(EstamosEmDebug50 As Boolean)
        ' True selects the local database and account. False selects the remote host.
        ' NomeDoServidor is set separately from NomeDoServidor77 in each branch.
        If EstamosEmDebug50 Then
            NomeDoServidor77 = "Localhost"
            NomeDoBanco77 = "bd_principal"
            NomeDeutilizador77 = "root"
            SenhaDoUtilizador77 = ""
            NomeDoServidor = "localhost"

        Else
            NomeDoServidor77 = "203.0.113.10"
            NomeDoBanco77 = "bd_principal"
            NomeDeutilizador77 = "utilizador_remoto"
            SenhaDoUtilizador77 = "<SENHA_DO_BANCO>"
            NomeDoServidor = "exemplo.example"
        End If
    End Sub

    Public VersaoDoAplicativo As String = "1.0.0"

End Module
