''' <summary>
''' Screen for listing, searching, adding and renaming user profiles. The caller must fill
''' rodapeStringDeConexao before showing it, because every query here reads the connection string
''' from that label. rodapeCodigoTipo holds "Novo" while adding and the profile code while editing.
''' </summary>
Public Class FrmTipoUtilizadores

    '1- METODOS PRIVADOS
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim orientacao As New DataGridViewCellStyle
        For i As Integer = 0 To Tabela.Rows.Count - 1
            Dim cor As Color = Color.Black

            'PINTA AS LINHAS CONFORME O ESTADO
            If CBool(Tabela.Rows(i).Cells(4).Value) = True Then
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
    ''' Reloads the whole grid. The values in Rows.Add must stay in the column order Nº, ID,
    ''' DESIGNAÇÃO, Ligações. Other methods read the code from cell 1 and the user count from cell
    ''' 3, and both of those columns are hidden.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()

        'INSTANCIA A LISTA E LIMPA OS INCONSISTENTES
        Dim listaDeCategorias As New List(Of TipoDeUtilizador)
        listaDeCategorias = TipoDeUtilizador.LISTAR(rodapeStringDeConexao.Text)

        'LIMPA A TABELA
        Tabela.Rows.Clear()

        'FAZ O LOOP PARA INSERIR OS DADOS BUSCADOS NO BACO DE DADOS
        Dim contador As Integer = 0
        For Each umaCategoria In listaDeCategorias
            'INCREMENTA O CONTADOR
            contador += 1

            'COLOCA A QUANTIDADE DE NUMEROS PEDIDO NA STRING
            Dim numeroTabela As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 2) 'PADLEFT

            'PREPARA AS VARIAVEIS PARA RECEBER OS DADOS
            Dim codigoCategoria As String = umaCategoria.CodigoCategoria
            Dim nomeDaCategoria As String = umaCategoria.NomeCategoria
            ' One extra query per profile. The count is kept as text in the hidden column so that
            ' EXCLUIR_REGISTO can read it without going back to the base.
            Dim QuantidadeDeUtilizadores As String = TipoDeUtilizador.QUANTOS_UTILIZADORES_TEM(rodapeStringDeConexao.Text, codigoCategoria)

            'ADICIONA UMA LINHA NO RODAPE
            Tabela.Rows.Add(numeroTabela, codigoCategoria, nomeDaCategoria, QuantidadeDeUtilizadores)
        Next

        'DESELECIONAR TODAS AS LINHAS
        Tabela.ClearSelection()

    End Sub

    ''' <summary>
    ''' Called on every keystroke of the search box, so each character typed runs a fresh query and
    ''' rebuilds the grid.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(ByVal Designacao50 As String)

        'INSTANCIA A LISTA DE TIPOS DE DOCUMENTOS
        Dim listaDeDocumentos As New List(Of TipoDeUtilizador)

        'TRAZ TODOS OS DADOS DA BASE
        listaDeDocumentos = TipoDeUtilizador.LISTAR_POR_NOME(rodapeStringDeConexao.Text, Designacao50)

        'LIMPA A TABELA
        Tabela.Rows.Clear()

        'FAZ O LOOP PARA INSERIR OS DADOS BUSCADOS NO BACO DE DADOS
        Dim contador As Integer = 0
        For Each umDocumento In listaDeDocumentos
            'INCREMENTA O CONTADOR
            contador += 1

            'COLOCA A QUANTIDADE DE NUMEROS PEDIDO NA STRING
            Dim numeroTabela As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 2) 'PADLEFT

            'PREPARA AS VARIAVEIS PARA RECEBER OS DADOS
            Dim codigoDocumento As String = umDocumento.CodigoCategoria
            Dim nomeDoDocumento As String = umDocumento.NomeCategoria
            Dim QuantidadeDeUtilizadores As String = TipoDeUtilizador.QUANTOS_UTILIZADORES_TEM(rodapeStringDeConexao.Text, codigoDocumento)

            'ADICIONA UMA LINHA NO RODAPE
            Tabela.Rows.Add(numeroTabela, codigoDocumento, nomeDoDocumento, QuantidadeDeUtilizadores)
        Next

        'DESELECIONAR TODAS AS LINHAS
        Tabela.ClearSelection()

    End Sub

    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        'INSTANCIA UM NOVO TIPO DE DOCUMENTO
        Dim novoDocumento As New TipoDeUtilizador

        'BUSCA O DOCUMENTO NA BASE E TRANSFERE PARA O NOVO-DOCUMENTO
        novoDocumento = TipoDeUtilizador.BUSCAR_UMA_CATEGORIA_POR_CODIGO(rodapeStringDeConexao.Text, Codigo50)

        'PASSAR DADOS PARA O POINT SUPERIOR
        ' EDITAR_ESTE_REGISTO overwrites this with the selected code right after, so the code from
        ' the grid is what GRAVAR uses. It is set before the name, whose validation reads it.
        rodapeCodigoTipo.Text = novoDocumento.CodigoCategoria
        textoDesignacao.Text = novoDocumento.NomeCategoria

    End Sub

    ''' <summary>
    ''' True shows the editor and hides the top bar, so Novo, Editar and Excluir are unreachable
    ''' until Gravar or Cancelar calls this with False.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not Codigo50
    End Sub

    ''' <summary>
    ''' Chooses insert or update from rodapeCodigoTipo. UCase makes "Novo" match in any case. Name
    ''' checks happen earlier in VALIDAR_FORMULARIO, which disables botaoGravar.
    ''' </summary>
    Private Sub GRAVAR()

        'VERIFICA O ESTADO DOS CAMPOS
        Dim foiPreenchido As Boolean = True

        If foiPreenchido = True Then

            'TRANSFERE VARIAVEIS
            Dim Designacao As String = textoDesignacao.Text

            'FAZ A ACTUALIZACAO
            If UCase(rodapeCodigoTipo.Text) = "NOVO" Then
                ' ADICIONAR returns the new code. A result of zero or one character is treated as
                ' failure.
                Dim resultado As String = TipoDeUtilizador.ADICIONAR(rodapeStringDeConexao.Text, Designacao)
                'VERIFICA O RESULTADO
                If resultado.Length > 1 Then
                    'MOSTRA A MENSAGEN E FECHA A TELA
                    MessageBox.Show("Registo Gravado com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    'ABRE AS PERMISSOES PARA ESTE NOVO REGISTO
                    Dim novoFormulario As New FrmDIreitosDaCategoria()
                    novoFormulario.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                    ' The new profile's code goes straight to the rights editor so its permissions
                    ' can be set before the list is refreshed. The dialog is modal, so the refresh
                    ' waits for it to close.
                    novoFormulario.rodapeCodigoCategoria.Text = resultado
                    novoFormulario.rodapeEmTeste.Text = rodapeEmTeste.Text
                    novoFormulario.ShowDialog()
                    novoFormulario.Dispose()

                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    'MOSTRA A MENSAGEN E FECHA A TELA
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' On failure the editor stays open with the typed name kept, so the user can
                    ' retry.
                    MOSTRAR_ESCONDER(True)
                End If

            Else
                ' The key for the update is the code held in rodapeCodigoTipo, not the grid
                ' selection, which may have changed since.
                Dim resultado As Boolean = TipoDeUtilizador.ACTUALIZA(rodapeStringDeConexao.Text, rodapeCodigoTipo.Text, Designacao, "Vazio")
                If resultado = True Then
                    'MOSTRA A MENSAGEN E FECHA A TELA
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MOSTRAR_ESCONDER(False)
                    LISTAR_TODOS_REGISTO()
                Else
                    'MOSTRA A MENSAGEN E FECHA A TELA
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MOSTRAR_ESCONDER(True)
                End If
            End If

        Else
            'AS INFORMACOES CALDO NAO SAO SUFICIENTES
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Replaces the designer colours of the two spacer panels with the search container's colour,
    ''' so they only pad the search box.
    ''' </summary>
    Private Sub PREPARAR_AMBIENTE()

        'PREPARAR AS LATERAIS
        contentorAjustePesquisa1.BackColor = contentorPesquisa.BackColor
        contentorAjustePesquisa2.BackColor = contentorPesquisa.BackColor

    End Sub

    '2- METODOS CONTROLADORES
    Private Sub FrmInsercaoDoisAnalisados_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        PREPARAR_AMBIENTE()
        LISTAR_TODOS_REGISTO()
    End Sub

    ''' <summary>
    ''' Needs exactly one selected row. Selecting none or several shows the same message. The "SA"
    ''' profile is never opened for editing.
    ''' </summary>
    Private Sub EDITAR_ESTE_REGISTO()
        'VERIFICA A LINHA SELECIONADA
        If Tabela.SelectedRows.Count = 1 Then

            Dim codigo As String = CStr(Tabela.SelectedRows.Item(0).Cells(1).Value)

            'VERIFICA SE PODE SER EDITADO
            If codigo = "SA" Then
                Dim mem(0) As String
                mem(0) = "Esta categoria é padrão, não pode ser alterada!"
                Dim mensagem_de_erro As String = String.Concat(mem)
                MessageBox.Show(mensagem_de_erro, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                'VAI BUSCAR E ESCREVER OS RESULTADOS
                BUSCAR_E_ESCREVER(codigo)

                'DEPOIS DE ESCREVER E QUE COLOCA O ID NO INPUT OCULTO PARA LOCLIZACAO NA ACTUALIZACAO
                rodapeCodigoTipo.Text = codigo
                MOSTRAR_ESCONDER(True)

            End If

        Else
            'SE NAO SELECCIONOU NENHUM
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' The count in cell 3 is compared numerically, so it must hold numeric text. The grid is
    ''' reloaded after every outcome, which also clears the selection.
    ''' </summary>
    Private Sub EXCLUIR_REGISTO()
        'VERIFICA A LINHA SELECIONADA
        If Tabela.SelectedRows.Count = 1 Then

            Dim codigo As String = CStr(Tabela.SelectedRows.Item(0).Cells(1).Value)
            Dim quantosUtilizadores As String = CStr(Tabela.SelectedRows.Item(0).Cells(3).Value)

            'CONFIRMA SE PODE SER EXCLUIDO
            If quantosUtilizadores <= 0 Then

                'TENTA EXCLUIR 
                Dim resultado As Boolean
                resultado = TipoDeUtilizador.EXCLUIR(rodapeStringDeConexao.Text, codigo)
                If resultado = True Then
                    MessageBox.Show("O registo foi excluído com sucesso!", "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LISTAR_TODOS_REGISTO()
                End If

            Else
                Dim mem(4) As String
                mem(0) = "Esta categoria não pode ser excluída!"
                mem(1) = vbNewLine
                mem(2) = "Porque existem ("
                mem(3) = quantosUtilizadores
                mem(4) = ") utilizadores ligados à ela."
                Dim mensagem_de_erro As String = String.Concat(mem)
                MessageBox.Show(mensagem_de_erro, "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LISTAR_TODOS_REGISTO()

            End If

        Else
            'SE NAO SELECCIONOU NENHUM
            MessageBox.Show("Por favor, seleccione um registo", "RENLETEC-GESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub itemNovo_Click(sender As System.Object, e As System.EventArgs) Handles itemNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    ''' <summary>
    ''' Clearing the text fires TextChanged, and its validation disables botaoGravar. Hiding the
    ''' legend afterwards keeps the empty editor free of an error message while Gravar stays off.
    ''' That validation sees the previous code, because "Novo" is set only on the last line.
    ''' </summary>
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        MOSTRAR_ESCONDER(True)
        textoDesignacao.Text = ""
        legendaDesignacaoObrigacao.Visible = False
        rodapeCodigoTipo.Text = "Novo"
    End Sub

    Private Sub botaoNovo_Click(sender As System.Object, e As System.EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As System.Object, e As System.EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub Tabela_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub botaoGravar_Click(sender As System.Object, e As System.EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    ''' <summary>
    ''' rodapeCodigoTipo keeps the last code. Novo and Editar both set it again before the editor is
    ''' shown.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As System.Object, e As System.EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub textoPesquisa_TextChanged(sender As System.Object, e As System.EventArgs) Handles textoPesquisa.TextChanged
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub botaoPesquisa_Click(sender As System.Object, e As System.EventArgs) Handles botaoPesquisa.Click
        LISTAR_REGISTOS_POR_NOME(textoPesquisa.Text)
    End Sub

    Private Sub textoDesignacao_Enter(sender As System.Object, e As System.EventArgs) Handles textoDesignacao.Enter
        legendaDesignacaoObrigacao.Visible = False
    End Sub

    ''' <summary>
    ''' Only an empty name shows the legend here. Its text is whatever the last validation wrote.
    ''' </summary>
    Private Sub textoDesignacao_Leave(sender As System.Object, e As System.EventArgs) Handles textoDesignacao.Leave
        If textoDesignacao.Text = "" Then
            legendaDesignacaoObrigacao.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke. The existence check leaves out the current code, so saving a
    ''' profile under its own name is not flagged as a duplicate.
    ''' </summary>
    Private Sub VALIDAR_FORMULARIO()

        'PASSA AS INFORMACOES INTRODUZIDAS AS RESPECTOVAS VARIAVEIS
        Dim Designacao_Da_Categoria As String = textoDesignacao.Text

        'VALIDA OS DADOS
        If Validar.Nome_com_mais_de_1_caracteres(Designacao_Da_Categoria) = True Then
            'CONFIRMA SE JA EXISTE TAL CATEGORIA NA BD
            Dim stringDeConexao As String = rodapeStringDeConexao.Text
            Dim codigoCategoria As String = rodapeCodigoTipo.Text
            Dim status As String = TipoDeUtilizador.EXISTE_UMA_CATEGORIA_ALEM_DESTA(stringDeConexao, codigoCategoria, Designacao_Da_Categoria)

            ' status is text compared with a Boolean, which relies on VB conversion. The call must
            ' return text that converts to True or False.
            If status = False Then
                'NAO EXISTE A TAL LINHA E O NOME É VALIDO
                legendaDesignacaoObrigacao.Text = ""
                textoDesignacao.ForeColor = Color.Black
                legendaDesignacaoObrigacao.Visible = False
                botaoGravar.Enabled = True
            Else
                'JA EXISTE A TAL LINHA
                legendaDesignacaoObrigacao.Text = "Esta categoria já existe"
                textoDesignacao.ForeColor = Color.Red
                legendaDesignacaoObrigacao.Visible = True
                botaoGravar.Enabled = False
            End If

        Else
            'A ESTRUTURA DO NOME É INVALIDO OU INEXISTENTE
            legendaDesignacaoObrigacao.Text = "O nome informado não é válido"
            textoDesignacao.ForeColor = Color.Red
            legendaDesignacaoObrigacao.Visible = True
            botaoGravar.Enabled = False
        End If

    End Sub

    Private Sub textoDesignacao_TextChanged(sender As System.Object, e As System.EventArgs) Handles textoDesignacao.TextChanged
        VALIDAR_FORMULARIO()
    End Sub

    ''' <summary>
    ''' Refuses the "SA" profile. The comparison is case-sensitive.
    ''' </summary>
    Private Sub botaoEditarPrivilegio_Click(sender As System.Object, e As System.EventArgs) Handles botaoEditarPrivilegio.Click
        'VERIFICA A LINHA SELECIONADA
        If Tabela.SelectedRows.Count = 1 Then

            Dim codigo As String = CStr(Tabela.SelectedRows.Item(0).Cells(1).Value)
            If codigo <> "SA" Then
                'ABRE OUTRA TABELA
                Dim FrmDireitos As New FrmDIreitosDaCategoria
                FrmDireitos.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
                FrmDireitos.rodapeCodigoCategoria.Text = codigo
                FrmDireitos.ShowDialog()
                FrmDireitos.Dispose()

            Else
                Dim mem(0) As String
                mem(0) = "Esta categoria é padrão, não pode ser alterada!"
                Dim mensagem_de_erro As String = String.Concat(mem)
                MessageBox.Show(mensagem_de_erro, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            'SE NAO SELECCIONOU NENHUM
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Opens the rights editor for any selected row, "SA" included. This is the only path on this
    ''' screen to the super-admin's rights.
    ''' </summary>
    Private Sub EditarPrivilégioDoSuperAdminToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EditarPrivilégioDoSuperAdminToolStripMenuItem.Click
        'VERIFICA A LINHA SELECIONADA
        If Tabela.SelectedRows.Count = 1 Then
            Dim codigo As String = CStr(Tabela.SelectedRows.Item(0).Cells(1).Value)
            Dim FrmDireitos As New FrmDIreitosDaCategoria
            FrmDireitos.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            FrmDireitos.rodapeCodigoCategoria.Text = codigo
            FrmDireitos.ShowDialog()
            FrmDireitos.Dispose()
        Else

            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
