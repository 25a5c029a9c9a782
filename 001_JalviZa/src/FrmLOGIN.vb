''' <summary>
''' The login of the company chosen in FrmControloMultiUSUSRIO, whose folder the caller puts in
''' rodapeCaminhoWimdows. A right user and password load the session and open the main menu.
''' </summary>
Public Class FrmLOGIN

    Private Sub ENTRAR()
        Dim nome As String = textoUsername.Text
        Dim senha As String = textoSenha.Text

        If UtilizadorLocalPoras.ESTE_UTILIZADOR_EH_AUTENTICO(nome, senha) Then
            Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES(), nome, rodapeCaminhoWimdows.Text)
            Dim Menu As New FrmMenuFacturacaoMEGA
            Menu.rodapeCaminhoWimdows.Text = rodapeCaminhoWimdows.Text
            Me.Hide()
            Menu.ShowDialog()
            Me.Close()
        Else
            MessageBox.Show("Dados incorrectos", "SIGE/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub FrmLOGIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        legendaEmpresa.Text = Navegacao.NomeEmpresa
    End Sub

    Private Sub botaoEntrar_Click(sender As Object, e As EventArgs) Handles botaoEntrar.Click
        ENTRAR()
    End Sub

    Private Sub textoUsername_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoUsername.KeyPress
        If e.KeyChar = Chr(13) Then
            textoSenha.Focus()
        End If
    End Sub

    Private Sub textoSenha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha.KeyPress
        If e.KeyChar = Chr(13) Then
            ENTRAR()
        End If
    End Sub

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim cs As New FrmRecSenhaPre
        ShowInTaskbar = False
        Me.Hide()
        cs.ShowDialog()
    End Sub

    ''' <summary>
    ''' The company chooser stays hidden behind this form, so closing it ends the program.
    ''' </summary>
    Private Sub FrmLOGIN_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
