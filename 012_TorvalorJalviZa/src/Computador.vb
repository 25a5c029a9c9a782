' Collects identifying values of the local machine: MAC addresses from the network interfaces, the
' machine name, and serial numbers or IDs read through WMI queries on disk, baseboard, system
' product, processor and BIOS. Each shared function stands alone, with no shared state and no
' required call order. The two MAC functions catch exceptions and return an error text. The WMI
' functions have no handler, so their exceptions reach the caller, and they return an empty string
' when the query yields no rows.
Imports System.Management
Imports System.Net.NetworkInformation

Public Class Computador

    Public Shared Function BUSCAR_ENDERECO_MAC_ETHERNET_DESTE_COMPUTADOR() As String
        Try
            Dim interfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()

            For Each iface As NetworkInterface In interfaces
                ' The first Ethernet interface with a non-empty address wins, whether or not it is
                ' up.
                If iface.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet Then
                    Dim mac As String = iface.GetPhysicalAddress().ToString()

                    If Not String.IsNullOrEmpty(mac) Then
                        ' The address text is hex digits without separators, for example
                        ' "001A2B3C4D5E". Integer division gives 6 pairs, which are joined as
                        ' "00:1A:2B:3C:4D:5E".
                        Return String.Join(":", Enumerable.Range(0, mac.Length \ 2).Select(Function(i) mac.Substring(i * 2, 2)))
                    End If
                End If
            Next

            ' Failure yields a message, not an empty string, so a non-empty result does not prove
            ' a MAC was found.
            Return "MAC Ethernet não encontrado"

        Catch ex As Exception
            Return "Erro: " & ex.Message
        End Try
    End Function

    Public Shared Function BUSCAR_ENDERECO_MAC_DESTE_COMPUTADOR() As String
        Try
            Dim macAddress As String = String.Empty

            Dim interfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            For Each iface As NetworkInterface In interfaces
                ' Any interface that is up and not loopback qualifies, so enumeration order
                ' decides which adapter is returned.
                If iface.OperationalStatus = OperationalStatus.Up AndAlso iface.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback Then
                    macAddress = iface.GetPhysicalAddress().ToString()
                    If Not String.IsNullOrEmpty(macAddress) Then
                        Return String.Join(":", Enumerable.Range(0, macAddress.Length \ 2).Select(Function(i) macAddress.Substring(i * 2, 2)))
                    End If
                End If
            Next

            Return "MAC não encontrado"
        Catch ex As Exception
            Return "Erro: " & ex.Message
        End Try
    End Function

    Public Shared Function BUSCAR_SERIAL_DO_HD() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
        For Each obj As ManagementObject In searcher.Get()
            Dim serial = obj("SerialNumber")
            ' Null and blank serials are skipped, moving on to the next physical medium.
            If serial IsNot Nothing Then
                Dim serialNumber As String = serial.ToString().Trim()
                If serialNumber <> "" Then
                    Return serialNumber
                End If
            End If
        Next
        Return ""
    End Function

    Public Shared Function BUSCAR_NOME_DO_COMPUTADOR() As String
        Return Environment.MachineName
    End Function

    Public Shared Function BUSCAR_SERIAL_DA_PLACA_MAE() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_BaseBoard")
        For Each obj As ManagementObject In searcher.Get()
            ' Only the first row returned is read.
            Return obj("SerialNumber").ToString().Trim()
        Next
        Return ""
    End Function

    Public Shared Function BUSCAR_UUID() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystemProduct")
        For Each obj As ManagementObject In searcher.Get()
            Return obj("UUID").ToString().Trim()
        Next
        Return ""
    End Function

    Public Shared Function BUSCAR_ID_DO_PROCESSADOR() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
        For Each obj As ManagementObject In searcher.Get()
            Return obj("ProcessorId").ToString().Trim()
        Next
        Return ""
    End Function

    Public Shared Function BUSCAR_SERIAL_DA_BIOS() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_BIOS")
        For Each obj As ManagementObject In searcher.Get()
            Return obj("SerialNumber").ToString().Trim()
        Next
        Return ""
    End Function

End Class
