''' <summary>
''' Holds process-wide connection, mail and version values as public module fields that other code
''' reads and writes directly. The four fields ending in 77 start from the application settings when
''' the module is first used. InicializaConexaoMySQL1 rewrites them, and Conector builds its
''' connection string from their values at the time of each call.
''' </summary>
Module Inicializacao
    Public dalbenia As Conector
    Public NomeDoServidor77 As String = My.Settings.ServidorMySqlLicencas
    Public NomeDoBanco77 As String = My.Settings.BancoMySqlLicencas
    Public NomeDeutilizador77 As String = My.Settings.UtilizadorMySqlLicencas
    Public SenhaDoUtilizador77 As String = My.Settings.SenhaMySqlLicencas

    Public NomeDoUtilizadorActual As String = "kkkkkk"

    Public NomeDoServidor As String = "Nenhum"
    Public ConexaoRemotaEmDia As Boolean = False


    Public ServidorDeEmail As String = "smtp.hostinger.com"
    Public PortaDoEmail As Integer = 587
    Public NossoEmail As String = "contacto@exemplo.example"
    Public SenhaDoNossoEmail As String = "<SENHA_DO_EMAIL>"


    Public EstamosEmTesteNoLocalHost As Boolean = False
    ''' <summary>
    ''' Call this before any connection string is built, because Conector reads these fields only
    ''' when it runs and never caches them.
    ''' </summary>
    Public Sub InicializaConexaoMySQL1(EstamosEmDebug50 As Boolean)
        ' True selects the local database and account. False selects the licence server of the settings.
        ' NomeDoServidor is set separately from NomeDoServidor77 in each branch.
        If EstamosEmDebug50 Then
            NomeDoServidor77 = "Localhost"
            NomeDoBanco77 = "bd_principal"
            NomeDeutilizador77 = "root"
            SenhaDoUtilizador77 = ""
            NomeDoServidor = "localhost"

        Else
            ' These are the same values the fields received when the module started, so a call
            ' with False after one with True undoes the local setup.
            NomeDoServidor77 = My.Settings.ServidorMySqlLicencas
            NomeDoBanco77 = My.Settings.BancoMySqlLicencas
            NomeDeutilizador77 = My.Settings.UtilizadorMySqlLicencas
            SenhaDoUtilizador77 = My.Settings.SenhaMySqlLicencas
            NomeDoServidor = "exemplo.example"
        End If
    End Sub

    Public VersaoDoAplicativo As String = "1.0.0"

End Module
