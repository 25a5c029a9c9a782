' Reports this machine's network hardware address as colon-separated hex pairs, taking the first
' suitable adapter in the order the system lists them. Both functions return a message string
' instead of throwing, so a caller must tell a real address apart from the not-found or "Erro:"
' text.
Imports System.Net.NetworkInformation
Imports System.Linq

Public Class Computador

    ''' <summary>
    ''' Takes the first Ethernet adapter with a non-empty physical address, whether or not it is
    ''' connected.
    ''' </summary>
    Public Shared Function BUSCAR_ENDERECO_MAC_ETHERNET_DESTE_COMPUTADOR() As String
        Try
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nic.NetworkInterfaceType = NetworkInterfaceType.Ethernet Then
                    Dim macAddress As String = nic.GetPhysicalAddress().ToString()
                    If Not String.IsNullOrEmpty(macAddress) Then
                        ' PhysicalAddress.ToString gives hex digits with no separators; this
                        ' splits them into pairs, so 001A2B3C4D5E becomes 00:1A:2B:3C:4D:5E.
                        Return String.Join(":", Enumerable.Range(0, macAddress.Length \ 2).Select(Function(i) macAddress.Substring(i * 2, 2)))
                    End If
                End If
            Next
            Return "MAC Ethernet não encontrado"
        Catch ex As Exception
            Return "Erro: " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Unlike the Ethernet version, this accepts any adapter type except loopback, but only when
    ''' its status is Up, so a connected wireless adapter can be chosen.
    ''' </summary>
    Public Shared Function BUSCAR_ENDERECO_MAC_DESTE_COMPUTADOR() As String
        Try
            Dim macAddress As String = String.Empty

            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nic.OperationalStatus = OperationalStatus.Up AndAlso nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    ' Pega o endereço MAC no formato correto
                    macAddress = nic.GetPhysicalAddress().ToString()

                    ' Se o endereço MAC foi encontrado
                    If Not String.IsNullOrEmpty(macAddress) Then
                        Return String.Join(":", Enumerable.Range(0, macAddress.Length \ 2).Select(Function(i) macAddress.Substring(i * 2, 2)))
                    End If
                End If
            Next

            ' Reached when no adapter is up or none of them reports an address.
            Return "MAC não encontrado"
        Catch ex As Exception
            Return "Erro: " & ex.Message
        End Try
    End Function


End Class
