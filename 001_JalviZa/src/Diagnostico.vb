''' <summary>
''' Displays the portal settings a caller passes in (environment, certificate, username, password,
''' send path and query path), but only when the Boolean preference "EstamosEmManutencao", read with
''' the connection string from BUSCAR_STRING_DE_CONEXAO, is True. Each value is copied into its
''' matching label on a FrmComoAssinamosCERTIFICADO dialog, which is shown modally and disposed once
''' closed. When the preference is False, nothing appears.
''' </summary>
Module Diagnostico

    Sub MOSTRAR_EM_QUE_PORTAL_ESTAMOS(Ambiente50 As String, Certificado50 As String, Username50 As String, Senha50 As String,
                                      CaminhoEnvio50 As String, CaminhoConsulta50 As String)

        Dim estamosEmManutencao As Boolean = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(BUSCAR_STRING_DE_CONEXAO(), "EstamosEmManutencao")


        If estamosEmManutencao = True Then

            Dim FormularioComoAssinamosCertificado As New FrmComoAssinamosCERTIFICADO
            FormularioComoAssinamosCertificado.legendaAmbiente.Text = Ambiente50
            FormularioComoAssinamosCertificado.legendaCaminhoConsulta.Text = CaminhoConsulta50
            FormularioComoAssinamosCertificado.legendaCaminhoEnvio.Text = CaminhoEnvio50
            FormularioComoAssinamosCertificado.legendaUsername.Text = Username50
            FormularioComoAssinamosCertificado.legendaCertificado.Text = Certificado50
            FormularioComoAssinamosCertificado.legendaSenha.Text = Senha50

            FormularioComoAssinamosCertificado.ShowDialog()
            FormularioComoAssinamosCertificado.Dispose()

        End If

    End Sub

End Module
