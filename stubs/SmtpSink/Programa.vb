' Stand-in for the mail server (smtp.hostinger.com in 001 Navegacao/ModuloConexao/Inicializacao),
' for tests and tries on this machine only: a plain SMTP sink on 127.0.0.1 that accepts any
' sender, recipient and login (AUTH PLAIN or LOGIN, no TLS) and writes each message it receives to
' a .eml file in a folder, so that the mail the program sent can be read back.
' Use: mono SmtpSink.exe [port] [folder]   (or SMTP_PORTA / SMTP_PASTA; defaults 2525 and ./correio).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Programa
    Sub Main(args As String())
        Dim Porta As Integer = CInt(If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("SMTP_PORTA"), "2525")))
        Dim Pasta As String = If(args.Length > 1, args(1), If(Environment.GetEnvironmentVariable("SMTP_PASTA"), "correio"))
        Directory.CreateDirectory(Pasta)
        Dim Servidor As New TcpListener(IPAddress.Loopback, Porta)
        Servidor.Start()
        Console.WriteLine("SmtpSink em 127.0.0.1:" & Porta & ", mensagens em " & Path.GetFullPath(Pasta))
        While True
            Using Cliente = Servidor.AcceptTcpClient()
                Try
                    ATENDER(Cliente.GetStream(), Pasta)
                Catch ex As IOException
                    Console.WriteLine("Ligação interrompida: " & ex.Message)
                End Try
            End Using
        End While
    End Sub

    Private Sub ATENDER(Fluxo As NetworkStream, Pasta As String)
        Dim Leitor As New StreamReader(Fluxo, Encoding.UTF8)
        Dim Escritor As New StreamWriter(Fluxo, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
        Escritor.WriteLine("220 127.0.0.1 SmtpSink")
        Dim Remetente As String = "", Destinatarios As New List(Of String)
        While True
            Dim Linha = Leitor.ReadLine()
            If Linha Is Nothing Then Return
            Dim Comando = Linha.ToUpperInvariant()
            If Comando.StartsWith("EHLO") Then
                Escritor.WriteLine("250-127.0.0.1")
                Escritor.WriteLine("250-AUTH PLAIN LOGIN")
                Escritor.WriteLine("250 8BITMIME")
            ElseIf Comando.StartsWith("HELO") Then
                Escritor.WriteLine("250 127.0.0.1")
            ElseIf Comando.StartsWith("AUTH LOGIN") Then
                Escritor.WriteLine("334 VXNlcm5hbWU6")
                Leitor.ReadLine()
                Escritor.WriteLine("334 UGFzc3dvcmQ6")
                Leitor.ReadLine()
                Escritor.WriteLine("235 2.7.0 Autenticado")
            ElseIf Comando.StartsWith("AUTH PLAIN") Then
                If Comando.Trim() = "AUTH PLAIN" Then
                    Escritor.WriteLine("334 ")
                    Leitor.ReadLine()
                End If
                Escritor.WriteLine("235 2.7.0 Autenticado")
            ElseIf Comando.StartsWith("MAIL FROM:") Then
                Remetente = Linha.Substring(10).Trim()
                Destinatarios.Clear()
                Escritor.WriteLine("250 OK")
            ElseIf Comando.StartsWith("RCPT TO:") Then
                Destinatarios.Add(Linha.Substring(8).Trim())
                Escritor.WriteLine("250 OK")
            ElseIf Comando = "DATA" Then
                If Destinatarios.Count = 0 Then
                    Escritor.WriteLine("503 5.5.1 RCPT TO primeiro")
                    Continue While
                End If
                Escritor.WriteLine("354 Termine com <CRLF>.<CRLF>")
                Dim Mensagem As New StringBuilder
                Mensagem.AppendLine("X-Remetente: " & Remetente)
                Mensagem.AppendLine("X-Destinatarios: " & String.Join(", ", Destinatarios))
                Do
                    Linha = Leitor.ReadLine()
                    If Linha Is Nothing OrElse Linha = "." Then Exit Do
                    Mensagem.AppendLine(If(Linha.StartsWith(".."), Linha.Substring(1), Linha))
                Loop
                Dim Ficheiro = Path.Combine(Pasta, Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".eml")
                File.WriteAllText(Ficheiro, Mensagem.ToString())
                Console.WriteLine("Mensagem gravada: " & Ficheiro)
                Escritor.WriteLine("250 OK")
            ElseIf Comando = "RSET" Then
                Remetente = ""
                Destinatarios.Clear()
                Escritor.WriteLine("250 OK")
            ElseIf Comando = "NOOP" Then
                Escritor.WriteLine("250 OK")
            ElseIf Comando = "QUIT" Then
                Escritor.WriteLine("221 Adeus")
                Return
            Else
                Escritor.WriteLine("502 5.5.2 Comando não suportado")
            End If
        End While
    End Sub
End Module
