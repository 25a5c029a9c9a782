''' <summary>
''' Lists the companies from the multi-company connection in a grid and lets the user open one of
''' them by clicking its "ENTRAR" cell. Loading the form fills the grid and then colours it, and the
''' colouring reads the column order set when the rows are added. Clicking column 6 sets that row's
''' Windows path as the server path, looks up the company name, hides this form and opens the login
''' form modally.
''' </summary>
Public Class FrmControloMultiUSUSRIO

    Private Sub PINTAR_TABELA_INSERCAO()
        Dim indice_linha As Integer
        ' Column 4 holds the default-company flag as text; CBool reads it back to pick green or
        ' black, so the text must be a Boolean string.
        Dim indice_coluna As Integer = 4
        Dim estilo As New DataGridViewCellStyle
        Dim total As Integer = tabelaPRODUTOS.Rows.Count()

        For indice_linha = 0 To total - 1

            Dim cor As Color = Color.Black

            Dim valor As Boolean = CBool(tabelaPRODUTOS.Rows.Item(indice_linha).Cells(indice_coluna).Value)

            If valor Then
                cor = Color.Green
            Else
                cor = Color.Black
            End If
            ' Every row added by LISTAR_EMPRESAS has seven cells, numbered 0 to 6, so the whole
            ' row takes the colour.
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(0).Style.ForeColor = cor
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(1).Style.ForeColor = cor
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(2).Style.ForeColor = cor
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(3).Style.ForeColor = cor
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(4).Style.ForeColor = cor
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(5).Style.ForeColor = cor
            tabelaPRODUTOS.Rows.Item(indice_linha).Cells(6).Style.ForeColor = cor
        Next
    End Sub

    Private Sub LISTAR_EMPRESAS()
        Dim lista As New List(Of MultiEmpresa)
        lista = MultiEmpresa.LISTAR(Navegacao.BUSCAR_STRING_DE_CONEXAO_multi_empresas())
        tabelaPRODUTOS.Rows.Clear()
        ' n gives a running number starting at 1 in column 0; for example, the third company in
        ' the list shows 3.
        Dim n As Integer = 0


        For Each linha As MultiEmpresa In lista
            n = n + 1

            Dim codigoEmpresa As String = linha.CodigoEmpresa
            Dim nomeEmpresa As String = linha.NomeEmpresa
            Dim nif As String = linha.NIF
            Dim caminhoWindows As String = linha.CaminhoWindows
            ' CStr turns the flags into text that PINTAR_TABELA_INSERCAO later converts back with
            ' CBool.
            Dim eh_padrao As String = CStr(linha.EhPadrao)
            Dim estaActivada As String = CStr(linha.EstaActivada)
            Dim entrar As String = "ENTRAR"

            tabelaPRODUTOS.Rows.Add(n, codigoEmpresa, nomeEmpresa, caminhoWindows, eh_padrao, estaActivada, entrar)
        Next
        ' Colouring has to run after the rows exist; clearing the selection leaves no row
        ' highlighted.
        PINTAR_TABELA_INSERCAO()
        tabelaPRODUTOS.ClearSelection()
    End Sub

    Private Sub FrmControloMultiUSUSRIO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.None
        LISTAR_EMPRESAS()
    End Sub

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Dim userResult As DialogResult = MessageBox.Show("Tem certeza de que deseja sair do aplicativo?",
                                                 "Confirmação de reinício!",
                                                 MessageBoxButtons.YesNo,
                                                 MessageBoxIcon.Question)

        If userResult = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub tabelaPRODUTOS_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellContentClick
        ' A header click gives a RowIndex of -1, so it is ignored.
        If e.RowIndex >= 0 Then
            Dim caminhoSelecionado As String
            If e.ColumnIndex = 6 Then
                caminhoSelecionado = tabelaPRODUTOS.Rows(e.RowIndex).Cells(3).Value.ToString
                ControladorUPDATE.UP_DATE()
                ' The server path is set first, so the company-name lookup that follows reads the
                ' connection string after the change.
                Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR(caminhoSelecionado)
                Navegacao.NomeEmpresa = Rapido.BUSCAR_NOME_DA_EMPRESA(Navegacao.BUSCAR_STRING_DE_CONEXAO())

                Dim frm As New FrmLOGIN
                Me.Visible = False
                Me.ShowInTaskbar = False

                frm.ShowInTaskbar = True
                frm.rodapeCaminhoWimdows.Text = caminhoSelecionado
                ' ShowDialog waits until the login form closes, and nothing here makes this form
                ' visible again.
                frm.ShowDialog()
            End If
        End If
    End Sub
End Class
