' Login window that checks typed credentials and opens the administrator menu or the
' password-recovery form. On load it fills in test credentials and recolours the server footer
' when the program runs from a bin\Debug folder; otherwise it clears both fields. The Enter key
' moves from username to password, and Enter in the password box submits.
Imports Eldatix
Public Class FrmAUTENTICACAO

    Private Sub ENTRAR_MESMO()

        Dim nome As String = textoUsername.Text
        Dim senha As String = textoSenha.Text
        ' The result comes from UtilizadorLocalPoras, which gets the raw text of both boxes,
        ' including empty strings.
        Dim resultadoAutenticidade As Boolean = UtilizadorLocalPoras.ESTE_UTILIZADOR_EH_AUTENTICO(nome, senha)

        If resultadoAutenticidade = True Then
            Dim cc As New FrmMenuAdministrador2
            ShowInTaskbar = False
            ' ShowDialog blocks until the menu closes, and nothing here shows this form again
            ' afterwards.
            Me.Hide()
            cc.ShowDialog()

        Else
            Dim msg = "Dados incorrectos"
            MessageBox.Show(msg, "SIGE/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub SAIR()
        Dim resposta = MessageBox.Show("Tem certeza de que deseja sair do aplicativo?", "Confirmação de saída!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only an explicit Yes ends the application; No returns to the login form.
        If resposta = DialogResult.Yes Then
            Dim resultadoRecolha As Boolean = True
            Application.Exit()
        End If
    End Sub

    Private Sub PREPARACAO(EstamosEmDebug80 As Boolean)
        Dim cor1 As Color = Color.White
        Dim cor2 As Color = Color.Black
        If EstamosEmDebug80 Then
            textoUsername.Text = "admin"
            textoSenha.Text = "123"
            cor1 = Color.Red
            cor2 = Color.White
        Else
            textoUsername.Text = ""
            textoSenha.Text = ""
            cor1 = Color.White
            cor2 = Color.Black
        End If

        rodapeServidor.ForeColor = cor2
        rodapeServidor.BackColor = cor1
    End Sub

    Private Sub FrmAUTENTICACAO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Para saber se está em debug
        Dim EstamosEmDebug = Application.StartupPath.EndsWith("bin\Debug")
        PREPARACAO(EstamosEmDebug)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ENTRAR_MESMO()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SAIR()
    End Sub

    Private Sub textoSenha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoSenha.KeyPress
        ' Chr(13) is the carriage return produced by the Enter key.
        If e.KeyChar = Chr(13) Then
            Call ENTRAR_MESMO()
        End If
    End Sub

    Private Sub textoUsername_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoUsername.KeyPress
        If e.KeyChar = Chr(13) Then
            textoSenha.Focus()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim cs As New FrmRecSenhaPre
        ShowInTaskbar = False
        Me.Hide()
        cs.ShowDialog()
    End Sub
End Class
