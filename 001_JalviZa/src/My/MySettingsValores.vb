Namespace My

    ' The addresses of the servers this program talks to. Each setting can be changed in
    ' JalviZa.exe.config (applicationSettings, which Mono reads; it ignores userSettings there) so
    ' that it points at this machine.
    Partial Friend NotInheritable Class MySettings

        ' The licence database (MySQL/MariaDB) read by Conector and ConectorAccess; the defaults are
        ' Inicializacao's remote server.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")>
        Public Property ServidorMySqlLicencas() As String
            Get
                Return CType(Me("ServidorMySqlLicencas"), String)
            End Get
            Set(value As String)
                Me("ServidorMySqlLicencas") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("bd_principal")>
        Public Property BancoMySqlLicencas() As String
            Get
                Return CType(Me("BancoMySqlLicencas"), String)
            End Get
            Set(value As String)
                Me("BancoMySqlLicencas") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("utilizador_remoto")>
        Public Property UtilizadorMySqlLicencas() As String
            Get
                Return CType(Me("UtilizadorMySqlLicencas"), String)
            End Get
            Set(value As String)
                Me("UtilizadorMySqlLicencas") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<SENHA_DO_BANCO>")>
        Public Property SenhaMySqlLicencas() As String
            Get
                Return CType(Me("SenhaMySqlLicencas"), String)
            End Get
            Set(value As String)
                Me("SenhaMySqlLicencas") = value
            End Set
        End Property

        ' The vendor's server (Caminhos); the default is the host the code names in Navegacao.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/4_Jalnevan")>
        Public Property ServidorAngogestao() As String
            Get
                Return CType(Me("ServidorAngogestao"), String)
            End Get
            Set(value As String)
                Me("ServidorAngogestao") = value
            End Set
        End Property

        ' The mail server and port; the defaults are Navegacao's ServidorDeEmails/PortaServidorEmail.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("smtp.hostinger.com")>
        Public Property ServidorDeEmails() As String
            Get
                Return CType(Me("ServidorDeEmails"), String)
            End Get
            Set(value As String)
                Me("ServidorDeEmails") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("465")>
        Public Property PortaServidorEmail() As String
            Get
                Return CType(Me("PortaServidorEmail"), String)
            End Get
            Set(value As String)
                Me("PortaServidorEmail") = value
            End Set
        End Property

        ' The password of the backup archives (AGORAMEMOLocal.SenhaZip) and the developer's password of
        ' the e-invoicing details (FrmPainelCONTROLO); their values are in JalviZa.exe.config.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<SENHA_ZIP>")>
        Public Property SenhaZip() As String
            Get
                Return CType(Me("SenhaZip"), String)
            End Get
            Set(value As String)
                Me("SenhaZip") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<SENHA_DO_DESENVOLVEDOR>")>
        Public Property SenhaDoDesenvolvedor() As String
            Get
                Return CType(Me("SenhaDoDesenvolvedor"), String)
            End Get
            Set(value As String)
                Me("SenhaDoDesenvolvedor") = value
            End Set
        End Property
    End Class
End Namespace
