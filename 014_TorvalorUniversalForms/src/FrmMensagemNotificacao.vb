''' <summary>
''' Shows a notification form that closes itself after a set number of timer ticks; on load it reads
''' the duration, border visibility and footer visibility from the text of footer controls, and each
''' Timer1 tick counts toward that duration.
''' </summary>
Public Class FrmMensagemNotificacao
    Private DURACAO_DA_MENSAGEM80 As Integer = 3
    Private DURACAO_DECORRIDA80 As Integer = 0
    Private Sub PREPARAR_CAMPOS()

        Dim duracao As Integer = 3

        ' Non-numeric text keeps the default of 3 ticks; "2.5" passes IsNumeric, and CInt rounds
        ' it to 2.
        If IsNumeric(Me.rodapeTempoDeDuracao.Text) Then
            duracao = CInt(Me.rodapeTempoDeDuracao.Text)
        End If

        DURACAO_DA_MENSAGEM80 = duracao

        Dim visivel As Boolean = True
        ' Text CBool cannot convert throws, and the catch keeps True, so the border stays.
        Try
            visivel = CBool(Me.rodapeMostrarBoradaEN.Text)
        Catch ex As Exception
        End Try

        If visivel = False Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If

        Dim rodapeVisibilidade As Boolean = True

        Try
            rodapeVisibilidade = CBool(Me.rodapeEstamosEmTesteEN.Text)
        Catch ex As Exception

        End Try
        Me.Rodape.Visible = rodapeVisibilidade

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        DURACAO_DECORRIDA80 = DURACAO_DECORRIDA80 + 1

        ' Using >= means a duration of zero or less closes the form on the first tick.
        If DURACAO_DECORRIDA80 >= DURACAO_DA_MENSAGEM80 Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmMensagemNotificacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PREPARAR_CAMPOS()
    End Sub
End Class
