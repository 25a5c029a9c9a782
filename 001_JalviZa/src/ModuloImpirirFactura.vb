''' <summary>
''' Shows an A4 form for a sale document, a receipt or an online document, passing every input
''' through the form's footer ("rodape") text boxes. Each routine first asks
''' Impressora.BUSCAR_TAMANHO_E_MODELO for the size and model linked to the document type. A form is
''' built and shown only when that size is exactly "A4"; any other size falls into the empty Else
''' and returns without showing anything. The sale and receipt routines fill ten footer boxes on
''' FrmFacturaA4, while the online routine fills only five on FrmUniversalFacturaA4.
''' </summary>
Module ModuloImpirirFactura
    ''' <summary>
    ''' Copies its arguments unchanged into the footer boxes before ShowDialog, so the values are
    ''' already set when the form loads.
    ''' </summary>
    Public Sub IMPRIMIR_DOCUMENTO_DE_VENDA(Conexao50 As String, IdVendaJalnevan50 As String, IdVendaAGT50 As String, IdCli50 As String, PastaQR50 As String, TipoDoc50 As String, EstamosEmTeste50 As Boolean, Username50 As String)
        Dim ObjTamanhoEModelo As New Impressora
        ObjTamanhoEModelo = Impressora.BUSCAR_TAMANHO_E_MODELO(TipoDoc50)
        ' With the default binary comparison the match is exact and case-sensitive, so a size
        ' stored as "a4" or with spaces shows nothing.
        If ObjTamanhoEModelo.Tamanho = "A4" Then
            Dim Frm As New FrmFacturaA4
            Frm.rodapeCodigoVendaJalnevan.Text = IdVendaJalnevan50
            Frm.rodapeModelo.Text = ObjTamanhoEModelo.Modelo
            Frm.rodapeCodigoTamanho.Text = ObjTamanhoEModelo.Tamanho
            ' The Boolean is converted implicitly on assignment, so the box holds "True" or
            ' "False".
            Frm.rodapeEstamosEmTeste.Text = EstamosEmTeste50
            Frm.rodapeCodigoTipoDocumento.Text = TipoDoc50
            Frm.rodapeConexao.Text = Conexao50
            Frm.rodapecaminhoPastaDados.Text = PastaQR50
            Frm.rodapeCodigoCliente.Text = IdCli50
            Frm.rodapeCodigoVendaAGT.Text = IdVendaAGT50
            Frm.rodapeUsername.Text = Username50
            ' ShowDialog blocks until the form closes, so the caller resumes only after the user
            ' has finished with it.
            Frm.ShowDialog()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Has the same steps as IMPRIMIR_DOCUMENTO_DE_VENDA; only the TipoDoc50 value differs, and it
    ''' drives both the size lookup and the footer type code.
    ''' </summary>
    Public Sub IMPRIMIR_RECIBO(Conexao50 As String, IdVendaJalnevan50 As String, IdVendaAGT50 As String, IdCli50 As String, PastaQR50 As String, TipoDoc50 As String, EstamosEmTeste50 As Boolean, Username50 As String)
        Dim ObjTamanhoEModelo As New Impressora
        ObjTamanhoEModelo = Impressora.BUSCAR_TAMANHO_E_MODELO(TipoDoc50)
        If ObjTamanhoEModelo.Tamanho = "A4" Then
            Dim Frm As New FrmFacturaA4
            Frm.rodapeCodigoVendaJalnevan.Text = IdVendaJalnevan50
            Frm.rodapeModelo.Text = ObjTamanhoEModelo.Modelo
            Frm.rodapeCodigoTamanho.Text = ObjTamanhoEModelo.Tamanho
            Frm.rodapeEstamosEmTeste.Text = EstamosEmTeste50
            Frm.rodapeCodigoTipoDocumento.Text = TipoDoc50
            Frm.rodapeConexao.Text = Conexao50
            Frm.rodapecaminhoPastaDados.Text = PastaQR50
            Frm.rodapeCodigoCliente.Text = IdCli50
            Frm.rodapeCodigoVendaAGT.Text = IdVendaAGT50
            Frm.rodapeUsername.Text = Username50
            Frm.ShowDialog()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Needs only the two sale ids and the type; no connection, client, data folder, test flag or
    ''' username is passed to this form.
    ''' </summary>
    Public Sub IMPRIMIR_DOCUMENTO_AG_ONLINE(IdVendaJalnevan50 As String, IdVendaAGT50 As String, TipoDoc50 As String)
        Dim ObjTamanhoEModelo As New Impressora
        ObjTamanhoEModelo = Impressora.BUSCAR_TAMANHO_E_MODELO(TipoDoc50)
        If ObjTamanhoEModelo.Tamanho = "A4" Then
            Dim Frm As New FrmUniversalFacturaA4
            Frm.rodapeCodigoVendaJalnevan.Text = IdVendaJalnevan50
            Frm.rodapeModelo.Text = ObjTamanhoEModelo.Modelo
            Frm.rodapeCodigoTamanho.Text = ObjTamanhoEModelo.Tamanho
            Frm.rodapeCodigoTipoDocumento.Text = TipoDoc50
            Frm.rodapeCodigoVendaAGT.Text = IdVendaAGT50
            Frm.ShowDialog()
        Else
        End If
    End Sub
End Module
