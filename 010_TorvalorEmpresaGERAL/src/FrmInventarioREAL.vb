Public Class FrmInventarioREAL
    ''' <summary>
    ''' Looks up the product by the inventory and product codes held in the hidden footer
    ''' labels. The caller must set those labels, and rodapeCaminho, before the form loads.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()
        Dim prod As New ProdutosDoInventario(rodapeCaminho.Text)
        Dim produtosDoInventario As New ProdutosDoInventario(rodapeCaminho.Text)
        Dim codigoProduto As String = rodapeCodigoProduto.Text
        Dim CODINVENTARIO As String = rodapeCodigoInventario.Text
        '1. BUSCAR SE O PRODUTO JÁ ESTÁ DENTRO DO INVENTARIO,
        produtosDoInventario = prod.BUSCAR_UM_PRODUTO_DO_INTEVETARIO_POR_CODIGO_PRODUTO_E_CODIGO_INVENTARIO(CODINVENTARIO, codigoProduto)
        '2. OUTRA BUSCA O NOME DO PRODUTO, COM BASE NO CODIGO DO PRODUTO.(não há nexecessidade)
        Dim NOMEPRODUTO As String = produtosDoInventario.NomeProduto
        legendnomeProduto.Text = NOMEPRODUTO
        '3. PRECENCHER O NOME DO PRODUTO
        legendaQuantidadeAntida.Text = produtosDoInventario.EstoqueAnterior
        '4. PRECENCHER A QUANTIDADE ANTIGA
        textoPrecoDeCompra.Text = produtosDoInventario.PrecoDeCompra
        textoDataExpiracao.Text = produtosDoInventario.Dataexpiracao
        '5. PRECENCHER O RODAPE COM A DATA DE EXPIRAÇÃO E PREÇO DE COMPRA
    End Sub
    ''' <summary>
    ''' Everything except the typed quantity comes from labels. The old quantity and price must
    ''' hold numbers and the expiry must hold a date, or the conversions throw, including on the
    ''' default "Vazio".
    ''' </summary>
    Private Sub CONCLUIR_OPERACAO()
        'PRIMEIRO
        Dim CODIGO_CADASTRADO_NO_SISTEMA As String = rodapeUsername.Text
        'PEGAR O O CODIGO DO INVENTARIO
        Dim codigoInventario As String = rodapeCodigoInventario.Text
        '2. PEGAR O CÓDIGO O DOPRODUTO
        Dim codigoProduto As String = rodapeCodigoProduto.Text
        '3. PEGAR O CÓDIGO DO ITEM
        Dim codigoIem As String = rodapeCodigoItem.Text
        '4. PEGAR A QUANTIDADE ANTIGA
        Dim quantidadeAntiga As String = CInt(legendaQuantidadeAntida.Text)
        '5. PEGAR A DATA DE EXPIRAÇÃO DO PRODUTO
        Dim dataExpiracao As Date = textoDataExpiracao.Text
        '6. PEGAR O PREÇO DE COMPRA
        Dim precoDeCompra As String = CDbl(textoPrecoDeCompra.Text)
        '7. Criar uma variável para a Quantiadade Nova
        Dim quantidadeNova As String = 0
        ' Empty or non-numeric input counts as 0. CInt rounds halves to even, so "2.5" becomes
        ' 2 and "3.5" becomes 4. A number too large for Integer passes IsNumeric but makes
        ' CInt throw.
        If IsNumeric(textoQuantidadeActual.Text) Then
            quantidadeNova = CInt(textoQuantidadeActual.Text)
        End If

        '8. Verificar se a quantidade Nova é diferente da quantidade antiga
        If quantidadeNova <> quantidadeAntiga Then
            Dim prod As New ProdutosDoInventario(rodapeCaminho.Text)
            '9. Inserir os valores quantidade anterior e nova na base de dados, por via do Metodo ACTUALIZAR_STOCK do objecto prod.
            Dim resultado As Boolean = prod.ACTUALIZAR_STOCK(rodapeCaminho.Text, codigoInventario, codigoProduto, codigoIem, precoDeCompra, dataExpiracao, quantidadeAntiga, quantidadeNova, CODIGO_CADASTRADO_NO_SISTEMA)
            ' The dialog closes, answering OK, only when the update succeeds. On failure it stays
            ' open so the user can try again.
            If resultado Then
                Me.DialogResult = DialogResult.OK
            Else
                MessageBox.Show("Falha ao actualizar")
            End If
        Else
            Dim conteudo As String = "A quantidade informada é a mesma que já existe!"
            Dim conteudo2 As String = "Portanto, o stock não será alerado."
            Dim mensagem As String = conteudo & vbNewLine & vbNewLine & conteudo2
            MessageBox.Show(mensagem, "Renletec Gestão/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ' An unchanged quantity also closes the dialog, without touching the database.
            Me.Close()
        End If
    End Sub

    Private Sub FrmInventarioREAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER()
        textoQuantidadeActual.Focus()
    End Sub

    Private Sub textoQuantidadeActual_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoQuantidadeActual.KeyPress
        ' Enter (character 13) does the same as the CONCLUIR button.
        If e.KeyChar = Chr(13) Then
            CONCLUIR_OPERACAO()
        End If
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoConcluir_Click(sender As Object, e As EventArgs) Handles botaoConcluir.Click
        CONCLUIR_OPERACAO()
    End Sub

    Private Sub botaoCancelarForcado_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoCancelarForcado.LinkClicked
        Dim conteudo As String = "Tem certeza de que deseja sair sem salvas as alterações?"
        If MessageBox.Show(conteudo, "Renletec Gestão/Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                ' The shared flag is cleared before Application.Exit closes every open form.
                InventarioAberto = False
                Application.Exit()

            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
