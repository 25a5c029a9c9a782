' Drives a stock-count (inventory) session over a grid of the products assigned to one inventory
' code. On load, an existing code is read back and its products are listed. The code "NOVO"
' instead creates a new inventory record and hands it to FrtInventario. Per-row edits open
' FrmInventarioREAL for one item, and each edit is followed by CARREGAR_PRODUTOS, which refills
' the grid, recolours it and rewrites the total labels. Closing the inventory or leaving it reads
' those labels back, so a load must have run first.
Imports Torvalor.JalviZa

Public Class FrmCriarInventario

    ''' <summary>
    ''' Colours every row by its confirmed flag in column 4: confirmed rows get blue text in all
    ''' nine cells, and unconfirmed rows get red. It must run after the rows are added, because
    ''' Rows.Clear in CARREGAR_PRODUTOS discards the per-cell styles.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()


        Dim ESTILO_DE_FONTE As New DataGridViewCellStyle

        Dim TotalRegistos As Integer = tabelaProdutos.Rows.Count

        For Contador As Integer = 0 To TotalRegistos - 1

            Dim CORNOVA As Color = Color.Black

            ' Column 4 alone decides the colour; column 3 holds the current stock from the load,
            ' not a flag.
            Dim FOICONCLUIDO As Boolean = CBool(tabelaProdutos.Rows(Contador).Cells(3).Value)
            Dim EstadoConfirmado As Boolean = CBool(tabelaProdutos.Rows(Contador).Cells(4).Value)

            If EstadoConfirmado = True Then
                CORNOVA = Color.Blue
            Else
                CORNOVA = Color.Red
            End If

            tabelaProdutos.Rows(Contador).Cells(0).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(1).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(2).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(3).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(4).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(5).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(6).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(7).Style.ForeColor = CORNOVA
            tabelaProdutos.Rows(Contador).Cells(8).Style.ForeColor = CORNOVA

        Next

    End Sub
    ''' <summary>
    ''' Walks every grid row in order and opens the count dialog for each unconfirmed item.
    ''' Confirmed rows only raise a warning and advance. For example, five rows with two confirmed
    ''' and three dialogs of which two return OK report 5 processed, 2 updated and 3 not updated.
    ''' The grid is then reloaded so the labels read by CONCLUIR_O_INVENTARIO reflect the new
    ''' counts.
    ''' </summary>
    Private Sub EDITAR_TODOS()

        ' InventarioAberto is tested at the top of each iteration. If it is found False, the
        ' method leaves at once, with no summary and no reload.
        InventarioAberto = True

        Dim CodigoInventario As String = rodapeCodigoInventario.Text

        Dim TotalRegistos As Integer = tabelaProdutos.Rows.Count

        Dim Contador As Integer

        Dim TotalProcessados As Integer = 0

        Dim TotalActualizado As Integer = 0

        Dim TotalNaoActualizados As Integer = 0

        For Contador = 0 To TotalRegistos - 1

            If InventarioAberto = True Then

                TotalProcessados = TotalProcessados + 1

                Dim ID As String = tabelaProdutos.Rows(Contador).Cells(1).Value
                Dim NOMEPRODUTO As String = tabelaProdutos.Rows(Contador).Cells(2).Value
                Dim Qtd As Integer = CInt(tabelaProdutos.Rows(Contador).Cells(3).Value)
                Dim Confirmado As Boolean = CBool(tabelaProdutos.Rows(Contador).Cells(4).Value)

                Dim IDPRODUTO As String = tabelaProdutos.Rows(Contador).Cells(5).Value
                ' Column 6 is filled from EstoqueAnterior by CARREGAR_PRODUTOS.
                Dim QTDADICIONADA As Integer = tabelaProdutos.Rows(Contador).Cells(6).Value

                If Confirmado = False Then

                    ' Each unconfirmed row gets a fresh modal dialog, keyed by the inventory code,
                    ' product code (column 5) and item id (column 1), plus the data path and user
                    ' name.
                    Dim BICHO As New FrmInventarioREAL

                    BICHO.rodapeCodigoInventario.Text = rodapeCodigoInventario.Text
                    BICHO.rodapeCodigoProduto.Text = IDPRODUTO
                    BICHO.rodapeCaminho.Text = rodapeCaminho.Text
                    BICHO.rodapeCodigoItem.Text = ID
                    BICHO.rodapeUsername.Text = rodapeusername.Text
                    ' The dialog answers OK only when it saved a new count.
                    If BICHO.ShowDialog() = DialogResult.OK Then
                        TotalActualizado = TotalActualizado + 1
                    Else
                        TotalNaoActualizados = TotalNaoActualizados + 1
                    End If


                Else

                    ' Rows already confirmed count as not updated, so processed always equals
                    ' updated plus not updated.
                    TotalNaoActualizados = TotalNaoActualizados + 1

                    Dim MENSAGEM As String = NOMEPRODUTO + " Já foi actualizado" +
                    vbNewLine + "Avançando para o próximo..."

                    MessageBox.Show(MENSAGEM, "Renletec gestão/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If


            Else
                Exit Sub

            End If


        Next

        Dim NormalText As String = "==============================================" + vbNewLine
        Dim TotalText As String = "Total processados: " & TotalProcessados & vbNewLine
        Dim ConcluidosText As String = "Total Actualizados: " & TotalActualizado & vbNewLine
        Dim RestantesText As String = "Total não actualizados: " & TotalNaoActualizados & vbNewLine
        Dim RMText As String = "=============================================="

        Dim AvisoText As String = "O PROCESSO FOI CONCLUÍDO COM SUCESSO" + vbNewLine

        Dim TotalActualizacaoText As String = NormalText + AvisoText + TotalText + ConcluidosText + RestantesText + RMText

        MessageBox.Show(TotalActualizacaoText, "Renletec gestão/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Reloading rebuilds the rows from storage, so the grid and the legends show the state
        ' left by the dialogs.
        CARREGAR_PRODUTOS()


    End Sub
    ''' <summary>
    ''' Edits only the single selected row; with zero or several rows selected it just shows an
    ''' error. The grid is reloaded after the dialog closes, whatever the dialog returned.
    ''' </summary>
    Private Sub EDITAR()

        If tabelaProdutos.SelectedRows.Count = 1 Then

            Dim ID As String = tabelaProdutos.SelectedRows(0).Cells(1).Value
            Dim CODIGO As String = tabelaProdutos.SelectedRows(0).Cells(5).Value

            Dim BICHO As New FrmInventarioREAL


            BICHO.rodapeCodigoInventario.Text = rodapeCodigoInventario.Text
            BICHO.rodapeCodigoProduto.Text = CODIGO
            BICHO.rodapeCodigoItem.Text = ID
            BICHO.rodapeCaminho.Text = rodapeCaminho.Text
            BICHO.rodapeUsername.Text = rodapeusername.Text
            BICHO.ShowDialog()

            CARREGAR_PRODUTOS()

        Else

            Dim MENSAGEM As String = "Por favor seleccione um registo!"
            MessageBox.Show(MENSAGEM, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
    ''' <summary>
    ''' Does nothing while the code is "NOVO", because there is no stored inventory to list.
    ''' Otherwise it rebuilds the grid from the data layer. When the "show completed" box is
    ''' unchecked, confirmed items are left out of the grid.
    ''' </summary>
    Private Sub CARREGAR_PRODUTOS()

        Dim PDI As New ProdutosDoInventario(rodapeCaminho.Text)


        Dim CodigoInventario As String = rodapeCodigoInventario.Text

        If UCase(CodigoInventario) <> "NOVO" Then

            Dim ListaDeProcessamentoGERAL As New List(Of ProdutosDoInventario)

            ListaDeProcessamentoGERAL = PDI.LISTAR_PRODUTOS_DESTE_INVENTARIO(CodigoInventario)

            tabelaProdutos.Rows.Clear()

            Dim TOTAL_REGISTOS As Integer = 0
            Dim TOTAL_SELECCIONADOS As Integer = 0
            Dim TOTAL_INVENTARIADOS As Integer = 0
            Dim TOTAL_DESCREPANCIAS As Integer = 0


            ' The loop counters are gathered over every record returned, not only the rows shown,
            ' so hiding completed items does not change them.
            For Each REGISTO In ListaDeProcessamentoGERAL

                TOTAL_REGISTOS += 1

                ' Column 0 is filled with the same value 0 on every row.
                Dim NoRegisto As String = 0

                Dim IDPRODUTO As String = REGISTO.CodigoProduto
                Dim ID As String = REGISTO.CodigoItemDoInventario
                Dim NOMEPRODUTO As String = REGISTO.NomeProduto
                Dim QuantidadeActual As String = REGISTO.EstoqueActual
                Dim FOICONFIRMADO As Boolean = REGISTO.FoiConfirmado

                Dim QTDA As String = REGISTO.EstoqueAnterior
                Dim QTDAD As String = REGISTO.QuantidadeDescontada

                Dim QTDAC As String = REGISTO.EstoqueActual


                Dim MostrarConcluidos As Boolean = selectorMostrarConcluidos.Checked

                If FOICONFIRMADO = False Or MostrarConcluidos = True Then


                    ' Column layout used by the rest of the form: 0 placeholder, 1 item id, 2
                    ' name, 3 current stock, 4 confirmed, 5 product code, 6 previous stock, 7
                    ' quantity discounted, 8 current stock again.
                    tabelaProdutos.Rows.Add(NoRegisto, ID, NOMEPRODUTO, QuantidadeActual, FOICONFIRMADO, IDPRODUTO, QTDA, QTDAD, QTDAC)

                End If


                TOTAL_SELECCIONADOS = TOTAL_SELECCIONADOS + 1

                If FOICONFIRMADO = True Then

                    TOTAL_INVENTARIADOS = TOTAL_INVENTARIADOS + 1

                    ' Among confirmed items, one whose discounted quantity is zero adds to the
                    ' count shown in legendaTotalErros. CDbl throws if that value is not numeric
                    ' text.
                    If CDbl(QTDAD) = 0 Then
                        TOTAL_DESCREPANCIAS = TOTAL_DESCREPANCIAS + 1
                    End If

                End If

            Next

            '### PINTAR A TABELA
            PINTAR_TABELA_INSERCAO()

            '#### APAGAR A SELECA
            tabelaProdutos.ClearSelection()

            ' Apart from the error count, the legends come from fresh count queries rather than
            ' the loop. For example, 120 products in the system, 40 in this inventory and 25
            ' inventoried give 80 not selected and 15 not inventoried.
            Dim P_PARA_INVENTARIADO As New ProdutoParaInventario(rodapeCaminho.Text)

            Dim P_DO_INVENTARIO As New ProdutosDoInventario(rodapeCaminho.Text)

            Dim PRODUTOS_EXISTENTES As Integer = P_PARA_INVENTARIADO.QUANTOS_PRODUTOS_EXISTEM_NO_SISTEMA()
            Dim PRODUTOS_SELECCIONADOS As Integer = P_DO_INVENTARIO.QUANTOS_PRODUTOS_TEM_O_INVENTARIO(CodigoInventario)
            Dim PRODUTOS_INVENTARIADOS As Integer = P_DO_INVENTARIO.QUANTOS_PRODUTOS_FORAM_INVENTARIADOS(CodigoInventario)

            Dim VALOR_QUE_VAI_PARA_TOTAL_GERAL As Integer = PRODUTOS_EXISTENTES
            Dim VALOR_QUE_VAI_PARA_TOTAL_NAO_SELECCIONADOS As Integer = PRODUTOS_EXISTENTES - PRODUTOS_SELECCIONADOS
            Dim VALOR_QUE_VAI_PARA_TOTAL_NAO_INVENTARIADOS As Integer = PRODUTOS_SELECCIONADOS - PRODUTOS_INVENTARIADOS

            Dim VALOR_QUE_VAI_PARA_TOTAL_SELECCIONADOS As Integer = TOTAL_SELECCIONADOS
            Dim VALOR_QUE_VAI_PARA_TOTAL_PROCESSADOS As Integer = VALOR_QUE_VAI_PARA_TOTAL_GERAL - VALOR_QUE_VAI_PARA_TOTAL_SELECCIONADOS
            Dim VALOR_QUE_VAI_PARA_TOTAL_INVENTARIADOS As Integer = TOTAL_INVENTARIADOS
            Dim VALOR_QUE_VAI_PARA_TOTAL_SELECCIONADOS_MENOS_INVENTARIADOS As Integer = VALOR_QUE_VAI_PARA_TOTAL_SELECCIONADOS - VALOR_QUE_VAI_PARA_TOTAL_INVENTARIADOS

            legendaTotalGeral.Text = VALOR_QUE_VAI_PARA_TOTAL_GERAL
            legendaTotalSeleccionados.Text = PRODUTOS_SELECCIONADOS
            legendaTotalNaoSeleccionados.Text = VALOR_QUE_VAI_PARA_TOTAL_NAO_SELECCIONADOS
            legendaTotalInventariado.Text = PRODUTOS_INVENTARIADOS
            legendaTotalNaoInventariado.Text = VALOR_QUE_VAI_PARA_TOTAL_NAO_INVENTARIADOS
            legendaTotalErros.Text = TOTAL_DESCREPANCIAS


        End If

    End Sub
    ''' <summary>
    ''' The record returned by BUSCAR_UM_PROCESSAMENTO_SALARIAL23 is assigned but not read here. The
    ''' visible effect of this method is the product reload.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_DADOS_GERAIS(ByVal CodigoProcessamento50 As String)

        Dim ObjetoDeBusca As New Inventario(rodapeCaminho.Text)

        Dim ObjetoDeMostra As New Inventario(rodapeCaminho.Text)

        ObjetoDeMostra = ObjetoDeBusca.BUSCAR_UM_PROCESSAMENTO_SALARIAL23(CodigoProcessamento50, False)
        CARREGAR_PRODUTOS()


    End Sub

    ''' <summary>
    ''' Chooses between loading an existing inventory and creating one for "NOVO". In the creation
    ''' path, ADICIONAR_NOVO_PROCESSAMENTO replaces the footer code with the new one before
    ''' FrtInventario opens with model "02".
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()

        If UCase(rodapeCodigoInventario.Text) <> "NOVO" Then

            Dim CODIGO__PROCESSAMENTO As String = rodapeCodigoInventario.Text

            BUSCAR_E_ESCREVER_DADOS_GERAIS(CODIGO__PROCESSAMENTO)

        Else

            Dim VariavelDeSalvaRetorno As String = ADICIONAR_NOVO_PROCESSAMENTO()

            Dim CodigoInventarioModelo01 As String = VariavelDeSalvaRetorno

            Dim hfrtInventarioo As New FrtInventario

            hfrtInventarioo.rodapeCodigoInventario.Text = CodigoInventarioModelo01
            hfrtInventarioo.rodapeModelo.Text = "02"
            hfrtInventarioo.rodapeCaminho.Text = rodapeCaminho.Text
            hfrtInventarioo.rodapecaminhoLogo.Text = rodapecaminhoLogo.Text
            hfrtInventarioo.rodapeUsername.Text = rodapeusername.Text
            hfrtInventarioo.ShowDialog()
            ' Close does not leave the method, so the title lines below still run, using the newly
            ' assigned code.
            Me.Close()


        End If

        ' The window caption and Label10 both show the current inventory code in upper case.
        Dim TituloParaQuadro As String = "IVENTÁRIO DE STOCK Nº  " + UCase(rodapeCodigoInventario.Text)
        Me.Text = TituloParaQuadro
        Label10.Text = TituloParaQuadro

    End Sub
    ''' <summary>
    ''' Builds the title text as "Correcção de Stock (&lt;month name&gt;/&lt;year&gt;)". The year
    ''' arrives as an Integer and is converted to the String parameter implicitly.
    ''' </summary>
    Private Function CRIA_DESCRICAO(ByVal NomeAno50 As String, ByVal NomeMes50 As String) As String

        Dim DescricaoRetorno As String = "Correcção de Stock (" + NomeMes50 + "/" + NomeAno50 + ")"

        Return DescricaoRetorno

    End Function
    ''' <summary>
    ''' Stores a new inventory dated today, with state "Sem histórico", the current user and a title
    ''' from CRIA_DESCRICAO. The month name comes from Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO. The
    ''' code returned by ADICIONAR23 is written into the footer so later calls in this form target
    ''' the new record.
    ''' </summary>
    Private Function ADICIONAR_NOVO_PROCESSAMENTO() As String

        Dim CodigoInventarioActual As String = rodapeCodigoInventario.Text
        Dim DataDeHoje As Date = Now.Date
        Dim AnoActual As Integer = Now.Year
        Dim MesActual As Integer = Now.Month
        Dim UsernameDoUtilizador As String = rodapeusername.Text
        Dim NomeDoMes As String = Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(MesActual)
        Dim TituloDoProcessamento As String = CRIA_DESCRICAO(AnoActual, NomeDoMes)
        Dim TipoDePagamento As Double = 0
        Dim MesDoAno As Integer = 0
        Dim Estado As String = "Sem histórico"

        Dim ModuloInventario As New Inventario(rodapeCaminho.Text)
        Dim VariavelDeSalvaRetorno As String = ModuloInventario.ADICIONAR23(DataDeHoje, TituloDoProcessamento, Estado, UsernameDoUtilizador)

        rodapeCodigoInventario.Text = VariavelDeSalvaRetorno

        Return VariavelDeSalvaRetorno

    End Function
    Private Sub VER_FOLHA_DE_SALARIO()

    End Sub
    ''' <summary>
    ''' Marks the inventory confirmed by passing the selected and inventoried totals read from the
    ''' legends. CInt throws if CARREGAR_PRODUTOS has not filled them with numbers. On success,
    ''' FrtInventario opens with model "1" and this form closes.
    ''' </summary>
    Private Sub CONCLUIR_O_INVENTARIO()

        Dim CodigoInventario As String = rodapeCodigoInventario.Text
        Dim TotalSeleccionados As Integer = CInt(legendaTotalSeleccionados.Text)
        Dim TotalProcessados As Integer = CInt(legendaTotalInventariado.Text)

        Dim ModuloInventario As New Inventario(rodapeCaminho.Text)
        Dim Resposta As Boolean = ModuloInventario.ACTUALIZAR_CONFIRMANDO(CodigoInventario, TotalSeleccionados, TotalProcessados)

        If Resposta = True Then

            Dim hfrtInventarioo As New FrtInventario

            hfrtInventarioo.rodapeCodigoInventario.Text = CodigoInventario
            hfrtInventarioo.rodapeModelo.Text = "1"
            hfrtInventarioo.rodapeCaminho.Text = rodapeCaminho.Text
            hfrtInventarioo.rodapecaminhoLogo.Text = rodapecaminhoLogo.Text
            hfrtInventarioo.rodapeNomeCompletoUtilizador.Text = rodapeNomeCompletoUtilizador.Text
            hfrtInventarioo.ShowDialog()
            Me.Close()

        Else

            MessageBox.Show("Não foi possível confirmar a operação!", "Renletec Gestão/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
    ''' <summary>
    ''' Deletes the inventory through EXCLUIRDEFINITIVAMENTE. The form closes only when the deletion
    ''' reports success; otherwise the user is asked to try again.
    ''' </summary>
    Private Sub CANCELAR_PROCESSO()

        Dim CodigoInventario As String = rodapeCodigoInventario.Text

        Dim ModuloInventario As New Inventario(rodapeCaminho.Text)

        Dim Resposta As Boolean = ModuloInventario.EXCLUIRDEFINITIVAMENTE(CodigoInventario)

        If Resposta = True Then
            Me.Close()
        Else

            Dim _VALIDADEDESEGURANCA As Boolean = True

            If _VALIDADEDESEGURANCA = True Then

                Dim Aviso20 As String = "Não foi possível concluir esta acção!" + vbNewLine + "Tente novamente."
                MessageBox.Show(Aviso20, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                Me.Close()

            End If


        End If

    End Sub
    ''' <summary>
    ''' Needs a selected row, because SelectedRows(0) throws when the selection is empty. A non-zero
    ''' discounted quantity in column 7 makes CBool return True, which sets the button to "Adicionar
    ''' na folha" with image 0. Zero gives "Excluir da folha" with image 1.
    ''' </summary>
    Private Sub CONTROLAR_TEXTO_DOS_CAMPOS()

        Dim VALOR_DA_EXCLUSAO As String = tabelaProdutos.SelectedRows(0).Cells(7).Value.ToString

        If CBool(VALOR_DA_EXCLUSAO) Then

            botaoProcessarProduto2.Text = "Adicionar na folha"
            botaoProcessarProduto2.Image = ImageList1.Images(0)

        Else

            botaoProcessarProduto2.Text = "Excluir da folha"
            botaoProcessarProduto2.Image = ImageList1.Images(1)

        End If

    End Sub

    ''' <summary>
    ''' Everything the form shows is set up here, so the footer fields (code, path, user) must be
    ''' filled by the caller before Show.
    ''' </summary>
    Private Sub FrmCriarInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        BUSCAR_E_ESCREVER()

    End Sub
    ''' <summary>
    ''' EDITAR_TODOS must run first: its closing reload refreshes the legend totals that
    ''' CONCLUIR_O_INVENTARIO reads.
    ''' </summary>
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        EDITAR_TODOS()
        CONCLUIR_O_INVENTARIO()


    End Sub
    ''' <summary>
    ''' With an empty grid the form just closes. Otherwise, on Yes, only the selected and
    ''' inventoried totals are saved through ACTUALIZAR_SO_ESTATISTICA before closing, and its
    ''' result is not checked.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click


        If tabelaProdutos.Rows.Count > 0 Then


            Dim Question As String = "Tem certeza de que deseja sair sem salvas as alterações?"

            If MessageBox.Show(Question, "Renletec Gestão/Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                Dim CodigoInventario As String = rodapeCodigoInventario.Text
                Dim TotalSeleccionados As Integer = CInt(legendaTotalSeleccionados.Text)
                Dim TotalProcessados As Integer = CInt(legendaTotalInventariado.Text)

                Dim ModuloInventario As New Inventario(rodapeCaminho.Text)
                Dim Resposta As Boolean = ModuloInventario.ACTUALIZAR_SO_ESTATISTICA(CodigoInventario, TotalSeleccionados, TotalProcessados)

                Me.Close()


            End If


        Else
            Me.Close()
        End If

    End Sub
    Private Sub opcaoRecarregar_Click(sender As Object, e As EventArgs) Handles opcaoRecarregar.Click
        CARREGAR_PRODUTOS()
    End Sub
    Private Sub botaoProcessarProduto2_Click(sender As Object, e As EventArgs) Handles botaoProcessarProduto2.Click
        EDITAR()
    End Sub
    ''' <summary>
    ''' Same sequence as botaoNovo_Click: count every pending item, then confirm the whole
    ''' inventory.
    ''' </summary>
    Private Sub botaoProcessarTudo2_Click(sender As Object, e As EventArgs) Handles botaoProcessarTudo2.Click
        EDITAR_TODOS()
        CONCLUIR_O_INVENTARIO()

    End Sub
    ''' <summary>
    ''' Removes the selected item from this inventory by its item id in column 1. The grid is
    ''' reloaded whatever the outcome, so the list and legends follow the stored state.
    ''' </summary>
    Private Sub RemoverEsteItemDoInventárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoverEsteItemDoInventárioToolStripMenuItem.Click


        If tabelaProdutos.SelectedRows.Count = 1 Then

            Dim ID As String = tabelaProdutos.SelectedRows(0).Cells(1).Value

            Dim MeuPI As New ProdutosDoInventario(rodapeCaminho.Text)

            Dim Resposta As Boolean = MeuPI.EXECLUIR_ITENS(ID)

            If Resposta = True Then

                Dim MENSAGEM As String = "O Produto foi excluído do inventário!"
                MessageBox.Show(MENSAGEM, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CARREGAR_PRODUTOS()

            Else

                Dim MENSAGEM As String = "Não foi possível excluir este item da lista!"
                MessageBox.Show(MENSAGEM, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            CARREGAR_PRODUTOS()

        Else

            Dim MENSAGEM As String = "Por favor seleccione um registo!"
            MessageBox.Show(MENSAGEM, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If


    End Sub
    ''' <summary>
    ''' Toggling the filter goes through BUSCAR_E_ESCREVER, so an existing inventory is reread and
    ''' its grid rebuilt with the new filter.
    ''' </summary>
    Private Sub selectorMostrarConcluidos_CheckedChanged(sender As Object, e As EventArgs) Handles selectorMostrarConcluidos.CheckedChanged
        BUSCAR_E_ESCREVER()
    End Sub
    ''' <summary>
    ''' Double-clicking a cell first selects its row, so EDITAR finds exactly one selected row when
    ''' full-row selection is on.
    ''' </summary>
    Private Sub tabelaProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaProdutos.CellDoubleClick
        EDITAR()
    End Sub


End Class
