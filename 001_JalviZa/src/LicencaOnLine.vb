Imports MySql.Data.MySqlClient

''' <summary>
''' One licence of the licence server (tb00licencas), looked up by the company's NIF, the invoice
''' that paid it and the licence code. "Vazio" in the invoice or the code matches any. When nothing
''' matches, the codes are "Vazio" and the licence counts as not activated.
''' </summary>
Public Class LicencaOnLine
    Public Property CodigoLicenca As String = "Vazio"
    Public Property CodigoModuloNasLicencas As String = "Vazio"
    Public Property CodigoClienteNasLicencas As String = "Vazio"
    Public Property EnderecoMacDaLicenca As String = "Vazio"
    Public Property SerialDaLicenca As String = "Vazio"
    Public Property TempoEmDias As String = "0"
    Public Property NumeroMaquinasMaximo As Integer
    Public Property NumeroMaquinasActivas As Integer
    Public Property DataLicenca As String = "Vazio"
    Public Property DataRegistoDaLicenca As String = "Vazio"
    Public Property NifDoClienteNasLicencas As String = "Vazio"
    Public Property CodigoFacturaAgtNasLicencas As String = "Vazio"
    Public Property DataActivacao As String = "Vazio"
    Public Property LicencaActivada As Boolean
    Public Property NomeDeUsuarioNasLicencas As String = "Vazio"
    Public Property NomeDeUsuarioNaLicencaAprovador As String = "Vazio"
    Public Property EstadoDaLicenca As String = "Vazio"

    Public Shared Function BUSCAR_UMA_LIECNCA(Nif50 As String, CodigoFactura50 As String, CodigoLicenca50 As String) As LicencaOnLine
        Dim Conexao As New MySqlConnection(ConectorAccess.CRIAR_STRING_DE_CONEXAO())
        Conexao.Open()
        Dim Condicao As String = " WHERE NifDoClienteNasLicencas = @Nif" &
            " AND (@Factura = 'Vazio' OR CodigoFacturaAgtNasLicencas = @Factura)" &
            " AND (@Codigo = 'Vazio' OR CodigoLicenca = @Codigo) LIMIT 1"
        Dim Comando As New MySqlCommand("SELECT * FROM tb00licencas" & Condicao, Conexao)
        Comando.Parameters.AddWithValue("@Nif", If(Nif50, ""))
        Comando.Parameters.AddWithValue("@Factura", If(CodigoFactura50, ""))
        Comando.Parameters.AddWithValue("@Codigo", If(CodigoLicenca50, ""))
        Dim Registo As MySqlDataReader = Comando.ExecuteReader()
        Dim Licenca As New LicencaOnLine
        If Registo.Read() Then
            Licenca.CodigoLicenca = Registo("CodigoLicenca").ToString()
            Licenca.CodigoModuloNasLicencas = Registo("CodigoModuloNasLicencas").ToString()
            Licenca.CodigoClienteNasLicencas = Registo("CodigoClienteNasLicencas").ToString()
            Licenca.EnderecoMacDaLicenca = Registo("EnderecoMacDaLicenca").ToString()
            Licenca.SerialDaLicenca = Registo("SerialDaLicenca").ToString()
            Licenca.TempoEmDias = Registo("TempoEmDias").ToString()
            Licenca.NumeroMaquinasMaximo = Val(Registo("NumeroMaquinasMaximo").ToString())
            Licenca.NumeroMaquinasActivas = Val(Registo("NumeroMaquinasActivas").ToString())
            Licenca.DataLicenca = Registo("DataCompletaDeActivacao").ToString()
            Licenca.DataRegistoDaLicenca = Registo("DataRegistoDaLicenca").ToString()
            Licenca.NifDoClienteNasLicencas = Registo("NifDoClienteNasLicencas").ToString()
            Licenca.CodigoFacturaAgtNasLicencas = Registo("CodigoFacturaAgtNasLicencas").ToString()
            Licenca.DataActivacao = Registo("DataActivacao").ToString()
            Licenca.LicencaActivada = Val(Registo("LicencaActivada").ToString()) <> 0
            Licenca.NomeDeUsuarioNasLicencas = Registo("NomeDeUsuarioNasLicencas").ToString()
            Licenca.NomeDeUsuarioNaLicencaAprovador = Registo("NomeDeUsuarioNaLicencaAprovador").ToString()
            Licenca.EstadoDaLicenca = Registo("EstadoDaLicenca").ToString()
        End If
        Conexao.Close()
        Return Licenca
    End Function
End Class

''' <summary>
''' Activates a licence on the licence server for this machine: the licence must be this NIF's,
''' then ConexaoComMYSQL.ATUALIZAR_LICENCA marks it activated with the machine's address.
''' </summary>
Public Class LicencaOnLineGravador
    Public Property ComSucesso As Boolean

    Public Shared Function GRAvar(Nif50 As String, CodigoLicenca50 As String, EnderecoMac50 As String) As LicencaOnLineGravador
        Dim Resultado As New LicencaOnLineGravador
        If ConexaoComMYSQL.ESTE_NIF_TEM_ESTA_LICENCA(Nif50, CodigoLicenca50) Then
            Resultado.ComSucesso = ConexaoComMYSQL.ATUALIZAR_LICENCA(CodigoLicenca50, EnderecoMac50)
        End If
        Return Resultado
    End Function
End Class
