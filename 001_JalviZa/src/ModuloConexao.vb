''' <summary>
''' Holds module-level mail settings: the server and port come from application settings, while the
''' sender fields are fixed literals.
''' </summary>
Module ModuloConexao


    Public ServidorDeEmails As String = My.Settings.ServidorDeEmails
    Public PortaServidorEmail As String = My.Settings.PortaServidorEmail
    Public SenhaServidorEmaisl As String = "SENHA_DO_SERVIDOR_DE_EMAIL"
    Public RemetenteServidorEmails As String = "Gestor Comercial"
    Public EmailPadrao As String = "geral@empresa.example"

End Module
