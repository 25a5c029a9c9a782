Module ModuloConexao


    Public ServidorDeEmails As String = "smtp.hostinger.com"
    ''' <summary>
    ''' The port is declared as a String, so 465 is held as the text "465".
    ''' </summary>
    Public PortaServidorEmail As String = 465
    Public SenhaServidorEmaisl As String = "SENHA_DO_SERVIDOR_DE_EMAIL"
    Public RemetenteServidorEmails As String = "Gestor Comercial"
    Public EmailPadrao As String = "geral@empresa.example"

End Module
