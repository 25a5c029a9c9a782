' Collects this machine's physical network adapter addresses and stores or checks them in the
' tb00MacRegistos table over OLE DB. LISTAR_TODOS_ENDERECOS_MAC_DESTE_COMPUTADOR filters the
' adapters and pairs each raw address with a colon-separated form from FormatarMAC.
' ADICIONAR_VARIOS writes each pair as one row through ADICIONAR_UM, together with machine
' identifiers supplied by the caller. ESTE_ENDERCO_MAC_ESTA_REGISTADO_NA_LICENCA re-reads the
' local adapters and asks ESTE_ENDERECO_MAC_EXISTE whether either form of any of them is already
' stored. Each database method opens its own connection from the connection string it is given.
Imports System.Data.OleDb
Imports System.Net.NetworkInformation


Public Class EnderecoMAC

    Public Property EnderecoBruto As String
    Public Property EnderecoFormatado As String
    Public Property MatherBoard As String
    Public Property HdID As String
    Public Property BiosId As String
    Public Property PcNameId As String
    Public Property DataRegisto As String

    ''' <summary>
    ''' Inserts one row. The six ? placeholders are positional under OLE DB, so the AddWithValue
    ''' order must match the column order (Mac, formatted Mac, motherboard, HD, BIOS, PC name); the
    ''' parameter names play no part in binding. Null arguments become empty strings. It returns
    ''' True whenever no exception is thrown, so a failure shows up only as an exception.
    ''' </summary>
    Public Shared Function ADICIONAR_UM(St50 As String, Mac50 As String, MacFormatado50 As String, Placa50 As String, Hd50 As String, Bios50 As String, PcName50 As String) As Boolean
        Dim Hj As Date = Now
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Leitor As OleDbDataReader
        Dim Campos As String = "MacAddress, MacFormatadoAddress, MatherBoard,"
        Dim Campos1 As String = "HdID, BiosId, PcNameId, DataRegisto"
        Dim Campos2 As String = ""

        Dim Values As String = "?, ?, ?,"
        Dim Values1 As String = "?, ?, ?,"
        ' DataRegisto is not a parameter: the current time is turned into text using the current
        ' culture's date format and placed in quotes directly inside the SQL.
        Dim Values2 As String = "'" & Hj & "'"
        Dim Camp As String = Campos & Campos1 & Campos2
        Dim Valu As String = Values & Values1 & Values2
        Dim CMD_TXT As String = "INSERT INTO tb00MacRegistos (" & Camp & ") VALUES (" & Valu & ")"
        Comando.CommandText = CMD_TXT
        Comando.Parameters.AddWithValue("@Mac", If(Mac50, ""))
        Comando.Parameters.AddWithValue("@MacFormatado", If(MacFormatado50, ""))
        Comando.Parameters.AddWithValue("@Placa", If(Placa50, ""))
        Comando.Parameters.AddWithValue("@Hd", If(Hd50, ""))
        Comando.Parameters.AddWithValue("@Bios", If(Bios50, ""))
        Comando.Parameters.AddWithValue("@PcName", If(PcName50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader
        Conexao.Close()
        Return True
    End Function

    ''' <summary>
    ''' Inserts one row per address, and every row shares the same motherboard, HD, BIOS and PC name
    ''' values. Because ADICIONAR_UM either returns True or throws, cont equals Total whenever the
    ''' loop finishes. For example, 3 addresses give cont 3 and True, and an empty list gives 0 = 0,
    ''' also True. Rows are added without checking for existing ones, so repeated calls add repeat
    ''' rows.
    ''' </summary>
    Public Shared Function ADICIONAR_VARIOS(St50 As String, ListaDeEnderecos50 As List(Of EnderecoMAC), Placa50 As String, Hd50 As String, Bios50 As String, PcName50 As String) As Boolean
        Dim Total As Integer = ListaDeEnderecos50.Count
        Dim cont As Integer = 0
        For Each MAC In ListaDeEnderecos50


            Dim OK As Boolean = ADICIONAR_UM(St50, MAC.EnderecoBruto, MAC.EnderecoFormatado, Placa50, Hd50, Bios50, PcName50)

            If OK = True Then
                cont += 1
            End If
        Next

        Dim Final As Boolean = cont = Total

        Return Final

    End Function

    ''' <summary>
    ''' Reads every stored row, with no filter, in the order the provider returns them. A null text
    ''' column becomes the literal "Vazio", and a null DataRegisto becomes today's date converted to
    ''' text.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_MAC_DA_BASE_DE_DADOS(Conexao50 As String) As List(Of EnderecoMAC)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Conexao50
        Conexao.Open()
        Dim Leitor As OleDbDataReader
        Dim Campos As String = "MacAddress, MacFormatadoAddress, MatherBoard, HdID, BiosId, PcNameId, DataRegisto"
        Dim CMD_TXT As String = "SELECT " & Campos & " FROM tb00MacRegistos"
        CMD_TXT = CMD_TXT
        Comando.CommandText = CMD_TXT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader
        Dim Lista As New List(Of EnderecoMAC)

        While Leitor.Read
            Dim ObjectoTemporario As New EnderecoMAC()
            ObjectoTemporario.EnderecoBruto = If(IsDBNull(Leitor("MacAddress")), "Vazio", Leitor("MacAddress").ToString())
            ObjectoTemporario.EnderecoFormatado = If(IsDBNull(Leitor("MacFormatadoAddress")), "Vazio", Leitor("MacFormatadoAddress").ToString())
            ObjectoTemporario.MatherBoard = If(IsDBNull(Leitor("MatherBoard")), "Vazio", Leitor("MatherBoard").ToString())
            ObjectoTemporario.HdID = If(IsDBNull(Leitor("HdID")), "Vazio", Leitor("HdID").ToString())
            ObjectoTemporario.BiosId = If(IsDBNull(Leitor("BiosId")), "Vazio", Leitor("BiosId").ToString())
            ObjectoTemporario.PcNameId = If(IsDBNull(Leitor("PcNameId")), "Vazio", Leitor("PcNameId").ToString())
            ObjectoTemporario.DataRegisto = If(IsDBNull(Leitor("DataRegisto")), Now.Date, Leitor("DataRegisto").ToString())

            Lista.Add(ObjectoTemporario)
        End While
        Conexao.Close()

        Return Lista


    End Function

    ''' <summary>
    ''' Counts the rows where either the raw or the formatted address matches, so a match is found
    ''' whichever form was stored. The parameters follow the order of the two ? in the WHERE clause.
    ''' Item(0) is the COUNT value, and any count above zero means the address was found.
    ''' </summary>
    Private Shared Function ESTE_ENDERECO_MAC_EXISTE(St50 As String, MacBruto50 As String, MacFormatado50 As String) As Boolean

        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Leitor As OleDbDataReader
        Dim WHERE As String = " WHERE MacAddress = ? OR MacFormatadoAddress = ?"
        Dim CMD_TXT As String = "SELECT COUNT(MacAddress) FROM tb00MacRegistos" & WHERE & ""
        Comando.CommandText = CMD_TXT
        Comando.Parameters.AddWithValue("@MacBruto", If(MacBruto50, ""))
        Comando.Parameters.AddWithValue("@MacFormatado", If(MacFormatado50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader
        Leitor.Read()
        Dim Existe As Integer = Leitor.Item(0)
        Conexao.Close()
        Dim Final As Boolean = Existe > 0
        Return Final
    End Function

    ''' <summary>
    ''' Returns True if at least one adapter address currently found on this machine appears in the
    ''' table. If no adapter passes the filters, the list is empty and the result is False. The
    ''' database is queried once per adapter.
    ''' </summary>
    Public Shared Function ESTE_ENDERCO_MAC_ESTA_REGISTADO_NA_LICENCA(St50 As String) As Boolean

        Dim Lista As New List(Of EnderecoMAC)
        Lista = LISTAR_TODOS_ENDERECOS_MAC_DESTE_COMPUTADOR()
        Dim Cont As Integer = 0
        For Each MAC In Lista
            Dim Resultado As Boolean = ESTE_ENDERECO_MAC_EXISTE(St50, MAC.EnderecoBruto, MAC.EnderecoFormatado)
            If Resultado = True Then
                Cont += 1
            End If
        Next
        Dim Final As Boolean = Cont > 0

        Return Final

    End Function

    ''' <summary>
    ''' Strips ':' and '-' and joins the 12 hex characters in pairs, so "001A2B3C4D5E" becomes
    ''' "00:1A:2B:3C:4D:5E". Any other length returns the stripped text unchanged, and null or blank
    ''' input returns an empty string.
    ''' </summary>
    Private Shared Function FormatarMAC(mac As String) As String
        If String.IsNullOrWhiteSpace(mac) Then Return ""

        mac = mac.Replace(":", "").Replace("-", "").Trim()

        If mac.Length <> 12 Then Return mac ' Mantém o valor original se não for válido

        Return String.Join(":", Enumerable.Range(0, 6).Select(Function(i) mac.Substring(i * 2, 2))).ToUpper()
    End Function

    ''' <summary>
    ''' PhysicalAddress.ToString yields hex digits without separators, which is why FormatarMAC is
    ''' applied before storing. Exceptions are caught and discarded, so a failure partway through
    ''' returns only the adapters gathered before it, possibly none.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_ENDERECOS_MAC_DESTE_COMPUTADOR() As List(Of EnderecoMAC)
        Dim ListaDeMac As New List(Of EnderecoMAC)

        Try
            Dim Interfaces() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()

            For Each [Interface] In Interfaces
                Dim EnderecoFisico As String = [Interface].GetPhysicalAddress().ToString()


                If String.IsNullOrWhiteSpace(EnderecoFisico) OrElse EnderecoFisico = "000000000000" Then Continue For

                ' Mantém apenas Ethernet e Wi-Fi físicos (remove adaptadores virtuais)
                If [Interface].NetworkInterfaceType = NetworkInterfaceType.Ethernet OrElse
               [Interface].NetworkInterfaceType = NetworkInterfaceType.Wireless80211 Then

                    ' Filtra adaptadores que geralmente são virtuais
                    Dim NomeInterface As String = [Interface].Description.ToLower()
                    If Not NomeInterface.Contains("virtual") AndAlso
                   Not NomeInterface.Contains("vmware") AndAlso
                   Not NomeInterface.Contains("hyper-v") AndAlso
                   Not NomeInterface.Contains("vpn") AndAlso
                   Not NomeInterface.Contains("loopback") Then

                        ' EnderecoBruto keeps the separator-free form and EnderecoFormatado the
                        ' colon form. Both are later stored and matched against the table.
                        Dim ObjectoMac As New EnderecoMAC()
                        ObjectoMac.EnderecoBruto = EnderecoFisico
                        ObjectoMac.EnderecoFormatado = FormatarMAC(EnderecoFisico)
                        ListaDeMac.Add(ObjectoMac)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        Return ListaDeMac
    End Function


End Class
