''' <summary>
''' Shows the environment, invoice send and query paths, user and certificate number from
''' Navegacao.cyvatix, but only when Navegacao.EstamosEmDebug is True, colouring the environment
''' green for HML and orange otherwise.
''' </summary>
Public Class FrmComoAssinamosCERTIFICADO

    Private Sub BUSCAR_ESCREVER_DADOS()

        ' ENDEREÇO ONDE POSTO OS DOCUMENTOS DA FACTURA
        Dim AMBIENTE_DO_PROGRAMA As String = Navegacao.cyvatix.Ambiente80
        Dim CaminhoRegistoFactura As String = Navegacao.cyvatix.Caminho_RegistarFactura
        Dim CaminhoConsultaFactura As String = Navegacao.cyvatix.Caminho_ConsultaFactura
        Dim User As String = Navegacao.cyvatix.User80
        Dim Certificado As String = Navegacao.cyvatix.NumCertificadoFE


        Me.legendaAmbiente.Text = AMBIENTE_DO_PROGRAMA
        Me.legendaCaminhoEnvio.Text = CaminhoRegistoFactura
        Me.legendaCaminhoConsulta.Text = CaminhoConsultaFactura
        Me.legendaUsername.Text = User
        Me.legendaCertificado.Text = Certificado

        Label3.Text = AMBIENTE_DO_PROGRAMA
        ' UCase makes the test case-insensitive, so "hml" also turns green; any other value, empty
        ' included, turns orange.
        If UCase(AMBIENTE_DO_PROGRAMA) = "HML" Then
            Me.Label3.ForeColor = Color.Green
            Me.Panel2.ForeColor = Color.Green
            Me.Panel3.ForeColor = Color.Green
        Else
            Me.Label3.ForeColor = Color.Orange
            Me.Panel2.ForeColor = Color.Orange
            Me.Panel3.ForeColor = Color.Orange
        End If
    End Sub
    Private Sub FrmEmQuePortalEstamos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Navegacao.EstamosEmDebug = True Then
            BUSCAR_ESCREVER_DADOS()
        Else

            ' Outside debug the form closes during Load, so none of these settings are ever
            ' displayed.
            Me.Close()

        End If
    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Application.Exit ends the whole application, not only this form.
        Application.Exit()
    End Sub
End Class
