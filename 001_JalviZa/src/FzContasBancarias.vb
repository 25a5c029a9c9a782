' A Windows Forms screen for listing, adding, editing and deleting bank accounts, with each
' account's bank picked from names supplied by a Banco object. CARREGAR_TABELA fills the grid and
' stores each account's code in cell index 5, which the edit and delete routines read back.
' MOSTRAR_ESCONDER swaps the editing panel and the top panel as a pair. The footer label
' rodapeCodigoContaBancaria holds either "Novo" or the code being edited, and GRAVAR_OS_DADOS uses
' it to choose between insert and update.
Imports Torvalor.JalviZa

Public Class FzContasBancarias
    Dim ff As New ConstantesDaEmpresaParte2(BUSCAR_STRING_DE_CONEXAO)
    Dim pp As New Parametros(BUSCAR_STRING_DE_CONEXAO)


    ''' <summary>
    ''' One shared instance serves the listing, insert, update, delete and lookup calls below, all
    ''' built from the same connection string.
    ''' </summary>
    Dim dd As New ContaBancaria(BUSCAR_STRING_DE_CONEXAO)
    ''' <summary>
    ''' Used only for bank names and for turning a bank name into its code.
    ''' </summary>
    Dim cc As New Banco(BUSCAR_STRING_DE_CONEXAO)
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método para carregar os itens para a tabela
    Private Sub CARREGAR_TABELA()
        ' Rows are cleared first so that repeated reloads after save, delete or cancel do not
        ' duplicate entries.
        Tabela2.Rows.Clear()
        Dim ss As New ContaBancaria(BUSCAR_STRING_DE_CONEXAO)
        Dim gg As New List(Of ContaBancaria)
        gg = dd.LISTAR_TODAS_CONTAS_DESTA_EMPRESA
        Dim cont As Integer = 0
        ' This loop variable is declared locally, so inside the loop it shadows the field of the
        ' same name.
        For Each ff As ContaBancaria In gg
            cont += 1
            Dim Codigo22 = ff.Codigo_Conta_Bancaria
            Dim Codigo23 = ff.Numero_de_Conta
            Dim Codigo24 = ff.IBAN
            Dim Codigo25 = ff.Nome_do_banco
            Dim Codigo26 = ff.Aparecer_na_FacturaPTBR

            ' Column order is counter, bank name, account number, IBAN, invoice flag, code. For
            ' example, the third account listed gets 3 in the first cell and its code at index 5.
            Tabela2.Rows.Add(New Object() {cont, Codigo25, Codigo23, Codigo24, Codigo26, Codigo22})
        Next
        ' No row stays selected after a reload, and edit and delete both demand exactly one
        ' selected row.
        Tabela2.ClearSelection()

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método para carregar os bancos para a lista
    Private Sub LISTAR_BANCOS()
        Dim cU As New List(Of String)
        cU = cc.LISTAR_NOME_DE_BANCOS
        comboBanco.Items.Clear()
        For Each item2 As String In cU
            ' The comparison is made in upper case, so "Nenhum", "nenhum" or "NENHUM" are all left
            ' out of the combo.
            If UCase(item2) <> "NENHUM" Then
                comboBanco.Items.Add(item2)
            End If
        Next
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método para escoder ou mostrar os Painéies
    Private Sub MOSTRAR_ESCONDER(Codigo50 As Boolean)
        ' True shows the editing content and hides the top panel. False does the reverse.
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método Gravar
    Private Sub GRAVAR_OS_DADOS()
        ' Fields are checked in order IBAN, account number, bank, and only the first missing one
        ' is reported. Only an empty string or a single space counts as blank, so two spaces pass.
        If textoIban.Text <> "" And textoIban.Text <> " " Then
            If textoNumeroDeConta.Text <> "" And textoNumeroDeConta.Text <> " " Then
                If comboBanco.Text <> "" And comboBanco.Text <> " " Then
                    Dim CodigoBanco As String
                    ' The bank code is looked up again from the displayed name rather than read
                    ' from the rodapeCodigoBanco label.
                    CodigoBanco = cc.BUSCAR_CODIGO_DE_UM_BANCO(comboBanco.Text)

                    Dim Codigo50 As String = rodapeCodigoContaBancaria.Text

                    ' "Novo" written by PREPARAR_PARA_NOVO_REGISTO matches here in any casing. Any
                    ' other footer text is passed to ACTUALIZAR as the code of an existing
                    ' account.
                    If UCase(rodapeCodigoContaBancaria.Text) = "NOVO" Then
                        'INSIRIR
                        dd.ADICIONAR(CodigoBanco, textoNumeroDeConta.Text, textoIban.Text, selectorMostrarNaFactura.Checked)
                    Else
                        'EDITAR
                        dd.ACTUALIZAR(Codigo50, CodigoBanco, textoNumeroDeConta.Text, textoIban.Text, selectorMostrarNaFactura.Checked)
                    End If

                    ' After either write, the form returns to the list view and the grid is
                    ' rebuilt to show the change.
                    MOSTRAR_ESCONDER(False)
                    CARREGAR_TABELA()
                    Try

                    Catch ex As Exception
                    End Try
                Else
                    MessageBox.Show("POR FAVOR, INFORME O NOME DO BANCO!", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("POR FAVOR, INFORME O NÚMERO DE CONTA!", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                textoNumeroDeConta.Focus()
            End If
        Else
            MessageBox.Show("POR FAVOR, INFORME O IBAN DESTA CONTA!", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            textoIban.Focus()
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método Excluir
    Private Sub EXCLUIR_REGISTO1()

        ' Zero rows and several selected rows both lead to the same prompt.
        If Tabela2.SelectedRows.Count = 1 Then
            Dim resposta1 As DialogResult = MessageBox.Show("Tem certeza de que deseja excluir este banco?", "Confirmação de exclusão!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If resposta1 = DialogResult.Yes Then
                ' Caso o usuário confirme a exclusão
                Dim Item1 As String = Tabela2.SelectedRows(0).Cells(5).Value

                ' The code comes from cell index 5 as written by CARREGAR_TABELA. The grid is
                ' reloaded whether or not the deletion succeeded.
                Dim deletado As Boolean = dd.EXCLUIR1(Item1)

                If deletado Then
                    MessageBox.Show("O registo foi excluído com sucesso!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Recarregue a tabela para refletir a exclusão
                    CARREGAR_TABELA()
                Else
                    MessageBox.Show("Falha ao tentar excluir o registo!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Se a exclusão falhar, recarregue a tabela para garantir a integridade dos dados
                    CARREGAR_TABELA()
                End If
            Else
                ' Caso o usuário cancele a exclusão, não faz nada
            End If
        Else
            ' Se nenhuma linha estiver selecionada, exiba uma mensagem de aviso
            MessageBox.Show("Por favor, seleccione um registo", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método para Buscar e Preencher o item selecionado
    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA(CodigoContaBancaria50 As String)
        Dim td As New ContaBancaria(BUSCAR_STRING_DE_CONEXAO)
        td = dd.BUSCAR_UMA_CONTA_BANCARIA_POR_CODIGO_CONTA(CodigoContaBancaria50)
        ' Putting the real code in the footer is what makes GRAVAR_OS_DADOS take the update branch
        ' for this record.
        rodapeCodigoContaBancaria.Text = td.Codigo_Conta_Bancaria
        rodapeCodigoBanco.Text = td.Codigo_do_banco
        textoIban.Text = td.IBAN
        textoNumeroDeConta.Text = td.Numero_de_Conta
        comboBanco.Text = td.Nome_do_banco
        selectorMostrarNaFactura.Checked = td.Aparecer_na_FacturaEN

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método Editar Este Registo
    Private Sub EDITAR_ESTE_REGISTO()
        If Tabela2.SelectedRows.Count = 1 Then
            ' Obtenha o código da conta da linha selecionada
            Dim Item1 As String = Tabela2.SelectedRows(0).Cells(5).Value
            ' The fields are filled before the panel is shown, so the user never sees stale values
            ' from a previous record.
            BUSCAR_E_ESCREVER_UMA_CATEGORIA(Item1)
            MOSTRAR_ESCONDER(True)
        Else
            ' Se nenhuma linha estiver selecionada, exiba uma mensagem de aviso
            MessageBox.Show("Por favor, seleccione um registo", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Método Adicionar um novo registo
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
        textoIban.Text = ""
        textoNumeroDeConta.Text = ""
        ' This marker puts GRAVAR_OS_DADOS into insert mode.
        rodapeCodigoContaBancaria.Text = "Novo"
        comboBanco.Text = ""
        ' Stays as the bank code display until a bank is picked in the combo.
        rodapeCodigoBanco.Text = "Vazio"
        selectorMostrarNaFactura.Checked = False
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Evento Load
    Private Sub FzContasBancarias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Banks are listed before the grid is loaded.
        LISTAR_BANCOS()
        CARREGAR_TABELA()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Evento Clique de botao Novo
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Evento Clique de Botao Editar
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Evento Clique de Boton de Excluir
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO1()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Evento de Botao de Gravar
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR_OS_DADOS()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Eventi de Botao Cancelar
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' Entered values are not cleared here. The next new or edit action overwrites them.
        MOSTRAR_ESCONDER(False)
        Tabela2.ClearSelection()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub comboBanco_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBanco.SelectedIndexChanged
        ' Empty text and any casing of "NOVO" are skipped. Otherwise the chosen bank's code is
        ' shown in the footer label.
        If UCase(comboBanco.Text) <> "NOVO" And comboBanco.Text <> String.Empty And comboBanco.Text <> "" Then
            Dim CodigoBanco As String
            CodigoBanco = cc.BUSCAR_CODIGO_DE_UM_BANCO(comboBanco.Text)
            rodapeCodigoBanco.Text = CodigoBanco
        Else

        End If
    End Sub

    Private Sub botaoGerirBancos_Click(sender As Object, e As EventArgs) Handles botaoGerirBancos.Click
        Dim f As New FrmBancos()
        ' The dialog is modal, and banks are listed again only after it closes, so banks added or
        ' removed there show up in the combo.
        f.ShowDialog()
        LISTAR_BANCOS()
    End Sub

    Private Sub Tabela2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela2.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub comboBanco_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboBanco.KeyPress
        ' Marking every key press as handled stops typing in the combo, so a bank can only be
        ' chosen from the list.
        e.Handled = True
    End Sub
End Class
