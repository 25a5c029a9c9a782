' Windows form for maintaining bank records. It fills the grid Tabela2 from Banco, and switches
' between the grid view and an editing panel. The editing panel is used both to create and to edit
' a bank. The footer label rodapeCodigoDiagnostico holds either the selected bank's code or the
' marker "Novo". GRAVAR reads that label to choose between ADICIONAR and ACTUALIZAR, so
' PREPARAR_PARA_NOVO_REGISTO or BUSCAR_E_ESCREVER must run before saving. The shared field dd
' handles lookups, saves and deletes, while the listing methods create their own Banco instance.
Imports Torvalor.JalviZa

Public Class FrmBancos
    ''' <summary>
    ''' Shared data-access object for lookup, add, update and delete, built with the connection
    ''' string from Navegacao.
    ''' </summary>
    Dim dd As New Banco(Navegacao.BUSCAR_STRING_DE_CONEXAO)

    ''' <summary>
    ''' Rebuilds the grid from every bank. Rows whose abbreviation is "---" or whose code is "0" are
    ''' left out.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()
        Tabela2.Rows.Clear()
        Dim diagnostico As New Banco(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim diagnosticos As New List(Of BancoRESUMO)
        diagnosticos = diagnostico.Listar_Todos_Bancos
        Dim contador50 As Integer = 0
        For Each diag In diagnosticos
            ' The counter advances before the filter, so the first column can have gaps. For
            ' example, if the second of three banks has abbreviation "---", the rows shown are
            ' numbered 1 and 3.
            contador50 += 1
            Dim c50 As String = diag.CodigoBanco
            Dim c51 As String = diag.Designacao1
            Dim c52 As String = diag.Abreviatura

            If diag.Abreviatura <> "---" And UCase(diag.CodigoBanco) <> "0" Then
                Tabela2.Rows.Add(contador50, c50, c51, c52)
            End If
        Next
        Tabela2.ClearSelection()
    End Sub
    ''' <summary>
    ''' Same filtering and numbering as LISTAR_TODOS_REGISTO, but lists only the banks whose names
    ''' approximately match the search box text.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO_por_nome()
        Tabela2.Rows.Clear()
        Dim diagnostico As New Banco(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim diagnosticos As New List(Of BancoRESUMO)
        diagnosticos = diagnostico.Listar_Todos_Bnacos_Por_Nome_Aproximado(textoPesquisa.Text)
        Dim contador50 As Integer = 0
        For Each diag In diagnosticos
            contador50 += 1
            Dim c50 As String = diag.CodigoBanco
            Dim c51 As String = diag.Designacao1
            Dim c52 As String = diag.Abreviatura
            If diag.Abreviatura <> "---" And UCase(diag.CodigoBanco) <> "0" Then
                Tabela2.Rows.Add(contador50, c50, c51, c52)
            End If
        Next
        Tabela2.ClearSelection()
    End Sub
    ''' <summary>
    ''' Loads one bank through dd and fills the edit fields. The bank's Codigo_Categoria goes into
    ''' the footer label, and GRAVAR later passes that label to ACTUALIZAR as the record key.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(Codigo50 As String)
        Dim registo As New Banco(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        registo = dd.Busca_um_Banco(Codigo50)
        textoDesignacao.Text = registo.Designacao
        textoAbreviatura.Text = registo.Abreviatura
        rodapeCodigoDiagnostico.Text = registo.Codigo_Categoria
    End Sub

    ''' <summary>
    ''' True shows the editing panel and hides the top container. False does the reverse, so exactly
    ''' one of the two is visible.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub
    ''' <summary>
    ''' Colours each failing field red and each passing one black, and returns True only when both
    ''' fields pass. The designation is checked first; if it fails, the abbreviation's colour is
    ''' left as it was.
    ''' </summary>
    Private Function VALIDAR_FORMULARIO()
        Dim resultado As Boolean = False

        Dim campo1 As Boolean = Validar.Nome_com_mais_de_1_caracteres(textoDesignacao.Text)
        Dim Campo2 As Boolean = Validar.Qualquer_campo_de_texto_nao_vazio(textoAbreviatura.Text)
        If campo1 = True Then
            textoDesignacao.ForeColor = Color.Black
            If Campo2 = True Then
                textoAbreviatura.ForeColor = Color.Black

                resultado = True

            Else
                textoAbreviatura.ForeColor = Color.Red

                resultado = False

            End If

        Else
            textoDesignacao.ForeColor = Color.Red
            resultado = False
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Saves only after the form validates. On success it closes the panel and reloads the grid; on
    ''' failure it keeps the panel open so the user can correct the data and retry.
    ''' </summary>
    Private Sub GRAVAR()
        Dim pode As Boolean = VALIDAR_FORMULARIO()
        If pode = True Then
            Dim designacao As String = textoDesignacao.Text
            Dim apelido As String = textoAbreviatura.Text
            ' UCase makes the "Novo" written by PREPARAR_PARA_NOVO_REGISTO match "NOVO". Any other
            ' footer text is treated as the code of an existing bank.
            If UCase(rodapeCodigoDiagnostico.Text) = "NOVO" Then
                Dim resultado As String = dd.ADICIONAR(designacao, apelido)
                ' A result longer than one character counts as success. For example, "12" is a
                ' success, while an empty string or a single character such as "5" is reported as
                ' a failure.
                If resultado.Length > 1 Then
                    MessageBox.Show("Registo Gravado com sucesso", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()

                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)

                End If
            Else
                Dim res As Boolean = dd.ACTUALIZAR(rodapeCodigoDiagnostico.Text, designacao, textoAbreviatura.Text)
                If res = True Then
                    MessageBox.Show("Registo Gravado com sucesso", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()

                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)

                End If
            End If

        Else
            Dim Mensagem As String = "Por favor preencha correctamento o formulário"

            MessageBox.Show(Mensagem, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
    Private Sub EDITAR_ESTE_REGISTO()
        ' Needs exactly one selected row. Cell 1 holds the bank code, because cell 0 is the row
        ' counter added by the listing.
        If (Tabela2.SelectedRows.Count = 1) Then
            ' Verifica se há uma linha selecionada 
            Dim codigo As String = Tabela2.SelectedRows(0).Cells(1).Value ' Pega o valor da coluna "ID"
            BUSCAR_E_ESCREVER(codigo)
            MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub EXCLUIR_REGISTO()

        ' Deletion asks for confirmation first. The grid is reloaded whether or not the delete
        ' succeeds.
        If (Tabela2.SelectedRows.Count = 1) Then
            ' Verifica se há uma linha selecionada 
            If (MessageBox.Show("Tem certeza de que deseja excluir este banco?", "Confirmação de exclusão!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                Dim codigo As String = Tabela2.SelectedRows(0).Cells(1).Value ' Pega o valor da coluna "ID"
                Dim resultado As Boolean = dd.EXCLUIR(codigo)
                If resultado = True Then
                    MessageBox.Show("O registo foi excluído com sucesso!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tentar excluir o registo!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LISTAR_TODOS_REGISTO()
                End If
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
        textoDesignacao.Text = ""
        textoAbreviatura.Text = ""
        ' Sets the marker that makes GRAVAR add a new bank instead of updating one.
        rodapeCodigoDiagnostico.Text = "Novo"

    End Sub
    Private Sub PREPARAR_AMBIENTE()
        ' The code label is shown only in test mode. It stays populated either way, because GRAVAR
        ' depends on its text.
        rodapeCodigoDiagnostico.Visible = Navegacao.EstamosEmTeste
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub

    Private Sub FrmBancos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rodape.Visible = Navegacao.EstamosEmTeste
        PREPARAR_AMBIENTE()
        ' Environment setup runs before the first listing.
        LISTAR_TODOS_REGISTO()
    End Sub
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()

    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' Closes the editor without saving or reloading, so any edits typed into the panel are
        ' discarded from view.
        MOSTRAR_ESCONDER(False)
        Tabela2.ClearSelection()
    End Sub

    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub EditarEsteBancoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarEsteBancoToolStripMenuItem.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub ExcluirEsteBancoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirEsteBancoToolStripMenuItem.Click
        EXCLUIR_REGISTO()

    End Sub

    Private Sub Tabela2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela2.CellDoubleClick
        EDITAR_ESTE_REGISTO()

    End Sub

    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged
        ' Revalidates on every keystroke, so field colours update as the user types.
        VALIDAR_FORMULARIO()
    End Sub

    Private Sub textoAbreviatura_TextChanged(sender As Object, e As EventArgs) Handles textoAbreviatura.TextChanged
        VALIDAR_FORMULARIO()
    End Sub
End Class
