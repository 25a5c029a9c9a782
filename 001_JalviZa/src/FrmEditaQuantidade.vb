' Edits the quantity of one sale line by undoing the line and booking it again. On load,
' BUSCAR_DADOS_DO_PRODUTO writes the available stock into TEXTOeXISTENCIA.
' EXCLUIRTUDO_E_DEPOIS_ADICIONAR, run by Button3 or the Enter key, reads that value and the rodape
' controls, returns the old line to stock, zeroes and deletes it, reduces stock for the new
' quantity and adds the line back. The re-added line carries a cost taken from the lots consumed.
' The form closes only when the re-add succeeds.
Imports Torvalor.EmpresaGERAL
Public Class FrmEditaQuantidade

    Private Sub EXCLUIRTUDO_E_DEPOIS_ADICIONAR()

        Dim TipoItem = UCase(rodapeTipoItem.Text)
        ' CInt throws on non-numeric text and rounds fractions, so these controls must already
        ' hold whole numbers.
        Dim Quantidade_ANTIGA As Double = CInt(rodapeQuantidadeAntiga.Text)
        Dim QtdeExistente As Double = CInt(TEXTOeXISTENCIA.Text)
        ' The old line's units count as available, e.g. old 3 plus existing 5 gives 8, so a new
        ' quantity of 7 passes the check below.
        Dim QttExistenciaMAISQuantidadeAntiga = Quantidade_ANTIGA + QtdeExistente
        Dim CodigoTIpoDocumento = rodapeCodigoTipoDocumento.Text

        ' The typed text must be a number greater than zero.
        If IsNumeric(Me.TextBox1.Text) AndAlso CDbl(Me.TextBox1.Text) > 0 Then

            validaQuantidade.Visible = False
            Dim Quantidade = CDbl(Me.TextBox1.Text)
            Dim CodigoP = rodapeCodigoProduto.Text
            Dim DetalheV = rodapeDetalheVenda.Text
            Dim Venda = rodapeVenda.Text
            Dim QtdeEditada = CDbl(Me.TextBox1.Text)
            Dim tipoRetencao = CBool(rodapeTemRetencao.Text)
            Dim dataActual = Now.Date

            ' Type "P" always passes this test; for other types the existence was set to 1000000
            ' at load, so the sum is compared against that.
            If (QttExistenciaMAISQuantidadeAntiga >= Quantidade Or TipoItem = "P") Then

                Dim usuario = Navegacao.UsernameLogado
                Dim HouveDevolucao = True
                Dim txtObs = "Devolução durante a venda nº: " & Venda

                '1o.------Devolver uma unidade dos itens
                Dim SENTENCIAEXCLUIR As Boolean
                Dim ITENS_DETALHE As New Torvalor.EmpresaGERAL.ItemDetalhe(Navegacao.BUSCAR_STRING_DE_CONEXAO)
                ' When this returns False, nothing below runs and the sale is left unchanged.
                SENTENCIAEXCLUIR = ITENS_DETALHE.DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoP, DetalheV, usuario, usuario, HouveDevolucao, txtObs)
                If SENTENCIAEXCLUIR Then
                    ' Runs only when the return step succeeded.
                    DetalheDevenda.ZERRAR_ITEM_DE_VENDA(DetalheV)
                    ITENS_DETALHE.EXCLUIR_ITEM(DetalheV)

                    Dim txt = "Durante a venda"

                    'ao excluir tudo eu depois devo adicionar novamente tal como se fosse minha primeira vez, logo recorro a função aumentarEstoqueDEpois 
                    'com uma True.
                    Dim isSALE = True
                    Dim Estoque_Consultar As New Torvalor.EmpresaGERAL.Estoque(Navegacao.BUSCAR_STRING_DE_CONEXAO)
                    Dim isDocSTK = True
                    Dim ListaItems As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)
                    ' Stock is reduced by CInt of the new quantity, so 2.5 becomes 2; the returned
                    ' list of consumed items feeds both the cost calculation and ADICIONAR1.
                    ListaItems = Estoque_Consultar.REDUZIR_PRODUTOS_NO_STOCK(Navegacao.BUSCAR_STRING_DE_CONEXAO, rodapeTipoItem.Text, CodigoTIpoDocumento, CodigoP, CInt(QtdeEditada), usuario, txt, isDocSTK, isSALE)

                    '----_-------------------
                    'Get cmv
                    Dim calculolote = New Torvalor.EmpresaGERAL.LoteamentoCALC(ListaItems)

                    Dim CMV As Double = calculolote.CMV

                    ' The cost is passed as text along with today's date; a result of "VAZIO", in
                    ' any letter case, marks failure.
                    Dim Quantidade_Gravada = DetalheDevenda.ADICIONAR1(Venda, CBool(rodapeTemRetencao.Text), CodigoP, QtdeEditada, CStr(CMV), dataActual, ListaItems)
                    If UCase(Quantidade_Gravada) <> "VAZIO" Then

                        Me.Close()
                    Else

                        ' The old line has already been deleted, so the sale lacks this item until
                        ' it is added again.
                        Dim msg = "O Item foi excluído. Mas, falha ao tentar adicionar!"
                        MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

                Else
                    Dim msg = "Falha ao tentar excluir o item!"
                    MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else

                Dim msg = "Não existe estoque suficiente para a quantidade que necessita!"
                MessageBox.Show(msg, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        Else

            validaQuantidade.Visible = True
            validaQuantidade.Text = "Por favor, informe a quantidade"

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Chr(13) is Enter, which runs the same routine as Button3.
        If e.KeyChar = Chr(13) Then EXCLUIRTUDO_E_DEPOIS_ADICIONAR()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        EXCLUIRTUDO_E_DEPOIS_ADICIONAR()
    End Sub

    Private Sub BUSCAR_DADOS_DO_PRODUTO()

        'SEGUNDA BUSCA
        Dim TipoItem = UCase(rodapeTipoItem.Text)
        Dim QuantidadeExistencia As Integer

        If TipoItem = "P" Then

            ' Loads the product by code and converts its current stock with CInt; the label then
            ' shows it as, e.g., "5Un".
            QuantidadeExistencia = CInt(Produto27.BUSCAR_UM_PRODUTO_POR_CODIGO(Navegacao.BUSCAR_STRING_DE_CONEXAO, rodapeCodigoProduto.Text).EstoqueActual)
            TEXTOeXISTENCIA.Text = CStr(QuantidadeExistencia)

            Label3.Text = QuantidadeExistencia & "Un"

        Else

            ' Non-product items get this fixed existence, and the label shows "---" instead of a
            ' count.
            QuantidadeExistencia = 1000000
            TEXTOeXISTENCIA.Text = CStr(QuantidadeExistencia)
            Label3.Text = "---"

        End If
    End Sub

    Private Sub FrmEditaQuantidade_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' This must run at load, because EXCLUIRTUDO_E_DEPOIS_ADICIONAR parses TEXTOeXISTENCIA
        ' with CInt.
        BUSCAR_DADOS_DO_PRODUTO()

    End Sub
End Class
