''' <summary>
''' Shows the details of one licence: clicking Button2 looks up a single licence record through
''' LicencaOnLine.BUSCAR_UMA_LIECNCA, keyed by the company tax number held in Navegacao plus invoice
''' and module values, and copies each of its fields into a matching text box for display.
''' </summary>
Public Class FrmDetalhesDaLicenca

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The invoice and module keys are literals, so every click requests the same licence for
        ' the current company.
        Dim NumeroDaFactura = "FT 2025/1"
        Dim NifDaEmpresa = Navegacao.NifDaEmpresa
        Dim CodigoModulo = "Vazio"
        Dim Licencas As New LicencaOnLine
        Licencas = LicencaOnLine.BUSCAR_UMA_LIECNCA(NifDaEmpresa, NumeroDaFactura, CodigoModulo)

        ' Fields are written one to one into text boxes; the form only displays them and saves
        ' nothing back.
        textoCodigoModulo.Text = Licencas.CodigoModuloNasLicencas
        textoCodigoCliente.Text = Licencas.CodigoClienteNasLicencas
        textoCodigoLicenca.Text = Licencas.CodigoLicenca
        textoEnderecoMac.Text = Licencas.EnderecoMacDaLicenca
        textoSerial.Text = Licencas.SerialDaLicenca
        textoTempoEmDias.Text = Licencas.TempoEmDias
        textoMaquinasTotal.Text = Licencas.NumeroMaquinasMaximo
        textoMaquinasActual.Text = Licencas.NumeroMaquinasActivas
        textoDataLicenca.Text = Licencas.DataLicenca
        textoDataRegisto.Text = Licencas.DataRegistoDaLicenca
        textoNif.Text = Licencas.NifDoClienteNasLicencas
        textoFacturaRecebida.Text = Licencas.CodigoFacturaAgtNasLicencas
        textoDataActivacao.Text = Licencas.DataActivacao
        textoLicencaActivada.Text = Licencas.LicencaActivada
        textoUsername1.Text = Licencas.NomeDeUsuarioNasLicencas
        textoUsername2.Text = Licencas.NomeDeUsuarioNaLicencaAprovador
        textoEstado.Text = Licencas.EstadoDaLicenca

    End Sub

End Class
