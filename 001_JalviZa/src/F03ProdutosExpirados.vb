' Shows the expiry lots of the one product whose code is in rodapeCodigoProduto, and lets the user
' remove a lot or change its expiry date. CARREGAR_TABELA_GERAL fills the grid with one row per
' lot and a status text, then PINTAR_TABELA_INSERCAO colours each row by that status. Removal and
' date change act on exactly one selected row and take the lot code from column 1. After they
' touch the database, the grid is reloaded.
Imports Torvalor.EmpresaGERAL

Public Class F03ProdutosExpirados

    ''' <summary>
    ''' Lister shared by CARREGAR_TABELA_GERAL; each load asks it for the lots of the current
    ''' product code.
    ''' </summary>
    Dim dd As New LoteExpiracao(BUSCAR_STRING_DE_CONEXAO)
    Dim pp As New Produto27
    Dim eeee As New Torvalor.EmpresaGERAL.Estoque(BUSCAR_STRING_DE_CONEXAO)

    Private Sub PINTAR_TABELA_INSERCAO()

        Dim ds As New DataGridViewCellStyle()

        For linha As Integer = 0 To Tabela.Rows.Count - 1
            ' Column 7 holds the status text written by CARREGAR_TABELA_GERAL, so these cases must
            ' match those literals exactly.
            Dim ValidadeDeProduto20 As Integer = 7
            Dim NovaCor As Color = Color.Black
            Dim ValoresPossiveis As String = Tabela.Rows(linha).Cells(ValidadeDeProduto20).Value
            Select Case ValoresPossiveis
                Case "Expirado"
                    NovaCor = Color.Red
                Case "Quase"
                    NovaCor = Color.Purple
                Case Else
                    NovaCor = Color.Black
            End Select
            ' Only columns 0 to 7 are recoloured; a column added to the grid would keep its own
            ' colour.
            Tabela.Rows(linha).Cells(0).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(1).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(2).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(3).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(4).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(5).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(6).Style.ForeColor = NovaCor
            Tabela.Rows(linha).Cells(7).Style.ForeColor = NovaCor
        Next

    End Sub

    Private Sub CARREGAR_TABELA_GERAL()
        Dim CodigoProduto50 As String = rodapeCodigoProduto.Text
        Dim ExisteProduto60 As Boolean = False
        ' "VAZIO" in any letter case leaves the flag False; any other text is converted implicitly
        ' to Boolean, e.g. "True".
        If UCase(rodapeExpira.Text) <> "VAZIO" Then
            ExisteProduto60 = rodapeExpira.Text
        End If
        If ExisteProduto60 = True Then
            Dim ls As New LoteExpiracao(BUSCAR_STRING_DE_CONEXAO)
            Dim lista121 As New List(Of LoteExpiracao)
            lista121 = dd.LISTAR(CodigoProduto50)
            ' Rows are cleared before refilling, so reloading after a removal or a date change
            ' does not duplicate rows.
            Tabela.Rows.Clear()
            Dim cont13 As Integer = 0
            Dim TotalStock14 As Double = 0
            For Each item1 As LoteExpiracao In lista121
                cont13 += 1
                ' The counter starts at 1 for the first lot and is passed with a length of 2 to
                ' build the row number.
                Dim Numero13 As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(cont13, 2)
                Dim Id15 As String = item1.Id_Lote
                Dim Designacao15 As String = item1.Nome
                Dim DataExpira15 As String = item1.Data_Expiracao
                Dim DiasRestantes15 As String = item1.Disa_Restantes
                Dim Estoque15 As String = item1.Existencia
                Dim DataCompra15 As String = item1.Data_Compra1
                Dim Estado20 As String = "Em dia"
                ' Expired takes priority; otherwise strictly fewer days than the alert setting
                ' gives "Quase". With a setting of 30, 12 days gives "Quase" and 30 days stays "Em
                ' dia".
                If item1.Esta_Expirado = True Then
                    Estado20 = "Expirado"
                Else
                    If item1.Disa_Restantes < PRODUTO_dias_de_alerta_de_vencimento Then
                        Estado20 = "Quase"
                    End If
                End If
                ' Negative remaining days are shown as 0, e.g. -5 becomes 0; the status column
                ' still marks the lot as expired.
                Dim DiasRestantesCorrecao As Integer = 0
                If item1.Disa_Restantes > 0 Then
                    DiasRestantesCorrecao = item1.Disa_Restantes
                End If
                Tabela.Rows.Add(Numero13, Id15, Designacao15, DiasRestantesCorrecao, DataCompra15, DataExpira15, Estoque15, Estado20)
            Next
            ' Nothing starts selected, so the buttons need an explicit choice of row from the
            ' user.
            Tabela.ClearSelection()
            ' Painting must run after the rows are added because it reads their status column.
            PINTAR_TABELA_INSERCAO()

            Dim prod16 As New Produto27
            ' The product is looked up separately to show its total stock and designation above
            ' the grid.
            prod16 = Produto27.BUSCAR_UM_PRODUTO_POR_CODIGO(BUSCAR_STRING_DE_CONEXAO, CodigoProduto50)
            legendaTotalExistente.Text = "Stock: " & prod16.EstoqueActual
            Label2.Text = prod16.Designacao
            Label1.Visible = False
        Else
            ' Label1 is visible only when the footer says the product has no lots to list.
            Label1.Visible = True
        End If
    End Sub

    Private Sub REMOVER_PRODUTOS_DE_UM_LOTE()

        If Tabela.SelectedRows.Count = 1 Then
            ' Column 6 is the lot's Existencia, so the whole remaining quantity of the lot is
            ' taken out; the cell value is converted implicitly to Integer.
            Dim QUANTIDADE_Apurada As Integer = Tabela.SelectedRows(0).Cells(6).Value
            Dim CodigoLote50 As String = Tabela.SelectedRows(0).Cells(1).Value
            Dim DesignacaoProd55 As String = UCase(Tabela.SelectedRows(0).Cells(7).Value)
            Dim CodigoProduto55 As String = rodapeCodigoProduto.Text
            Dim NotaNovimentoLote55 As String = "Remoção de lote expirado"
            Dim ContabilizarMovimentoEstoque48 As Boolean = True
            Dim UsernameLogado27 As String = UsernameLogado
            Dim llll As New Torvalor.EmpresaGERAL.Lote(BUSCAR_STRING_DE_CONEXAO)
            ' The same logged user is passed for both user arguments, and the True flag makes the
            ' reduction count as a stock movement.
            Dim e77 As Double = llll.REDUIR_PRODUTO_NUM_LOTE(CodigoLote50, QUANTIDADE_Apurada, UsernameLogado27, UsernameLogado27, NotaNovimentoLote55, ContabilizarMovimentoEstoque48)
            Dim la As New Torvalor.EmpresaGERAL.LoteEstoque(BUSCAR_STRING_DE_CONEXAO)
            ' The product statistics are recomputed after the reduction; only this result decides
            ' which message is shown.
            Dim ResultadoFinal As Boolean = la.ACTUALIZAR_ESTATISTICA23(BUSCAR_STRING_DE_CONEXAO, CodigoProduto55)
            If ResultadoFinal = True Then
                Dim DDD As String = "O Lote expirado foi removido!"
                MessageBox.Show(DDD, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid is reloaded only on success, so the removed lot disappears from view.
                CARREGAR_TABELA_GERAL()

            Else
                MessageBox.Show("Reduzido com sucesso, mas a data não", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            Dim Mensagem1 As String = "Por favor, seleccione um Lote para remover!"
            MessageBox.Show(Mensagem1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub

    Private Sub ACTUALIZAR_DATA_DE_EXPIRACAO(CodigoLote50 As String)
        Dim Mensagem1 As String = "Informe a nova data. No Formato [Dia-Mês-Ano]"
        Dim Mensagem2 As String = "Exemplo: 25-04-2023"
        Dim Titulo75 As String = "JALNEVAN/Alterando a data de Expiração do Lote"

        Dim DDD As String = Mensagem1 & vbNewLine & vbNewLine & Mensagem2

        ' Column 5 holds the current expiry date, which pre-fills the input box.
        Dim ActualData As String = Tabela.SelectedRows(0).Cells(5).Value

        ' Cancelling the InputBox returns an empty string, which fails IsDate and so shows the
        ' format error.
        Dim novadata As String = InputBox(DDD, Titulo75, ActualData)
        'Verifica se o Utilizador Clicou no Botão do InputBox
        If IsDate(novadata) = True Then
            ' CDate parses with the current culture, so the day-month-year example relies on that
            ' culture's date order.
            Dim DataFormular As Date = CDate(novadata)
            Dim HojeData As Date = Now.Date

            ' The comparison is strict, so today's date is rejected along with past dates.
            If DataFormular > HojeData Then
                Dim lei As New LoteEstoque(BUSCAR_STRING_DE_CONEXAO)
                Dim ACTALIZADO As Boolean = lei.ACTUALIZAR_DATA_DE_EXPIRACAO(CodigoLote50, DataFormular)
                If ACTALIZADO = True Then
                    Dim DDD1 As String = "A data de expiração foi alterada com sucesso!"
                    MessageBox.Show(DDD1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim DDD1 As String = "A data não foi actualizada!" & vbNewLine & "Tente novamente."
                    MessageBox.Show(DDD1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                Dim DDD1 As String = "A data não deve ser inferior à Hoje!" & vbNewLine & "Informe uma data Futura"
                MessageBox.Show(DDD1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim DDD1 As String = "Esta date está num formato incorrecto!"
            MessageBox.Show(DDD1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub F03ProdutosExpirados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub RecarregarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarTabelaToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoRemover_Click(sender As Object, e As EventArgs) Handles botaoRemover.Click
        REMOVER_PRODUTOS_DE_UM_LOTE()
    End Sub

    Private Sub botaoDataExpiracao_Click(sender As Object, e As EventArgs) Handles botaoDataExpiracao.Click
        ' Exactly one selected row is required; zero rows or several rows both show the error.
        If Tabela.SelectedRows.Count = 1 Then
            Dim CodigoLote50 As String = Tabela.SelectedRows(0).Cells(1).Value
            ACTUALIZAR_DATA_DE_EXPIRACAO(CodigoLote50)
            ' The grid reloads after every attempt, whether the update succeeded, failed or was
            ' cancelled.
            CARREGAR_TABELA_GERAL()


        Else
            Dim Mensagem1 As String = "Por favor, seleccione um registo!"
            MessageBox.Show(Mensagem1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
End Class
