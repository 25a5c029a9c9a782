' Lists the products that are close to or past expiry in a grid, colours each row by urgency, and
' opens a batch dialog when a row's button cell is clicked. CARREGAR_TABELA_GERAL fills the grid
' and then calls PINTAR_TABELA_INSERCAO, which reads the cells just written. The footer label
' rodapeTotal stores the row count. VER_LOTES_EXPIRADOS reloads the grid after the dialog closes
' and closes this form once that count drops to zero.
Imports Torvalor.EmpresaGERAL
Public Class FrmMenuExpiracao
    Dim dd As New LoteExpiracao(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim pp As New ProdutoExpirador(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim eeee As New Estoque(Navegacao.BUSCAR_STRING_DE_CONEXAO)

    Private Sub PINTAR_TABELA_INSERCAO()

        Dim DIAS_MEIO = Navegacao.PRODUTO_dias_de_alerta_de_vencimento
        ' CInt rounds half to even, so an alert window of 30 days gives 15, 15 gives 8 (7.5 rounds
        ' up) and 5 gives 2 (2.5 rounds down).
        Dim dias_com_iportancia = CInt(DIAS_MEIO / 2)


        Dim estiloDoLabel As New DataGridViewCellStyle
        Dim NumeroLinhas As Integer
        Dim totalCelulas As Integer
        totalCelulas = Tabela.Rows.Count
        ' For example, with a threshold of 15, a row that is not expired and has 20 days left
        ' turns green. One with 10 days left turns orange. An expired row turns red whatever its
        ' day count.
        For c = 0 To totalCelulas - 1
            Dim DIAS_RESTANTES_COLUNA As Integer = 7
            Dim EXPIRADO_COLUNA As Integer = 6
            Dim COR As Color = Color.Black
            Dim DIAS_RESTANTES_VALOR As String = CInt(Tabela.Rows(c).Cells(DIAS_RESTANTES_COLUNA).Value)

            Dim EXPIRADO_VALOR As Boolean = Tabela.Rows(c).Cells(EXPIRADO_COLUNA).Value


            If EXPIRADO_VALOR = False Then
                If DIAS_RESTANTES_VALOR >= dias_com_iportancia Then
                    COR = Color.Green
                Else
                    COR = Color.Orange
                End If
            Else
                COR = Color.Red
            End If

            ' Only columns 0 to 6 are recoloured, so the numeric days column (7) and the button
            ' column (8) keep their default colour.
            Tabela.Rows(c).Cells(0).Style.ForeColor = COR
            Tabela.Rows(c).Cells(1).Style.ForeColor = COR
            Tabela.Rows(c).Cells(2).Style.ForeColor = COR
            Tabela.Rows(c).Cells(3).Style.ForeColor = COR
            Tabela.Rows(c).Cells(4).Style.ForeColor = COR
            Tabela.Rows(c).Cells(5).Style.ForeColor = COR
            Tabela.Rows(c).Cells(6).Style.ForeColor = COR

        Next


    End Sub


    ''' <summary>
    ''' Each row is added in a fixed column order: counter, code, name, "N DIAS" text, expiry date,
    ''' Portuguese state, English state, numeric days and the button text. PINTAR_TABELA_INSERCAO
    ''' and VER_LOTES_EXPIRADOS depend on these indexes.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()

        Dim DIAS_MEIO = Navegacao.PRODUTO_dias_de_alerta_de_vencimento
        Dim oo As New ProdutoExpirador(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim lista As New List(Of ProdutoExpirador)
        lista = oo.LISTAR_PRODUTOS_COMPROMETIDOS(DIAS_MEIO)
        ' The grid is cleared first, so repeated reloads replace the rows rather than append to
        ' them.
        Tabela.Rows.Clear()
        Dim contador As Integer = 0
        Dim contador_para_visualizar As Double = 0
        For Each Item As ProdutoExpirador In lista

            contador = contador + 1

            Dim CONTADOR_ASCII As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(contador, 2)
            Dim Codigo = Item.CodigoProduto
            Dim DESIGNACAO = Item.NomeProduto
            Dim ExpiraEm = CStr(Item.DataDeExpiracao)
            Dim incidencia = (Item.DiasRestantes & " DIAS")
            Dim diasRestantes = Item.DiasRestantes

            Dim estadoExpiracao = Item.EstadoDeExpiracaoEN
            Dim estado_Visivel = "Ver Lotes"
            Dim Expirado = Item.EstadoDeExpiracaoPT
            Tabela.Rows.Add(CONTADOR_ASCII, Codigo, DESIGNACAO, incidencia, ExpiraEm, Expirado, estadoExpiracao, diasRestantes, estado_Visivel)
        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()

        ' The row count is written here as text because VER_LOTES_EXPIRADOS later reads it back to
        ' decide whether to close the form.
        rodapeTotal.Text = Tabela.Rows.Count
    End Sub


    Private Sub buscar_e_escreve()

        Dim legenda As String = EU2.Adjectivo & Navegacao.UsernameLogado

        legendaNomeDoUtilizador.Text = legenda
    End Sub


    Private Sub VER_LOTES_EXPIRADOS()
        Dim ui As Integer

        Dim TOTAL_LINHAS_SELECIONADA = Tabela.SelectedCells.Count

        ' A click in the button column (index 8) comes here, and only a single selected cell opens
        ' the batches.
        If TOTAL_LINHAS_SELECIONADA = 1 Then
            Dim LINHA_CLICADA As Integer = Tabela.SelectedCells(0).RowIndex
            Dim LINHA_CLICADA_2 As Integer = 8
            Dim COLUNA As Integer = 5
            ' A single selected cell outside column 8 falls through silently, with no message.
            If Tabela.SelectedCells(0).ColumnIndex = LINHA_CLICADA_2 Then


                Dim CodigoProduto As String = Tabela.Rows(LINHA_CLICADA).Cells(1).Value
                Dim ExpirarModoAutomatico As Boolean = True

                Dim F03 = New F03ProdutosExpirados
                F03.rodapeCodigoProduto.Text = CodigoProduto
                F03.rodapeExpira.Text = CStr(ExpirarModoAutomatico)
                ' ShowDialog blocks until the batch dialog closes, so the reload that follows
                ' reflects whatever the dialog changed.
                F03.ShowDialog()
                CARREGAR_TABELA_GERAL()
                ' The default of 10 keeps the form open if the footer text is not numeric. Only a
                ' count of zero or less closes it.
                ui = 10
                If IsNumeric(rodapeTotal.Text) Then
                    ui = CInt(rodapeTotal.Text)
                End If

                If ui <= 0 Then
                    Close()
                End If
            End If
        Else
            Dim pergunta As String = "Por favor seleccione um produto para Ver os Lotes!"
            MessageBox.Show(pergunta, "JALNEVAN/Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    Private Sub FrmMenuExpiracao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        buscar_e_escreve()
        CARREGAR_TABELA_GERAL()
        buscar_e_escreve()
    End Sub

    Private Sub RecarregarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarTabelaToolStripMenuItem.Click
        CARREGAR_TABELA_GERAL()
    End Sub

    Private Sub botaoRemover_Click(sender As Object, e As EventArgs) Handles botaoRemover.Click
    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim f = New Frm02MapaDeProdutosEXP
        f.rodapeModelo.Text = "Modelo01"
        f.ShowDialog()
    End Sub

    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick

        ' Header clicks report RowIndex -1 and are ignored, so only data rows in the button column
        ' open the batches.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 8 Then VER_LOTES_EXPIRADOS()
    End Sub

    Private Sub botaoIgnorar_Click(sender As Object, e As EventArgs) Handles botaoIgnorar.Click
        Me.Close()
    End Sub
End Class
