Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Sends mail through an SMTP server (System.Net.Mail). Port 465 is implicit TLS, which
''' System.Net.Mail does not speak, so SSL is asked for on 587 only; any other port is plain.
''' </summary>
Public Class CorreioElectronico
    Public Shared Function EnviarEmail2(Servidor50 As String, Porta50 As Integer, Remetente50 As String, Senha50 As String,
                                        Destinatario50 As String, Assunto50 As String, Corpo50 As String) As Boolean
        Using Mensagem As New MailMessage(Remetente50, Destinatario50, Assunto50, Corpo50)
            Using Cliente As New SmtpClient(Servidor50, Porta50)
                Cliente.EnableSsl = (Porta50 = 587)
                Cliente.Credentials = New NetworkCredential(Remetente50, Senha50)
                Cliente.Send(Mensagem)
            End Using
        End Using
        Return True
    End Function
End Class
