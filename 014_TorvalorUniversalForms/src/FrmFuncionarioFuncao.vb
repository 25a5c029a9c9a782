' Lists job functions from a database in a grid and lets the user search, add, edit and delete
' them through one edit panel. The connection string comes from the footer label
' rodapeStringDeConexao, and every database call goes through FuncaoFuncionario. The footer label
' rodapeCodigoFuncao records the mode: "Novo" makes GRAVAR insert, and a function code makes it
' update that record. EDITAR_ESTE_REGISTO and EXCLUIR_REGISTO read the code from grid column 1, so
' the grid must be filled by LISTAR_TUDO or LISTAR_POR_NOME first.
Imports Bunifu.Framework.UI
Imports Torvalor

Public Class FrmFuncionarioFuncao

    ''' <summary>
    ''' Colours the first five cells of each row by treating cell 4's value as a Boolean: true gives
    ''' blue and anything else gives red.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim x As New DataGridViewCellStyle

        For i = 0 To Tabela.Rows.Count - 1 Step 1

            Dim cor As Color = Color.Black

            If Tabela.Rows(i).Cells(4).Value Then
                cor = Color.Blue
            Else
                cor = Color.Red
            End If


            Tabela.Rows(i).Cells(0).Style.ForeColor = cor
            Tabela.Rows(i).Cells(1).Style.ForeColor = cor
            Tabela.Rows(i).Cells(2).Style.ForeColor = cor
            Tabela.Rows(i).Cells(3).Style.ForeColor = cor
            Tabela.Rows(i).Cells(4).Style.ForeColor = cor
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every stored function, with columns in this order: row number, code,
    ''' designation and monthly subsidy.
    ''' </summary>
    Private Sub LISTAR_TUDO()
        Dim listaFuncoes As New List(Of FuncaoFuncionario)
        listaFuncoes = FuncaoFuncionario.LISTAR_TODAS(rodapeStringDeConexao.Text)


        Tabela.Rows.Clear()
        Dim numeroDeLinha As Integer = 0
        Dim linha As FuncaoFuncionario
        Dim linhaCodigo As String
        Dim linhaDesignacao As String
        Dim linhaSubssidio As Double
        Dim linhaNumero As String

        For Each linha In listaFuncoes
            ' The counter is incremented before use, so the first row is numbered from 1, and it
            ' is passed with length 2 to the formatting helper.
            numeroDeLinha = numeroDeLinha + 1
            linhaNumero = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numeroDeLinha, 2)
            linhaCodigo = linha.Codigo_Funcao
            linhaDesignacao = linha.Designacao
            linhaSubssidio = linha.SubssidioMensal
            Tabela.Rows.Add(linhaNumero, linhaCodigo, linhaDesignacao, linhaSubssidio)
        Next

        ' With no row preselected, the user must pick a row before editing or deleting, because
        ' those actions require exactly one selected row.
        Tabela.ClearSelection()

    End Sub

    ''' <summary>
    ''' Fills the grid the same way as LISTAR_TUDO, but only with the rows matching the search text,
    ''' so row numbers restart at 1 and show position in the result rather than a stable id.
    ''' </summary>
    Private Sub LISTAR_POR_NOME(ByVal Designacao50 As String)

        Dim listaFuncoes As New List(Of FuncaoFuncionario)
        listaFuncoes = FuncaoFuncionario.LISTAR_POR_NOME(rodapeStringDeConexao.Text, Designacao50)


        Tabela.Rows.Clear()
        Dim numeroDeLinha As Integer = 0
        Dim linha As FuncaoFuncionario
        Dim linhaCodigo As String
        Dim linhaDesignacao As String
        Dim linhaSubssidio As Double
        Dim linhaNumero As String

        For Each linha In listaFuncoes
            numeroDeLinha = numeroDeLinha + 1
            linhaNumero = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numeroDeLinha, 2)
            linhaCodigo = linha.Codigo_Funcao
            linhaDesignacao = linha.Designacao
            linhaSubssidio = linha.SubssidioMensal
            Tabela.Rows.Add(linhaNumero, linhaCodigo, linhaDesignacao, linhaSubssidio)
        Next

        Tabela.ClearSelection()

    End Sub

    ''' <summary>
    ''' Loads one function by code into the edit fields, with the numeric values shown as text. It
    ''' does not set rodapeCodigoFuncao; the caller does that.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        Dim funcao As New FuncaoFuncionario
        funcao = FuncaoFuncionario.BUSCAR_UMA_FUNCAO_POR_CODIGO(rodapeStringDeConexao.Text, Codigo50)

        textoDesignacao.Text = funcao.Designacao
        textoIdadeMinima.Text = funcao.IdadeMinima
        textoIdadeMaxima.Text = funcao.IdadeMaxima
        textoSubssidio.Text = funcao.SubssidioMensal
        textoTempoMinimo.Text = funcao.TempoMinimoTrabalho


    End Sub

    ''' <summary>
    ''' Passing True shows the edit panel and hides the top container; False does the reverse, so
    ''' the two are never visible together.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub

    Private Sub GRAVAR()

        Dim Validar As Boolean = True
        Dim valorTempoMinimo As Double
        Dim valorSubssidio As Double
        ' And, not AndAlso, so all four checks run. The two TryParse calls also fill
        ' valorTempoMinimo and valorSubssidio. The designation is not checked here.
        Validar = Double.TryParse(textoTempoMinimo.Text, valorTempoMinimo) And Double.TryParse(textoSubssidio.Text, valorSubssidio) And IsNumeric(textoIdadeMinima.Text) And IsNumeric(textoIdadeMaxima.Text)

        If Validar = True Then
            Dim CAMPO_CODIGO As String

            Dim CAMPO_DESIGNACAO As String = textoDesignacao.Text
            Dim CAMPO_IDADEMINIMA As String = textoIdadeMinima.Text
            Dim CAMPO_IDADEMAXIMA As String = textoIdadeMaxima.Text
            ' Minimum time, subsidy and ages were checked above; an empty or non-numeric entry
            ' leads to the validation message instead.
            Dim CAMPO_TEMPOMINIMO As Integer = CInt(valorTempoMinimo)
            Dim CAMPO_SUBSSIDIO As Double = valorSubssidio
            Dim STRING_DE_CONEXAO As String = rodapeStringDeConexao.Text

            Dim CAMPO_COMENTARIO As String = "Sem comentário"

            ' The comparison ignores case because PREPARAR_PARA_NOVO_REGISTO writes "Novo" in
            ' mixed case.
            If UCase(rodapeCodigoFuncao.Text) = "NOVO" Then

                CAMPO_CODIGO = FuncaoFuncionario.ADICIONAR_FUNCAO(STRING_DE_CONEXAO, CAMPO_DESIGNACAO,
                                                                  CAMPO_TEMPOMINIMO, CAMPO_IDADEMINIMA, CAMPO_IDADEMAXIMA,
                                                                  CAMPO_SUBSSIDIO, CAMPO_COMENTARIO)
                ' Success on insert is judged by the returned code being longer than one
                ' character; an empty or one-character result counts as failure.
                If CAMPO_CODIGO.Length > 1 Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TUDO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' On failure the edit panel stays open, so the entered values are kept for
                    ' another attempt.
                    MOSTRAR_ESCONDER(True)
                End If
            Else
                CAMPO_CODIGO = rodapeCodigoFuncao.Text
                ' Update mode: the code was placed in rodapeCodigoFuncao by EDITAR_ESTE_REGISTO.
                Dim JaOperar As Boolean = FuncaoFuncionario.ACTUALIZAR(STRING_DE_CONEXAO, CAMPO_CODIGO, CAMPO_DESIGNACAO,
                                                                  CAMPO_TEMPOMINIMO, CAMPO_IDADEMINIMA, CAMPO_IDADEMAXIMA,
                                                                  CAMPO_SUBSSIDIO, CAMPO_COMENTARIO)
                If JaOperar = True Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TUDO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If

            End If

        Else
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub PREPARAR_AMBIENTE()
        ' Gives both spacer containers the search panel's background colour.
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub
    Private Sub FrmInsercaoDoisAnalisados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PREPARAR_AMBIENTE()
        LISTAR_TUDO()
    End Sub

    ''' <summary>
    ''' Fills the fields before storing the code in the footer, which switches GRAVAR from insert to
    ''' update for this record.
    ''' </summary>
    Private Sub EDITAR_ESTE_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo50 As String = Tabela.SelectedRows(0).Cells(1).Value
            BUSCAR_E_ESCREVER(Codigo50)
            rodapeCodigoFuncao.Text = Codigo50
            MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub EXCLUIR_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Codigo50 As String = Tabela.SelectedRows(0).Cells(1).Value
            ' The code comes from grid column 1, where both list methods put it.
            Dim xJaExcluido As Boolean = FuncaoFuncionario.EXCLUIR(rodapeStringDeConexao.Text, Codigo50)
            If xJaExcluido = True Then
                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LISTAR_TUDO()
            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The grid is reloaded in both branches so it matches the database whatever the
                ' outcome.
                LISTAR_TUDO()
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' The menu item and the button share one path into insert mode.
    ''' </summary>
    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        ' All five fields are cleared so nothing from the last shown record is kept.
        MOSTRAR_ESCONDER(True)
        textoDesignacao.Text = ""
        textoIdadeMinima.Text = ""
        textoIdadeMaxima.Text = ""
        textoSubssidio.Text = ""
        textoTempoMinimo.Text = ""
        legendaDesignacaoObrigacao.Visible = False
        rodapeCodigoFuncao.Text = "Novo"
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' The fields are left as they are; they are cleared only when a new record is started.
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged
        ' Queries the database on every keystroke, refreshing the grid as the user types.
        LISTAR_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub botaoPesquisa_Click(sender As Object, e As EventArgs) Handles botaoPesquisa.Click
        LISTAR_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub textoDesignacao_Enter(sender As Object, e As EventArgs) Handles textoDesignacao.Enter
        ' The required-field label is hidden while the designation has focus.
        legendaDesignacaoObrigacao.Visible = False
    End Sub

    Private Sub textoDesignacao_Leave(sender As Object, e As EventArgs) Handles textoDesignacao.Leave
        ' The label reappears only if the field is left empty. It is visual only, since GRAVAR
        ' does not check the designation.
        If textoDesignacao.Text = "" Then
            legendaDesignacaoObrigacao.Visible = True
        End If
    End Sub
End Class
