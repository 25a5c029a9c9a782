''' <summary>
''' Windows form that lists countries in the grid Tabela and lets the user add, edit and delete
''' them, or open the provinces form for a selected country. Every data call goes through Pais27
''' with the connection string held in rodapeStringDeConexao, and each list refresh rebuilds the
''' grid rows and then recolours them. The label rodapeCodigoPais is the state shared between the
''' edit panel and saving: "Novo" means insert, and any other value is the code of the country to
''' update. MOSTRAR_ESCONDER switches between the edit panel and the top bar, and most actions end
''' by reloading the full list.
''' </summary>
Public Class FrmPaises19
    Private Sub QUANDO_DIGITO_O_NOME_DO_PAIS()
        '----------------EM TEMPO DE CONTRUÇÃO----------------
    End Sub

    ''' <summary>
    ''' Colours the cells of each row green when the excluded flag in column 5 converts to False,
    ''' and black otherwise. CBool must accept the value in column 5, such as "True", "False" or a
    ''' number, or an exception is raised. Only columns 0 to 5 are coloured, so column 6, the
    ''' province count, keeps its default colour.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim Estiloso As New DataGridViewCellStyle()
        Dim TT As Integer = Tabela.Rows.Count

        For I As Integer = 0 To TT - 1
            ' CBool turns the cell into a Boolean, which is stored here as the text "True" or
            ' "False". The comparison with False below converts it back, so the colour still
            ' follows the flag.
            Dim Excluido As String = CBool(Tabela.Rows(I).Cells(5).Value)

            Dim cor As Color = Color.Black
            If Excluido = False Then
                cor = Color.Green
            Else
                cor = Color.Black
            End If

            Tabela.Rows(I).Cells(0).Style.ForeColor = cor
            Tabela.Rows(I).Cells(1).Style.ForeColor = cor
            Tabela.Rows(I).Cells(2).Style.ForeColor = cor
            Tabela.Rows(I).Cells(3).Style.ForeColor = cor
            Tabela.Rows(I).Cells(4).Style.ForeColor = cor
            Tabela.Rows(I).Cells(5).Style.ForeColor = cor
        Next
    End Sub

    ''' <summary>
    ''' Reloads the grid with every country returned by Pais27.LISTAR. The existing rows are cleared
    ''' first, so a reload never duplicates rows.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()
        '----------------LISTAR TODOS OS REGISTOS----------------

        Dim resultado As New List(Of Pais27)

        resultado = Pais27.LISTAR(rodapeStringDeConexao.Text)

        '----------------APAGAR TODOS OS REGISTOS DA TABELA----------------
        Tabela.Rows.Clear()

        Dim numeroSEQ As Integer = 0
        For Each item In resultado
            numeroSEQ = numeroSEQ + 1
            ' The counter starts at 1 for the first item, so the sequence follows list order
            ' rather than the country code. The helper in Numeros is asked for a length of 2.
            Dim NUMERO_SEQ As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numeroSEQ, 2)
            Dim CodigoPais As String = item.CodigoPais
            Dim CodigoISO As String = item.CodigoISO
            Dim Designacao As String = item.Designacao
            Dim ExcluidoEN As String = item.ExcluidoEN
            Dim EstadoMensagem As String = item.EstadoMensagem
            ' This runs one extra query per country to count its provinces. The count is shown in
            ' brackets, so 4 becomes "(4)".
            Dim CALC_QTD_PROVIN As Integer = Pais27.QUANTAS_PROVINCIAS_TEM_ESTE_PAIS(rodapeStringDeConexao.Text, CodigoPais)
            Dim CALC_QTD_PROVINCIAS As String = "(" & CALC_QTD_PROVIN & ")"

            ' This column order fixes the indexes used elsewhere. Column 1 is the country code
            ' read by edit, delete and provinces, and column 5 is the flag read by
            ' PINTAR_TABELA_INSERCAO.
            Tabela.Rows.Add(NUMERO_SEQ, CodigoPais, Designacao, CodigoISO, EstadoMensagem, ExcluidoEN, CALC_QTD_PROVINCIAS)
        Next

        ' With no row selected, edit, delete and provinces show their error until the user picks a
        ' row.
        Tabela.ClearSelection()

        '----------------AJUSTAR AS CORES NA TABELA----------------
        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Does the same grid rebuild as LISTAR_TODOS_REGISTO, but filtered by Pais27.LISTAR_POR_NOME
    ''' with the given text. Any change to the row layout must be made in both methods.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(Designacao50 As String)
        '----------------LISTAR TODOS OS REGISTOS----------------

        Dim resultado As New List(Of Pais27)

        resultado = Pais27.LISTAR_POR_NOME(rodapeStringDeConexao.Text, Designacao50)

        '----------------APAGAR TODOS OS REGISTOS DA TABELA----------------
        Tabela.Rows.Clear()

        Dim numeroSEQ As Integer = 0
        For Each item In resultado
            ' Sequence numbers restart at 1 for the filtered list, so they need not match the
            ' numbers in the full list.
            numeroSEQ = numeroSEQ + 1
            Dim NUMERO_SEQ As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numeroSEQ, 2)
            Dim CodigoPais As String = item.CodigoPais
            Dim CodigoISO As String = item.CodigoISO
            Dim Designacao As String = item.Designacao
            Dim ExcluidoEN As String = item.ExcluidoEN
            Dim EstadoMensagem As String = item.EstadoMensagem
            Dim CALC_QTD_PROVIN As Integer = Pais27.QUANTAS_PROVINCIAS_TEM_ESTE_PAIS(rodapeStringDeConexao.Text, CodigoPais)
            Dim CALC_QTD_PROVINCIAS As String = "(" & CALC_QTD_PROVIN & ")"

            Tabela.Rows.Add(NUMERO_SEQ, CodigoPais, Designacao, CodigoISO, EstadoMensagem, ExcluidoEN, CALC_QTD_PROVINCIAS)
        Next

        Tabela.ClearSelection()

        '----------------AJUSTAR AS CORES NA TABELA----------------
        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Loads one country through Pais27 by the given code and copies its name, ISO code and code
    ''' into the edit fields.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(Codigo50 As String)
        '---------------------------------------------------------------------------------
        '----------ESTE PROCEDIMENTO VAI SER CHAMADO PARA ABRIR EDIÇÃO DE UM PAIS---------
        '---------------------------------------------------------------------------------
        '----------------Criar um objecto da Classe Paises--------------------
        Dim dadosDoPaisSeleccionado As New Pais27

        '----------------A Classe Paises tem uma função que retorna objecto--------------------
        dadosDoPaisSeleccionado = Pais27.BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(rodapeStringDeConexao.Text, Codigo50)

        '---------------------Da-me oq tem c=Na caixa do nome---------------------
        textoDesignacao.Text = dadosDoPaisSeleccionado.Designacao
        textoCodigoISO.Text = dadosDoPaisSeleccionado.CodigoISO
        ' A real code here, rather than "Novo", is what makes GRAVAR update instead of insert.
        ' EDITAR_ESTE_REGISTO then overwrites it with the code from the grid.
        rodapeCodigoPais.Text = dadosDoPaisSeleccionado.CodigoPais

    End Sub

    ''' <summary>
    ''' True shows the edit panel and hides the top bar, and False does the reverse, so only one of
    ''' the two is visible at a time.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub

    ''' <summary>
    ''' Saves the edit panel. If rodapeCodigoPais reads "Novo" in any letter case, it inserts
    ''' through Pais27.ADICIONAR; otherwise it updates the record with that code through
    ''' Pais27.ACTUALIZA. On success it closes the panel and reloads the full list, and on failure
    ''' it keeps the panel open.
    ''' </summary>
    Private Sub GRAVAR()
        '---------------------------------------------------------------------------------
        '----------ESTE PROCEDIMENTO TANTO GRAVA UM NOVO PAIS QUANTO actualiza---------
        '---------------------------------------------------------------------------------
        '---------------------VALIDAR CAMPOS DO FORMULÁRIO---------------------
        Dim estaOKOFormulario As Boolean = True

        If estaOKOFormulario = True Then '----------ENTAO GRAVAR----------
            '----------NORMALMENTE O botão EDITAR,BUSCA OS DADOS DO REGISTO E COLOCA DENTRO DO FORMULÁRIO----------

            Dim codigoIso As String = textoCodigoISO.Text
            ' The insert test compares UCase of rodapeCodigoPais with "NOVO", so the "Novo"
            ' written by PREPARAR_PARA_NOVO_REGISTO matches. The result of ADICIONAR counts as
            ' success only when it is longer than one character, so an empty or one-character
            ' string is treated as failure.
            Dim NomeDoPais As String = textoDesignacao.Text

            '---------------------SE DESEJA INSERIR---------------------
            If UCase(rodapeCodigoPais.Text) = "NOVO" Then
                '---------------------[[ADICIONAR DEPENDO DO ESTADO DO rodapeCodigoPais]]---------------------
                '---------------------GRAVAR NOVO---------------------
                Dim resultado As String = Pais27.ADICIONAR(rodapeStringDeConexao.Text, NomeDoPais, codigoIso)

                '---------------------VALIDAR SE DEU CERTO---------------------
                If resultado.Length > 1 Then
                    '---------------------SENDO VERDADE---------------------
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                    ' The panel is hidden before the reload, so the user returns to a list that
                    ' shows the new record.
                    MOSTRAR_ESCONDER(False)

                    LISTAR_TODOS_REGISTO()
                Else
                    '---------------------FALSO---------------------
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Keeping the panel visible leaves the typed values in place for another
                    ' attempt.
                    MOSTRAR_ESCONDER(True)
                End If
            Else
                '---------------------SE DESEJA ACTUALIZAR---------------------
                Dim resultado As Boolean = Pais27.ACTUALIZA(rodapeStringDeConexao.Text, rodapeCodigoPais.Text, NomeDoPais, codigoIso)

                '---------------------VALIDAR SE DEU CERTO---------------------
                If resultado = True Then
                    '---------------------SENDO VERDADE---------------------
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                    MOSTRAR_ESCONDER(False)

                    ' The list is reloaded so the changed name and ISO code appear in the grid.
                    LISTAR_TODOS_REGISTO()
                Else
                    '---------------------FALSO---------------------
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    MOSTRAR_ESCONDER(True)
                End If
            End If

        Else

            'NÃO
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Needs exactly one selected row; zero rows or several rows give the same error. Reads the
    ''' code from column 1, fills the form through BUSCAR_E_ESCREVER, then stores the code in
    ''' rodapeCodigoPais so that GRAVAR updates that record.
    ''' </summary>
    Private Sub EDITAR_ESTE_REGISTO()
        '---------------------EDITAR CADA REGISTO---------------------

        '-------------------------------------------------------
        '---------------VALIDAR A SELECÇÃO DO UTILIZADOR---------------
        '-------------------------------------------------------
        Dim N As Integer = Tabela.SelectedRows.Count
        '----------Seleccionou apenas uma linha de registo----------
        If N = 1 Then
            '----------CASO TEIA SEECCIONADO UM UNICO REGISTO----------
            Dim Codigo50 As String
            ' The assignment converts the cell value to String.
            Codigo50 = Tabela.SelectedRows(0).Cells(1).Value '-----------[[GUARDAR O CODIGO DO PAIS]]-----------

            '---------------------BUSCAR DADOS DESTE REGISTO---------------------
            BUSCAR_E_ESCREVER(Codigo50)

            '---------------------PARA PODER FAZER A ACTUALIZACAO---------------------
            rodapeCodigoPais.Text = Codigo50

            ' The save button is enabled by the TextChanged event of textoDesignacao. That event
            ' fires when BUSCAR_E_ESCREVER writes a name that differs from the text the box held.
            MOSTRAR_ESCONDER(True)

        Else
            '----------Nenhuma linha seleccionada----------
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmProvincias19 modally for the single selected country, passing the connection string
    ''' and the country code through its footer labels.
    ''' </summary>
    Private Sub IR_PARA_PROVINCIAS_DESTE_PAIS()
        '-------------------------------------------------------
        '---------------VALIDAR A SELECÇÃO DO UTILIZADOR---------------
        '-------------------------------------------------------
        Dim N As Integer = Tabela.SelectedRows.Count
        '----------Seleccionou apenas uma linha de registo----------
        If N = 1 Then
            '----------CASO TEIA SEECCIONADO UM UNICO REGISTO----------
            Dim Codigo50 As String
            Codigo50 = Tabela.SelectedRows(0).Cells(1).Value '-----------[[GUARDAR O CODIGO DO PAIS]]-----------

            '---------------------MANDAR O PAIS VIR CONNOSCO---------------------
            Dim Destino As New FrmProvincias19

            ' Both values are set before ShowDialog, so they are in place when the dialog opens.
            Destino.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            Destino.rodapeCodigoPaisEmGestao.Text = Codigo50

            Destino.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            Destino.Dispose()

            ' Reloading after the dialog closes refreshes the bracketed province counts, which may
            ' have changed there.
            LISTAR_TODOS_REGISTO()
        Else
            '----------Nenhuma linha seleccionada----------
            MessageBox.Show("Por favor, seleccione um país, para gerir as suas províncias!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the single selected country through Pais27.EXCLUIR. The list is reloaded whether or
    ''' not the delete succeeded, so the grid shows the stored data either way.
    ''' </summary>
    Private Sub EXCLUIR_REGISTO()
        '---------------------EXCLUIR UM REGISTO---------------------

        '-------------------------------------------------------
        '---------------VALIDAR A SELECÇÃO DO UTILIZADOR---------------
        '-------------------------------------------------------
        Dim N As Integer = Tabela.SelectedRows.Count
        '----------Seleccionou apenas uma linha de registo----------
        If N = 1 Then
            '----------CASO TEIA SEECCIONADO UM UNICO REGISTO----------
            Dim Codigo50 As String
            Codigo50 = Tabela.SelectedRows(0).Cells(1).Value '-----------[[GUARDAR O CODIGO DO PAIS]]-----------

            '---------------------EXCLUIR ESTE REGISTO---------------------
            Dim resultado As Boolean = Pais27.EXCLUIR(rodapeStringDeConexao.Text, Codigo50)

            '---------------------VERIFICAR SE EXCLUIU---------------------
            If resultado = True Then
                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                LISTAR_TODOS_REGISTO()

            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LISTAR_TODOS_REGISTO()

            End If

        Else
            '----------Nenhuma linha seleccionada----------
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Opens the empty edit panel in insert mode. "Novo" in rodapeCodigoPais tells GRAVAR to
    ''' insert, and save stays disabled until the name box changes.
    ''' </summary>
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)

        textoDesignacao.Text = ""
        textoCodigoISO.Text = ""
        ' The button is disabled after the clear because clearing textoDesignacao can fire its
        ' TextChanged event, which would enable save.
        botaoGravar.Enabled = False

        rodapeCodigoPais.Text = "Novo"
    End Sub

    ''' <summary>
    ''' Gives the two adjustment containers the background colour of the search container.
    ''' </summary>
    Private Sub PREPARAR_AMBIENTE()
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor
    End Sub

    ''' <summary>
    ''' On load, the colours are set first and then the full list is shown.
    ''' </summary>
    Private Sub FrmPaises19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()
    End Sub


    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        '---------------------NOVO REGISTO---------------------
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        '---------------------EDITAR CADA REGISTO---------------------
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '---------------------EXCLUIR CADA REGISTO---------------------
        EXCLUIR_REGISTO()
    End Sub

    Private Sub botaoGerirProvincias1_Click(sender As Object, e As EventArgs) Handles botaoGerirProvincias1.Click
        '---------------------ENCAMINHAR PARA GESTAO DE PROVINCIAS---------------------
        IR_PARA_PROVINCIAS_DESTE_PAIS()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        '---------------------GRAVAR NOVO---------------------
        GRAVAR()
    End Sub

    ''' <summary>
    ''' Leaves the panel without saving. The typed values stay in the boxes until the next new or
    ''' edit action overwrites them.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)

        '----------UNSELECT QUALQUER LINHA CASO FOI SELECCIONADO----------
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Each keystroke reruns the name search against the database, so the grid filters while the
    ''' user types.
    ''' </summary>
    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged
        '-----------------------QUANDO DIGITO O NOME DO PAIS TERN
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub botaoPesquisa_Click(sender As Object, e As EventArgs) Handles botaoPesquisa.Click
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    ''' <summary>
    ''' Any change to the name enables saving, including a change made by code.
    ''' </summary>
    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged
        botaoGravar.Enabled = True
    End Sub

    Private Sub botaoBuscarPorCodigoIso_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoBuscarPorCodigoIso.LinkClicked

    End Sub

    ''' <summary>
    ''' A manual reload replaces any filtered list in the grid with the full list.
    ''' </summary>
    Private Sub RecarregarTabelaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregarTabelaToolStripMenuItem.Click
        LISTAR_TODOS_REGISTO()
    End Sub
End Class
