' Opens a cash register session: pressing Enter in the initial-value box or clicking the launch
' button records the logged-in user, today's date and the typed text through
' CaixaIndividual.ADICIONAR1, then closes the form unless the reply means failure.
Imports Bunifu
Imports Torvalor.Produto.ACCESS
Public Class FrmCaixaAbertura

    Private Sub CONTINUAR_PARA_GRAVAR()
        Dim ValorInicial As String = 0
        ValorInicial = textoValorInicial.Text
        Dim Usuario_LOGADO As String = Navegacao.UsernameLogado ''Usuário logado
        ' Now.Date drops the time of day, so the date sent is today at midnight.
        Dim Dataa = Now.Date
        Dim Resposta As String = CaixaIndividual.ADICIONAR1(Usuario_LOGADO, Dataa, ValorInicial)

        ' UCase makes the check case-insensitive, so "vazio" also counts as failure; any other
        ' reply, even an empty one, closes the form.
        If UCase(Resposta) <> "VAZIO" Then
            Me.Close()

        Else
            Dim result As String
            result = ("Não foi possível abrie o caixa")
            Call MessageBox.Show(result, "Abertura de Caixa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    Private Sub FrmCaixaAbertura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        legendaUsername.Text = Navegacao.UsernameLogado
    End Sub
    Private Sub textoValorInicial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoValorInicial.KeyPress
        ' Chr(13) is the Enter key.
        If e.KeyChar = Chr(13) Then
            CONTINUAR_PARA_GRAVAR()

        End If
    End Sub

    Private Sub botaoLancarPS_Click(sender As Object, e As EventArgs) Handles botaoLancarPS.Click
        CONTINUAR_PARA_GRAVAR()
    End Sub

    ''' <summary>
    ''' Closes without recording anything.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
