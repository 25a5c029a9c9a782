''' <summary>
''' Manages the withholding-tax types (tb100TiposDeRetencoes) that services carry: list, add,
''' rename or change the rate, and switch a type's active and default marks. The caller sets
''' rodapeStringDeConexao.
''' </summary>
Public Class FrmMenuRetencao

    Private Sub LISTAR_TODAS()
        tabelaRetencoes.Rows.Clear()
        Dim Contador As Integer = 0
        For Each Retencao As RetencaoNaFonte In RetencaoNaFonte.LISTAR_TODAS(rodapeStringDeConexao.Text)
            Contador += 1
            ' Column 1 is the code that the buttons read.
            tabelaRetencoes.Rows.Add(Contador, Retencao.CodigoCategoriaIpu, Retencao.Designacao, Retencao.TaxaIPU,
                                     If(Retencao.Activo, "Sim", "Não"), If(Retencao.Padrao, "Sim", "Não"))
        Next
        tabelaRetencoes.ClearSelection()
        NOVO()
    End Sub

    Private Sub NOVO()
        rodapeCodigoRetencao.Text = "Novo"
        textoDesignacao.Clear()
        textoTaxa.Clear()
    End Sub

    Private Function CODIGO_SELECCIONADO() As String
        If tabelaRetencoes.SelectedRows.Count = 1 Then Return CStr(tabelaRetencoes.SelectedRows(0).Cells(1).Value)
        MessageBox.Show("Por favor seleccione um tipo de retenção!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return ""
    End Function

    Private Sub GRAVAR()
        If Trim(textoDesignacao.Text) = "" Or Not IsNumeric(textoTaxa.Text) Then
            MessageBox.Show("Informe a designação e a taxa (um número)!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If rodapeCodigoRetencao.Text = "Novo" Then
            RetencaoNaFonte.ADICIONAR(rodapeStringDeConexao.Text, Trim(textoDesignacao.Text), CDbl(textoTaxa.Text))
        Else
            RetencaoNaFonte.ACTUALIZAR(rodapeStringDeConexao.Text, rodapeCodigoRetencao.Text, Trim(textoDesignacao.Text), CDbl(textoTaxa.Text))
        End If
        LISTAR_TODAS()
    End Sub

    Private Sub FrmMenuRetencao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TODAS()
    End Sub

    Private Sub tabelaRetencoes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaRetencoes.CellClick
        If e.RowIndex < 0 Then Exit Sub
        rodapeCodigoRetencao.Text = CStr(tabelaRetencoes.Rows(e.RowIndex).Cells(1).Value)
        textoDesignacao.Text = CStr(tabelaRetencoes.Rows(e.RowIndex).Cells(2).Value)
        textoTaxa.Text = CStr(tabelaRetencoes.Rows(e.RowIndex).Cells(3).Value)
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        NOVO()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoActivar_Click(sender As Object, e As EventArgs) Handles botaoActivar.Click
        Dim Codigo As String = CODIGO_SELECCIONADO()
        If Codigo = "" Then Exit Sub
        Dim EstaActivo As Boolean = CStr(tabelaRetencoes.SelectedRows(0).Cells(4).Value) = "Sim"
        RetencaoNaFonte.ACTIVAR(rodapeStringDeConexao.Text, Codigo, Not EstaActivo)
        LISTAR_TODAS()
    End Sub

    Private Sub botaoPadrao_Click(sender As Object, e As EventArgs) Handles botaoPadrao.Click
        Dim Codigo As String = CODIGO_SELECCIONADO()
        If Codigo = "" Then Exit Sub
        Dim EhPadrao As Boolean = CStr(tabelaRetencoes.SelectedRows(0).Cells(5).Value) = "Sim"
        RetencaoNaFonte.PADRONIZAR(rodapeStringDeConexao.Text, Codigo, Not EhPadrao)
        LISTAR_TODAS()
    End Sub
End Class
