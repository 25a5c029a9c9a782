''' <summary>
''' Opens a sale document or its delivery guide for printing by looking up the printer size and
''' model for the document type and choosing a form from that size. Each sub copies the connection,
''' sale identifiers, client, data folder, test flag and username into the chosen form's footer text
''' fields before showing it modally. Nothing else is passed to the form, so these field assignments
''' must all happen before ShowDialog.
''' </summary>
Module ModuloImprimirFactura

    Sub IMPRIMIR_DOCUMENTO_DE_VENDA(Conexao50 As String, IdVendaJalnevan50 As String, IdVendaAGT50 As String,
                                    IdCli50 As String, PastaQR50 As String, TipoDoc50 As String,
                                EstamosEmTeste50 As Boolean, Username50 As String)
        Dim ImpressoraObj77 As New Impressora()
        ' The lookup result replaces the empty Impressora created on the line above, so only
        ' Tamanho and Modelo from BUSCAR_TAMANHO_E_MODELO are used.
        ImpressoraObj77 = Impressora.BUSCAR_TAMANHO_E_MODELO(TipoDoc50)

        ' The comparison is exact and case-sensitive, so any size other than "A4", including an
        ' empty one, goes to the FrmFacturaAG branch.
        If ImpressoraObj77.Tamanho = "A4" Then
            Dim FrmFacturasASullA47 As New FrmFacturaA4
            FrmFacturasASullA47.rodapeCodigoVendaJalnevan.Text = IdVendaJalnevan50
            FrmFacturasASullA47.rodapeModelo.Text = ImpressoraObj77.Modelo
            FrmFacturasASullA47.rodapeCodigoTamanho.Text = ImpressoraObj77.Tamanho
            ' The Boolean is implicitly converted to the text "True" or "False".
            FrmFacturasASullA47.rodapeEstamosEmTeste.Text = EstamosEmTeste50
            FrmFacturasASullA47.rodapeCodigoTipoDocumento.Text = TipoDoc50
            FrmFacturasASullA47.rodapeConexao.Text = Conexao50
            FrmFacturasASullA47.rodapecaminhoPastaDados.Text = PastaQR50
            FrmFacturasASullA47.rodapeCodigoCliente.Text = IdCli50
            FrmFacturasASullA47.rodapeCodigoVendaAGT.Text = IdVendaAGT50
            FrmFacturasASullA47.rodapeUsername.Text = Username50
            ' ShowDialog blocks until the form is closed, so this sub returns only after the user
            ' finishes with it.
            FrmFacturasASullA47.ShowDialog()
        Else
            Dim FRMFacturaAllGeL47 As New FrmFacturaAG
            FRMFacturaAllGeL47.rodapeCodigoVendaJalnevan.Text = IdVendaJalnevan50
            FRMFacturaAllGeL47.rodapeModelo.Text = ImpressoraObj77.Modelo
            FRMFacturaAllGeL47.rodapeCodigoTamanho.Text = ImpressoraObj77.Tamanho
            FRMFacturaAllGeL47.rodapeEstamosEmTeste.Text = EstamosEmTeste50
            ' Unlike the A4 branch, the document type written to the footer is always "FR",
            ' whatever TipoDoc50 holds.
            FRMFacturaAllGeL47.rodapeCodigoTipoDocumento.Text = "FR"
            FRMFacturaAllGeL47.rodapeConexao.Text = Conexao50
            FRMFacturaAllGeL47.rodapecaminhoPastaDados.Text = PastaQR50
            FRMFacturaAllGeL47.rodapeCodigoCliente.Text = IdCli50
            FRMFacturaAllGeL47.rodapeCodigoVendaAGT.Text = IdVendaAGT50
            FRMFacturaAllGeL47.rodapeUsername.Text = Username50
            FRMFacturaAllGeL47.ShowDialog()
        End If
    End Sub
    Sub IMPRIMIR_GUIA_DE_DOCUMENT_DE_VENDA(Conexao50 As String, IdVendaJalnevan50 As String,
                                           IdVendaAGT50 As String,
                                    IdCli50 As String, PastaQR50 As String, TipoDoc50 As String,
                                    EstamosEmTeste50 As Boolean, Username50 As String)
        Dim ImpressoraObj77 As New Impressora()
        ImpressoraObj77 = Impressora.BUSCAR_TAMANHO_E_MODELO(TipoDoc50)

        ' Guides have a form only for A4. Any other size shows a warning that names the size, and
        ' nothing is opened.
        If ImpressoraObj77.Tamanho = "A4" Then
            Dim FRMNotaA4 As New FrmNotasA4
            FRMNotaA4.rodapeCodigoVendaJalnevan.Text = IdVendaJalnevan50
            FRMNotaA4.rodapeModelo.Text = ImpressoraObj77.Modelo
            FRMNotaA4.rodapeCodigoTamanho.Text = ImpressoraObj77.Tamanho
            FRMNotaA4.rodapeEstamosEmTeste.Text = EstamosEmTeste50
            FRMNotaA4.rodapeCodigoTipoDocumento.Text = TipoDoc50
            FRMNotaA4.rodapeConexao.Text = Conexao50
            FRMNotaA4.rodapecaminhoPastaDados.Text = PastaQR50
            FRMNotaA4.rodapeCodigoCliente.Text = IdCli50
            FRMNotaA4.rodapeCodigoVendaAGT.Text = IdVendaAGT50
            FRMNotaA4.rodapeUsername.Text = Username50
            FRMNotaA4.ShowDialog()
        Else
            MessageBox.Show("Não existe formato de impressão de guia para o tamanho """ & ImpressoraObj77.Tamanho & """.", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

End Module
