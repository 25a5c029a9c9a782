Public Class FrmLicencaPreActivacao
    ''' <summary>
    ''' Looks up the licence for the typed invoice and the company NIF, fills the labels and hidden
    ''' footer, then picks the message, icon and buttons in this order: already used, issued to
    ''' another NIF, cancelled, available.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()
        Dim numeroDaFatura As String = textoFacturaPesquisa.Text
        Dim nifDoCliente As String = Navegacao.NifDaEmpresa
        Dim tipoDeLicenca As String = "Vazio"

        Dim licencaOLine As New LicencaOnLine
        licencaOLine = LicencaOnLine.BUSCAR_UMA_LIECNCA(nifDoCliente, numeroDaFatura, tipoDeLicenca)

        Dim codigoDeLicensaAchado As String = UCase(licencaOLine.CodigoLicenca)

        If codigoDeLicensaAchado <> "VAZIO" And codigoDeLicensaAchado <> "VAZIO" Then

            rodapeSerial.Text = licencaOLine.SerialDaLicenca
            legendaCodigoModulo.Text = licencaOLine.CodigoModuloNasLicencas
            rodapeCodigoModulo.Text = licencaOLine.CodigoModuloNasLicencas

            rodapeCodigoCliente.Text = licencaOLine.CodigoClienteNasLicencas

            rodapeCodigoLicenca.Text = licencaOLine.CodigoLicenca
            rodapeEnderecoMAC.Text = licencaOLine.EnderecoMacDaLicenca

            legendaTempoEmDias.Text = (licencaOLine.TempoEmDias)
            rodapeTempoEmDias.Text = $"{licencaOLine.TempoEmDias} DIAS"

            textoMaquinasTotal.Text = licencaOLine.NumeroMaquinasMaximo
            textoMaquinasActual.Text = licencaOLine.NumeroMaquinasActivas

            rodapeDataLicenca.Text = licencaOLine.DataLicenca

            legendaNifDaLicenca.Text = licencaOLine.NifDoClienteNasLicencas
            rodapeNifDaLicenca.Text = licencaOLine.NifDoClienteNasLicencas

            rodapeCodigoVendaAGT.Text = licencaOLine.CodigoFacturaAgtNasLicencas
            legendaFacturaRecebida.Text = licencaOLine.CodigoFacturaAgtNasLicencas

            textoLicencaActivada.Text = (licencaOLine.LicencaActivada)
            legendaEstadoEstado.Text = (licencaOLine.EstadoDaLicenca)

            ' "A" is shown as "Anulado"; the check below treats both "A" and any casing of
            ' "ANULADO" as cancelled.
            If licencaOLine.EstadoDaLicenca = "A" Then
                legendaEstadoEstado.Text = "Anulado"
            End If


            If licencaOLine.LicencaActivada = False Then

                ' Only the licence NIF has its spaces removed, so the company NIF must already be
                ' stored without spaces to match.
                If licencaOLine.NifDoClienteNasLicencas.Replace(" ", "") = Navegacao.NifDaEmpresa Then
                    ' NIF do cliente na licença bate com o NIF da empresa

                    If licencaOLine.EstadoDaLicenca <> "A" And UCase(licencaOLine.EstadoDaLicenca) <> "ANULADO" Then

                        ' Image indexes follow the ImageList key order set in the designer: 0
                        ' success, 1 exclamation, 2 cancel. Reordering those images changes every
                        ' state's icon.
                        QuadroFotoEstado.Image = ImageList1.Images(0)
                        legendaLicencaNaoEncontrada.Text = "ESTA LICENÇA ESTÁ DISPONÍVEL!"
                        legendaLicencaNaoEncontrada.ForeColor = Color.Green
                        botaoContinuar2.Visible = True
                        botaoCancelar.Visible = True
                    Else
                        QuadroFotoEstado.Image = ImageList1.Images(0)
                        legendaEstadoEstado.ForeColor = Color.Purple
                        legendaLicencaNaoEncontrada.Text = "ESTA FACTURA FOI ANULADA PELO FORNECEDOR."
                        legendaLicencaNaoEncontrada.ForeColor = Color.Purple
                        botaoContinuar2.Visible = False
                        botaoCancelar.Visible = True
                    End If

                Else
                    legendaLicencaNaoEncontrada.Text = "A licença é válida. Mas, não foi emitida para este contribuinte." & vbNewLine & "Contacte o fornecedor"
                    legendaLicencaNaoEncontrada.ForeColor = Color.Purple
                    botaoContinuar2.Enabled = False
                    QuadroFotoEstado.Image = ImageList1.Images(1)

                    botaoCancelar.Visible = True
                End If
            Else
                legendaLicencaNaoEncontrada.Text = "ESTA LICENÇA NÃO É VÁLIDA, PORQUE JÁ FOI UTILIZADA."
                legendaLicencaNaoEncontrada.ForeColor = Color.Red
                botaoContinuar2.Enabled = False

                QuadroFotoEstado.Image = ImageList1.Images(1)
                botaoCancelar.Visible = True
            End If

            contentorCentroInformacao.Visible = True
            contentorCentroDireita.Visible = False
        Else

            legendaLicencaNaoEncontrada.Text = "NÃO EXISTE LICENÇA PARA ESTA FACTURA!"
            legendaLicencaNaoEncontrada.ForeColor = Color.Red
            legendaLicencaNaoEncontrada.Visible = True
            QuadroFotoEstado.Image = ImageList1.Images(2)

            contentorCentroInformacao.Visible = False
            contentorCentroDireita.Visible = True
            ' The right panel is 46 pixels wide at design time; filling it lets the not-found text
            ' use the space left by the hidden information panel.
            contentorCentroDireita.Dock = DockStyle.Fill

            botaoContinuar2.Visible = False
            botaoCancelar.Visible = True

        End If

        ' The icon panel starts hidden and appears after the first search.
        contentorCentroEsquerda.Visible = True

    End Sub

    Private Sub textoFacturaPesquisa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoFacturaPesquisa.KeyPress
        Dim tecla As Char = ""

        tecla = CStr(e.KeyChar)

        ' Enter runs the same search as the Buscar button.
        If tecla = ChrW(Keys.Enter) Then
            BUSCAR_E_ESCREVER()
        End If
    End Sub

    Private Sub botaoContinuar2_Click(sender As Object, e As EventArgs) Handles botaoContinuar2.Click
        Dim encontrarlicencaFrm As New FrmActivaLicenca

        ' The activation form gets its values from the footer labels, so it receives whatever the
        ' last search wrote there.
        encontrarlicencaFrm.rodapeCodigoLicencaRecebido.Text = rodapeCodigoLicenca.Text
        encontrarlicencaFrm.rodapeModuloEncontrado.Text = rodapeCodigoModulo.Text
        encontrarlicencaFrm.rodapeNifDaLicencaNova.Text = rodapeNifDaLicenca.Text
        encontrarlicencaFrm.textoSerial.Text = rodapeSerial.Text

        ' ShowDialog blocks until activation closes, and this form closes whatever the outcome.
        encontrarlicencaFrm.ShowDialog()
        Me.Close()
    End Sub

    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click
        BUSCAR_E_ESCREVER()
    End Sub

    Private Sub FrmLicencaPreActivacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rodapecaminhoAPI.Text = Caminhos.buscarumalicencaporfacturaagt

        Dim titulo As String
        titulo = "ANGOGESTÃO/Registo de Licença" & " [Meu NIF: " & Navegacao.NifDaEmpresa & "]"
        Me.Text = titulo

    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub
End Class
