''' <summary>
''' Shows the validation state of one sale's document. On load it takes the sale code from a footer
''' label, fetches the stored state letter and comment through Venda, and uses the letter to set the
''' headline text, its colour and whether the error box shows.
''' </summary>
Public Class FrmDetalheDoEstado



    Private Sub BUSCAR_E_ESCREVER()

        ' Both footer codes are read, but only the sale code feeds the two lookups.
        Dim codigoVenda As String = rodapeCodigovenda.Text
        Dim codigoRequisicao As String = rodapeCodigoRequisicao.Text

        Dim tituloDescricao As String = Venda.BUSCAR_COMENTARIO_DO_ESTADO_NA_FE(codigoVenda)
        Dim tituloEstado As String = Venda.BUSCAR_DO_ESTADO_NA_FE(codigoVenda)

        ' Two exact validation messages become readable notices, and the second replace works on
        ' the first one's output; any other text passes through unchanged.
        Dim traduzir1 As String = tituloDescricao.Replace("customerTaxID: é obrigatório", "O NIF DO CLIENTE NÃO FOI INFORMADO NA EMISSÃO DESTE DOCUMENTO.")
        Dim traduzir2 As String = traduzir1.Replace("customerTaxID: deve ter no mínimo 1 caracteres. Tamanho atual: 0", "O NIF DO CLIENTE ESTAVA NUM FORMATO INCORRECTO, NA EMISSÃO DESTE DOCUMENTO.")

        Dim tituloDescricaoTraduzido As String = traduzir2

        textoDescricaoDoErro.Text = tituloDescricaoTraduzido
        rodapeEstado.Text = tituloEstado

        ' E and R get the same rejected display.
        If tituloEstado = "E" Or tituloEstado = "R" Then

            Me.Label1.Text = "ESTE DOCUMENTO FOI REJEITADO NO PORTAL." & vbNewLine & "CONFIRA OS MOTIVOS:"

            textoDescricaoDoErro.Visible = True
            Label1.ForeColor = Color.Red

        ElseIf tituloEstado = "V" Then

            Me.Label1.Text = "ESTA FACTURA FOI APROVADA!"

            textoDescricaoDoErro.Visible = False

            Label1.ForeColor = Color.Green

        ElseIf tituloEstado = "I" Then

            Me.Label1.Text = "ESTA FACTURA NÃO FOI VALIDADA! A AGT DIZ:" & vbNewLine & "CONFIRA OS MOTIVOS:"

            textoDescricaoDoErro.Visible = True
            Label1.ForeColor = Color.Red

        ElseIf tituloEstado = "P" Then

            Me.Label1.Text = "ESTA FACTURA FOI ENVIADA, MAS O PORTAL AINDA NÃO RESPONDEU. OBSERVAÇÃO:"

            textoDescricaoDoErro.Visible = True
            Label1.ForeColor = Color.Black

        Else

            ' An unmatched letter keeps the controls' existing visibility and colour.
            Me.Label1.Text = "ESTA FACTURA SE ENCONTRA NUM ESTADO DESCONHECIDO!"

        End If


    End Sub

    Private Sub FrmDetalheDoEstado_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        BUSCAR_E_ESCREVER()

    End Sub

End Class
