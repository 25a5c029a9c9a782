Imports System.Net.Mail

''' <summary>
''' Sends the program's e-mails through the SMTP server named by the settings ServidorDeEmails
''' and PortaServidorEmail, from the address EmailPadrao.
''' </summary>
Public Class Envio
    Public Shared ServidorDeEmails As String = My.Settings.ServidorDeEmails
    Public Shared PortaServidorEmail As Integer = My.Settings.PortaServidorEmail
    Public Shared EmailPadrao As String = My.Settings.EmailPadrao

    ''' <summary>
    ''' Returns False when the server refuses or cannot be reached.
    ''' </summary>
    Public Shared Function ENVIAR_UM_EMAIL_SEM_ANEXOS(ByVal Destinatario50 As String, ByVal Assunto50 As String, ByVal Mensagem50 As String) As Boolean
        Try
            Using Cliente As New SmtpClient(ServidorDeEmails, PortaServidorEmail), Mensagem As New MailMessage(EmailPadrao, Destinatario50, Assunto50, Mensagem50)
                Cliente.Send(Mensagem)
            End Using
            Return True
        Catch ex As SmtpException
            Return False
        End Try
    End Function
End Class
