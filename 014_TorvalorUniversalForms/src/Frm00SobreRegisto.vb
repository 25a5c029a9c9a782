''' <summary>
''' Shows a borderless form that closes on its button; its link hides the form, opens the licence
''' registration form modally with this form's footer values copied in, then closes.
''' </summary>
Public Class Frm00SobreRegisto

    Private Sub BUSCAR_E_ESREVER_DADOS()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim TelaFormatacao As New FrmRegistoDeLicenca
        ' Hidden and taken off the taskbar before the modal dialog opens, so only the registration
        ' form stays visible.
        Visible = False
        ShowInTaskbar = False
        TelaFormatacao.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        TelaFormatacao.rodapeNifDoCliente.Text = Me.rodapeNifDoCliente.Text
        TelaFormatacao.rodapeSenhaParceiro.Text = "Nenhuma"
        TelaFormatacao.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
        TelaFormatacao.rodapeCodigoModuloInformado.Text = Me.rodapeCodigoModuloModulo.Text
        TelaFormatacao.rodapeStringDeConexaoDeLicencas.Text = Me.rodapeStringDasLicencas.Text

        TelaFormatacao.ShowDialog()
        ' ShowDialog blocks, so this form closes only after the registration form is dismissed.
        Me.Close()
    End Sub

    Private Sub F_AjudaRegisto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        BUSCAR_E_ESREVER_DADOS()
    End Sub
End Class
