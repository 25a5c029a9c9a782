''' <summary>
''' Holds one machine's identity values (UUID, motherboard, HD, BIOS, processor, computer name and
''' adapter addresses). They are loaded either live, from Computador and the network adapters, or
''' from stored preferences and the MAC table. ACTUALIZAR_DADOS_DA_MAQUI_NA_BD links the two
''' sources: it reloads the live values and writes them to the store, so a later New(St50) reads
''' back what was saved. Reading and writing use the same six preference keys.
''' </summary>
Public Class LicencaFisica

#Region "Construtores"
    Public Property UUID As String
    Public Property SerialPlacaMae As String
    Public Property SerialHD As String
    Public Property SerialBIOS As String
    Public Property SerialProcessado As String
    Public Property NomeComputador As String
    Public Property EnderecosMAC As List(Of EnderecoMAC)

    Public Sub New()
        UUID = Computador.BUSCAR_UUID()
        SerialPlacaMae = Computador.BUSCAR_SERIAL_DA_PLACA_MAE()
        SerialHD = Computador.BUSCAR_SERIAL_DO_HD()
        SerialBIOS = Computador.BUSCAR_SERIAL_DA_BIOS()
        SerialProcessado = Computador.BUSCAR_ID_DO_PROCESSADOR()
        NomeComputador = Computador.BUSCAR_NOME_DO_COMPUTADOR()
        Dim Lista As New List(Of EnderecoMAC)
        EnderecosMAC = EnderecoMAC.LISTAR_TODOS_ENDERECOS_MAC_DESTE_COMPUTADOR
    End Sub

    ''' <summary>
    ''' Loads the previously stored values. EnderecosMAC receives every row of tb00MacRegistos, not
    ''' only the rows for this machine.
    ''' </summary>
    Sub New(St50 As String)
        UUID = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St50, "UUID")
        SerialPlacaMae = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St50, "MotherBoardID")
        SerialHD = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St50, "HdID")
        SerialBIOS = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St50, "BiosID")
        SerialProcessado = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St50, "CpuID")
        NomeComputador = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St50, "PcNameID")
        Dim Lista As New List(Of EnderecoMAC)
        EnderecosMAC = EnderecoMAC.LISTAR_TODOS_MAC_DA_BASE_DE_DADOS(St50)
    End Sub
#End Region

    ''' <summary>
    ''' Overwrites the six preferences, sets EnderecoMacFoiRegistado to True and inserts one MAC row
    ''' per current adapter. The MAC rows record motherboard, HD, BIOS and computer name, but not
    ''' the UUID or processor ID.
    ''' </summary>
    Public Function ACTUALIZAR_DADOS_DA_MAQUI_NA_BD(St50 As String)

        UUID = Computador.BUSCAR_UUID()
        SerialPlacaMae = Computador.BUSCAR_SERIAL_DA_PLACA_MAE()
        SerialHD = Computador.BUSCAR_SERIAL_DO_HD()
        SerialBIOS = Computador.BUSCAR_SERIAL_DA_BIOS()
        SerialProcessado = Computador.BUSCAR_ID_DO_PROCESSADOR()
        NomeComputador = Computador.BUSCAR_NOME_DO_COMPUTADOR()
        Dim Lista As New List(Of EnderecoMAC)
        EnderecosMAC = EnderecoMAC.LISTAR_TODOS_ENDERECOS_MAC_DESTE_COMPUTADOR

        Dim OK_UUID As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St50, "UUID", UUID)
        Dim OK_SerialPlacaMae As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St50, "MotherBoardID", SerialPlacaMae)
        Dim OK_SerialHD As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St50, "HdID", SerialHD)
        Dim OK_SerialBIOS As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St50, "BiosID", SerialBIOS)
        Dim OK_SerialProcessado As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St50, "CpuID", SerialProcessado)
        Dim OK_NomeComputador As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St50, "PcNameID", NomeComputador)
        Dim OK_Preferencia_MAC As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(St50, "EnderecoMacFoiRegistado", True)

        ' And does not short-circuit, and every update has already run above. The method returns
        ' True only if all six value writes succeed and every MAC insert reports success.
        Dim PreferenciasDoPC As Boolean = OK_UUID And OK_SerialPlacaMae And OK_SerialHD And OK_SerialBIOS And OK_SerialBIOS And OK_SerialProcessado And OK_NomeComputador
        Dim PreferenciasDoMAC As Boolean = EnderecoMAC.ADICIONAR_VARIOS(St50, EnderecosMAC, SerialPlacaMae, SerialHD, SerialBIOS, NomeComputador)
        Dim OK As Boolean = PreferenciasDoPC And PreferenciasDoMAC

        Return OK

    End Function

End Class
