Public Class Hardware

    ''' <summary>
    ''' Obtém o IP local da máquina.
    ''' </summary>
    Public Shared Function OBTER_IP_LOCAL() As String
        'Função para descobrir o IP LOCAL da Maquina
        Dim host As String
        Dim Hostinfo As System.Net.IPHostEntry

        host = System.Net.Dns.GetHostName
        Hostinfo = System.Net.Dns.GetHostEntry(host)
        For Each Ip1 As System.Net.IPAddress In Hostinfo.AddressList
            'Verificar se o estilo de Endereço é Através de Internet
            If Ip1.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                Return Ip1.ToString

            End If
        Next
        Return "0.0.0.0"
    End Function

End Class
