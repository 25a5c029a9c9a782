''' <summary>
''' Fetches the stored electronic-invoice payload and state for the sale code in the footer when the
''' form loads. It then picks a message, a colour and whether to show the payload from the
''' one-letter state.
''' </summary>
Public Class FrmDetalheDoEstadoPayload

    Private Sub BUSCAR_E_ESCREVER()
        Dim OUTPUT As String
        Dim CodigoEstado As String

        CodigoEstado = rodapeCodigovenda.Text

        ' The check ignores case, so "vazio" or "Vazio" also skips both lookups and leaves the
        ' form as designed.
        If UCase(CodigoEstado) = "VAZIO" Then Exit Sub

        Dim CodigoRequisicao As String
        CodigoRequisicao = rodapeCodigoRequisicao.Text
        OUTPUT = Venda.BUSCAR_PAYLOAD_COMPLETO_DO_ESTADO_NA_FE(CodigoEstado)
        Dim estado As String

        estado = Venda.BUSCAR_DO_ESTADO_NA_FE(CodigoEstado)
        textoPayload.Text = OUTPUT
        rodapeEstado.Text = estado

        ' Each letter maps to one message; E and R both read as rejected, and V hides the payload
        ' because an approval carries no reasons.
        If estado = "E" Or estado = "R" Then

            Label1.Text = "ESTE DOCUMENTO FOI REJEITADO NO PORTAL." & vbNewLine & "CONFIRA OS MOTIVOS:"
            textoPayload.Visible = True
            Label1.ForeColor = Color.Red

        ElseIf estado = "V" Then

            Label1.Text = "ESTA FACTURA FOI APROVADA!"
            textoPayload.Visible = False
            Label1.ForeColor = Color.Green

        ElseIf estado = "I" Then

            Label1.Text = "ESTA FACTURA NÃO FOI VALIDADA! A AGT DIZ:" & vbNewLine & "CONFIRA OS MOTIVOS:"
            textoPayload.Visible = True
            Label1.ForeColor = Color.Red

        ElseIf estado = "P" Then

            Label1.Text = "ESTA FACTURA FOI ENVIADA, MAS O PORTAL AINDA NÃO RESPONDEU. OBSERVAÇÃO:"
            textoPayload.Visible = True
            Label1.ForeColor = Color.Black

        ElseIf estado = "" Or estado = "D" Then

            Label1.Text = "ESTA FACTURA FOI ENVIADA, ESTÁ EM PROCESSAMENTO NO PORTAL"
            textoPayload.Visible = True
            Label1.ForeColor = Color.Black

        Else

            ' An unknown letter changes only the text, so payload visibility and label colour keep
            ' their designer values.
            Label1.Text = "ESTA FACTURA SE ENCONTRA NUM ESTADO DESCONHECIDO!"

        End If

    End Sub

    Private Sub FrmDetalheDoEstadoPayload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER()
    End Sub
End Class
