''' <summary>
''' Looks up one licence using the company tax number, the code typed in the footer box and a fixed
''' serial, then shows its fields in the form's text boxes; the same lookup runs when the form loads
''' and on each button click.
''' </summary>
Public Class FrmLicencaActivacao
    ''' <summary>
    ''' Each call fetches a fresh licence record and overwrites every displayed field.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()
        Dim codigoLicenca = rodapeCodigoLicenca.Text
        Dim nif = Navegacao.NifDaEmpresa
        ' The serial is always the fixed text "Vazio", so only the tax number and footer code
        ' change between lookups.
        Dim serial As String = "Vazio"
        Dim modelo As New LicencaOnLine
        modelo = LicencaOnLine.BUSCAR_UMA_LIECNCA(nif, serial, codigoLicenca)

        textoCodigoModulo.Text = modelo.CodigoModuloNasLicencas
        textoCodigoCliente.Text = modelo.CodigoClienteNasLicencas
        textoCodigoLicenca.Text = modelo.CodigoLicenca
        textoEnderecoMac.Text = modelo.EnderecoMacDaLicenca
        textoSerial.Text = modelo.SerialDaLicenca
        textoTempoEmDias.Text = modelo.TempoEmDias

        textoMaquinasTotal.Text = modelo.NumeroMaquinasMaximo
        textoMaquinasActual.Text = modelo.NumeroMaquinasActivas
        textoDataLicenca.Text = modelo.DataLicenca
        textoDataRegisto.Text = modelo.DataRegistoDaLicenca

        textoNif.Text = modelo.NifDoClienteNasLicencas
        textoFacturaRecebida.Text = modelo.CodigoFacturaAgtNasLicencas
        textoDataActivacao.Text = modelo.DataActivacao
        textoLicencaActivada.Text = modelo.LicencaActivada
        textoUsername1.Text = modelo.NomeDeUsuarioNasLicencas
        textoUsername2.Text = modelo.NomeDeUsuarioNaLicencaAprovador
        textoEstado.Text = modelo.EstadoDaLicenca
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Running the lookup again picks up any change made to the footer code since the last
        ' lookup.
        BUSCAR_E_ESCREVER()
    End Sub

    Private Sub FrmLicencaActivacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first display uses whatever code the footer box holds when the form loads.
        BUSCAR_E_ESCREVER()
    End Sub
End Class
