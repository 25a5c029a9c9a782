''' <summary>
''' Computes a markup percentage from a cost price and a typed sale price, then saves that rate.
''' Each change to the sale price recalculates it, keeping the raw number in rodapeTaxa and a
''' formatted copy in textoTaxa. Saving, by button or Enter, reads only rodapeTaxa and passes it
''' with the connection string to Precos1.
''' </summary>
Public Class FrmDefinidorDeTaxaDePrecos

    Private Sub CONCLUIR_E_GRAVAR()

        Dim laTaxa As Double = 0
        If Not IsNumeric(rodapeTaxa.Text) Then
            MessageBox.Show("Taxa inválida")
            Exit Sub
        End If
        laTaxa = rodapeTaxa.Text

        Dim webStringDeConexao As String = rodapeStringDeConexao.Text
        Dim webValorCorrectoParaGravar As Boolean = Precos1.ACTUALIZAR_DOUBLE_DO_MOMENTO(webStringDeConexao, laTaxa)
        ' The form closes after this check whether or not the save succeeded.
        If webValorCorrectoParaGravar = True Then

        Else
            MessageBox.Show("Falha ao gravar")
        End If
        Me.Close()
    End Sub
    Private Sub CARREGAR_DADOS_INICIAIS()


    End Sub

    Private Sub FrmDefinidorDeTaxaDePrecos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CARREGAR_DADOS_INICIAIS()
    End Sub
    Private Sub CALCULAR_PRECOS()

        Dim PrecoDeCusto As Double = 0
        If IsNumeric(rodapePrecoDeCusto.Text) Then PrecoDeCusto = rodapePrecoDeCusto.Text

        Dim precoDevenda As Double = 0
        If IsNumeric(textoPrecoDevenda.Text) Then precoDevenda = textoPrecoDevenda.Text

        Dim diferesa As Double = precoDevenda - PrecoDeCusto
        ' For example, cost 80 and sale 100 give 20 / 80 = 0.25, shown as 25. A zero cost gives
        ' Infinity, or NaN when the sale price is also zero.
        Dim porCento As Double = diferesa / PrecoDeCusto
        Dim formatoRodape As Double = porCento * 100
        If Double.IsNaN(formatoRodape) OrElse Double.IsInfinity(formatoRodape) Then
            ' An empty rate fails IsNumeric, so a later save is refused.
            rodapeTaxa.Text = ""
            textoTaxa.Text = ""
            Exit Sub
        End If

        rodapeTaxa.Text = formatoRodape
        textoTaxa.Text = Converter.COLOCAR_NO_FORMATO_CLIENTE(formatoRodape, True, "%", 4)
    End Sub

    Private Sub textoPrecoDevenda_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoDevenda.TextChanged
        Call CALCULAR_PRECOS()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        Call CONCLUIR_E_GRAVAR()
    End Sub

    Private Sub textoPrecoDevenda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoPrecoDevenda.KeyPress
        ' Chr(13) is the Enter key.
        If e.KeyChar = Chr(13) Then Call CONCLUIR_E_GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub


End Class
