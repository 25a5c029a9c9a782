''' <summary>
''' Shows every currency returned by Moeda in a grid, colouring each row by its active flag, and
''' lets the user edit the name and exchange rate of the selected one. CARREGAR_TABELA_GERAL moves
''' the data from Moeda.LISTAR_TODOS into Tabela. Load, edit and save all call it again to refresh
''' the grid and reset the buttons. EDITAR copies the chosen record into the text boxes and into the
''' hidden rodapeIdImposto label, and botaoAdicionar_Click uses that label's value to choose between
''' adding and updating.
''' </summary>
Public Class FrmMoedas
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim CorFonte As System.Drawing.Color
        Dim Estado As String
        Dim Estilo As DataGridViewCellStyle = New DataGridViewCellStyle()

        For Linha As Integer = 0 To Tabela.Rows.Count - 1

            ' Column 4 holds the Sim/Não active flag, given the order in which
            ' CARREGAR_TABELA_GERAL adds the cells.
            Dim indice_coluna = 4 'Pois o indice começa de 0
            CorFonte = Color.Black 'definiu-se a cor do texto

            ' UCase makes the test ignore case, so "Sim" from the loader matches, and any other
            ' value, including "Não", paints the whole row red.
            Estado = UCase(Tabela.Rows(Linha).Cells(indice_coluna).Value)

            If Estado = "SIM" Then
                CorFonte = Color.Green
            Else
                CorFonte = Color.Red
            End If
            'Mudar cor da fonte

            Tabela.Rows(Linha).Cells(0).Style.ForeColor = CorFonte
            Tabela.Rows(Linha).Cells(1).Style.ForeColor = CorFonte
            Tabela.Rows(Linha).Cells(2).Style.ForeColor = CorFonte
            Tabela.Rows(Linha).Cells(3).Style.ForeColor = CorFonte
            Tabela.Rows(Linha).Cells(4).Style.ForeColor = CorFonte
            Tabela.Rows(Linha).Cells(5).Style.ForeColor = CorFonte

        Next Linha
    End Sub
    Private Sub CARREGAR_TABELA_GERAL()
        Dim OBJCT_META As New Moeda(rodapeConexao.Text)
        Dim Lista As List(Of Moeda) = New List(Of Moeda)

        Lista = OBJCT_META.LISTAR_TODOS
        ' The grid is cleared first so that a reload never duplicates rows.
        Tabela.Rows.Clear()
        Dim CONTADOR As Integer = 0
        Dim VALOR As Double = 0

        For Each item In Lista
            ' CONTADOR gives a 1-based display number, so three currencies appear as 1, 2, 3
            ' whatever their codes are.
            CONTADOR = CONTADOR + 1
            Dim NUMERO As String = CONTADOR
            Dim CODIGO As String = item.CodigoMoeda
            Dim NOME As String = item.NomeMoeda
            Dim TAXA As String = item.TaxaDeCambio
            Dim PADRAO = "Não"

            If item.EhPadrao = True Then
                PADRAO = "Sim"
            End If
            Dim ACTIVO = "Não"
            If item.EstaActivo = True Then
                ACTIVO = "Sim"
            End If

            ' This cell order fixes the indexes that other methods read: 1 is the code used by
            ' EDITAR and 4 is the flag read by PINTAR_TABELA_INSERCAO.
            Me.Tabela.Rows.Add(New Object() {NUMERO, CODIGO, NOME, TAXA, ACTIVO, PADRAO})
        Next

        ' With the selection cleared, CONTROLAR_VISIBILIDADE_DOS_BOTOES finds no selected row, so
        ' editing is disabled after every reload.
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
        CONTROLAR_VISIBILIDADE_DOS_BOTOES()
        botaoAdicionar.Enabled = False
    End Sub
    Private Sub CONTROLAR_VISIBILIDADE_DOS_BOTOES()
        ' Editing is allowed only with exactly one selected row, because EDITAR reads
        ' SelectedRows(0).
        If Tabela.SelectedRows.Count = 1 Then
            botaoEditar.Enabled = True
        Else
            botaoEditar.Enabled = False
        End If
    End Sub
    Private Sub EDITAR()
        Dim OBJ_METAS As Moeda = New Moeda(rodapeConexao.Text)
        Dim ID_METAS As String
        ' Column 1 holds the currency code, which is the lookup key.
        ID_METAS = Tabela.SelectedRows(0).Cells(1).Value

        Dim OBJECTO_A_EDITAR As Moeda = New Moeda(rodapeConexao.Text)
        OBJECTO_A_EDITAR = OBJ_METAS.BUSCAR_UM_IMPOSTO_POR_CODIGO(ID_METAS)

        rodapeIdImposto.Text = OBJECTO_A_EDITAR.CodigoMoeda
        textoDesignacao.Text = OBJECTO_A_EDITAR.NomeMoeda
        textoTaxaOuMontante.Text = OBJECTO_A_EDITAR.TaxaDeCambio

        contentorTopoMovel.Visible = True
        ' The reload disables botaoAdicionar and clears the selection, so re-enabling saving must
        ' come after it.
        CARREGAR_TABELA_GERAL()
        botaoEditar.Enabled = False
        botaoAdicionar.Enabled = True
        itemEditar.Enabled = False
    End Sub
    Private Sub FrmMoedas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        contentorTopoMovel.Visible = False
        ' The record code is kept in this hidden label between EDITAR and the save click.
        rodapeIdImposto.Visible = False
        CARREGAR_TABELA_GERAL()
    End Sub
    Private Sub botaoAdicionar_Click(sender As Object, e As EventArgs) Handles botaoAdicionar.Click
        Dim Nome As String = textoDesignacao.Text
        Dim TaxaOuMontante As Double = 0
        ' Non-numeric input such as "abc" is saved as a rate of 0 rather than rejected, and CDbl
        ' parses using the current culture.
        If IsNumeric(textoTaxaOuMontante.Text) Then
            TaxaOuMontante = CDbl(textoTaxaOuMontante.Text)
        End If

        Dim Id As String = rodapeIdImposto.Text
        Dim OBJ_METAS As Moeda = New Moeda(rodapeConexao.Text)

        ' "Novo" marks that no existing record is loaded in the fields.
        If Id = "Novo" Then
            OBJ_METAS.ADICIONAR(Id, Nome, TaxaOuMontante)
            CARREGAR_TABELA_GERAL()
            MessageBox.Show("Por favor seleccione um Imposto!", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim RETORNO As Boolean = OBJ_METAS.ACTUALIZAR(Id, Nome, TaxaOuMontante)

            If RETORNO = True Then
                Dim MENSAGEM As String = "DADOS GRAVADOS COM SUCESSO!"

                MessageBox.Show(MENSAGEM, "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                textoDesignacao.Text = ""
                textoTaxaOuMontante.Text = ""
                ' Resetting the label to "Novo" and hiding the panel return the form to its state
                ' with no record loaded.
                rodapeIdImposto.Text = "Novo"
                contentorTopoMovel.Visible = False
            Else
                Dim MENSAGEM As String = "Não foi possível gravas os dados!" & vbNewLine & "Tente novamente!"

                MessageBox.Show(MENSAGEM, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            ' The grid is reloaded whether or not the update succeeded, which also disables saving
            ' again.
            CARREGAR_TABELA_GERAL()
        End If
    End Sub
    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Me.Close()
    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR()
    End Sub
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        ' A double-click with nothing selected is ignored because EDITAR needs a selected row.
        If Tabela.SelectedRows.Count = 0 Then Exit Sub
        EDITAR()
    End Sub
    Private Sub itemEditar_Click(sender As Object, e As EventArgs) Handles itemEditar.Click
        EDITAR()
    End Sub
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        CONTROLAR_VISIBILIDADE_DOS_BOTOES()
    End Sub
    Private Sub botaoAjuda_Click(sender As Object, e As EventArgs) Handles botaoAjuda.Click
        Dim TITULO = "=== Campo ESTADO do Imposto ==="
        Dim TEXTO1 = "1 - Os impostos no estado <INACTIVOS> Serão ignorados pelo sistema" & vbNewLine & _
                     "Ou seja, o sistema só vai considerar os impostos <ACTIVOS>"

        Dim INSTRUTIVO = TITULO & vbNewLine & TEXTO1 & vbNewLine

        Dim TITULO2 = "=== Campo CRITÉRIO DO IMPOSTO ==="
        Dim TEXTO2 = "a) - O critério <MONTANTE> indica que o valor do imposto é estático e não depende da taxa;"
        Dim TEXTO3 = "b) - O Critério <TAXA> indica que o valor do imposto depende da taxa definida;"

        Dim INSTRUTIVO2 = TITULO2 & vbNewLine & TEXTO2 & vbNewLine & TEXTO3

        ' The help text joins the ESTADO and CRITÉRIO sections with line breaks into a single
        ' message.
        Dim TEXTO_INSTRUTIVO = INSTRUTIVO & vbNewLine & INSTRUTIVO2
        MessageBox.Show(TEXTO_INSTRUTIVO, "Instrutivo", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
