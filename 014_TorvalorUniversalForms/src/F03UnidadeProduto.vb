''' <summary>
''' Lets the user list, filter, add, edit and delete product units in a grid backed by the
''' UnidadeProduto data calls, with a top panel for entering a unit. The hidden footer label
''' rodapeCodigoCategoria carries the mode between steps: IR_PARA_ADICIONAR sets it to "Novo",
''' BUSCAR_E_ESCREVER_UMA_CATEGORIA sets it to an existing code, and CADASTRAR_OU_ACTUALIZAR reads
''' it to choose between ADICIONAR and ACTUALIZAR. Every data call takes its connection string from
''' the footer label rodapeStringDeConexao. Each grid load clears the rows, adds one row per unit,
''' and then repaints the rows by their state column, so both loaders must keep the same column
''' layout.
''' </summary>
Public Class F03UnidadeProduto
    ''' <summary>
    ''' Goes through every grid row and sets the text colour of columns 0 to 5 from the state in
    ''' column 6. Columns 6 and 7 keep their own style.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim estilo As New DataGridViewCellStyle()
        For CONTADOR As Integer = 0 To Tabela.Rows.Count - 1
            Dim INDICE_COLUNA_ESTADO As Integer = 6
            Dim cor As Drawing.Color = Color.Black
            Dim VALOR As String = Tabela.Rows(CONTADOR).Cells(INDICE_COLUNA_ESTADO).Value


            ' Only the exact text "Excluído" turns a row red; any other value, including an empty
            ' cell, leaves it black. Both loaders write "Normal" into this column, so rows they
            ' add are painted black.
            If VALOR <> "Excluído" Then
                cor = Color.Black
            Else
                cor = Color.Red
            End If


            Tabela.Rows(CONTADOR).Cells(0).Style.ForeColor = cor
            Tabela.Rows(CONTADOR).Cells(1).Style.ForeColor = cor
            Tabela.Rows(CONTADOR).Cells(2).Style.ForeColor = cor
            Tabela.Rows(CONTADOR).Cells(3).Style.ForeColor = cor
            Tabela.Rows(CONTADOR).Cells(4).Style.ForeColor = cor
            Tabela.Rows(CONTADOR).Cells(5).Style.ForeColor = cor
        Next

    End Sub

    ''' <summary>
    ''' Switches the entry panel into edit mode. It fetches the unit by code, writes the code into
    ''' the footer label and copies the designation and abbreviation into the text boxes, so a later
    ''' save goes through ACTUALIZAR with that code.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA(ByVal Codigo50 As String)

        ' "Novo" as the requested code marks add mode. No record is fetched then, so the cleared
        ' fields stay empty.
        If Codigo50 <> "Novo" Then

            Dim Objecto As New UnidadeProduto: Objecto = UnidadeProduto.BUSCAR_UMA_UNIDADE(rodapeStringDeConexao.Text, Codigo50)
            rodapeCodigoCategoria.Text = Objecto.Codigo_Unidade

            textoDesignacao.Text = Objecto.Designacao
            textoAbreviatura.Text = Objecto.Abreviatura

            panelTopo.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the grid from the full unit list, numbering rows 1, 2, 3 and so on through the
    ''' converter with length 2.
    ''' </summary>
    Private Sub CARREGAR_TABELA_GERAL()
        Dim Resultado As New List(Of UnidadeProduto)
        Resultado = UnidadeProduto.Listar_Todas_Categorias(Me.rodapeStringDeConexao.Text)

        Tabela.Rows.Clear()

        Dim Contador As Integer = 0
        Dim Total_Facturado As Double = 0

        For Each Objecto As UnidadeProduto In Resultado
            Contador = Contador + 1
            Dim VALOR_CONTADOR As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contador, 2)
            Dim ID_REGISTO As String = Objecto.Codigo_Unidade
            Dim DESIGNACAO_CATEGORIA As String = Objecto.Designacao
            Dim ABREVIATURA As String = Objecto.Abreviatura
            Dim ESTADO_DE_USO As String = "Normal"
            ' Issues one extra count query per unit, so a list of 20 units costs 21 database
            ' calls. The count goes into column 7, and the delete check reads it from there.
            Dim TOTAL_DE_PRODUTOS_LIGADOS_NAO_USADO As Integer = UnidadeProduto.QUANTOS_PRODUTOS_TEM_ESTA_UNIDADE_A_GROSSO(Me.rodapeStringDeConexao.Text, ID_REGISTO)

            ' Column order here is the contract for the rest of the form: 0 row number, 1 code, 2
            ' designation, 3 abbreviation, 4 edit image, 5 delete image, 6 state, 7 linked product
            ' count.
            Tabela.Rows.Add(VALOR_CONTADOR, ID_REGISTO, DESIGNACAO_CATEGORIA, ABREVIATURA, Me.ImageList1.Images(0), Me.ImageList1.Images(1), ESTADO_DE_USO, TOTAL_DE_PRODUTOS_LIGADOS_NAO_USADO)

        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    ''' <summary>
    ''' Builds the same rows as CARREGAR_TABELA_GERAL, but from the approximate-name search on the
    ''' filter box text. It runs on every keystroke in textoFiltro.
    ''' </summary>
    Private Sub CARREGAR_TABELA_POR_NOME()
        Dim Resultado As New List(Of UnidadeProduto)
        Resultado = UnidadeProduto.Listar_Todas_Categorias_Por_Nome_Aproximado(Me.rodapeStringDeConexao.Text, Me.textoFiltro.Text)

        Tabela.Rows.Clear()

        Dim Contador As Integer = 0
        Dim Total_Facturado As Double = 0

        For Each Objecto As UnidadeProduto In Resultado
            Contador = Contador + 1
            Dim VALOR_CONTADOR As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contador, 2)


            Dim ID_REGISTO As String = Objecto.Codigo_Unidade
            Dim DESIGNACAO_CATEGORIA As String = Objecto.Designacao
            Dim ABREVIATURA As String = Objecto.Abreviatura
            Dim ESTADO_DE_USO As String = "Normal"
            Dim TOTAL_DE_PRODUTOS_LIGADOS_NAO_USADO As Integer = UnidadeProduto.QUANTOS_PRODUTOS_TEM_ESTA_UNIDADE_A_GROSSO(Me.rodapeStringDeConexao.Text, ID_REGISTO)

            Tabela.Rows.Add(VALOR_CONTADOR, ID_REGISTO, DESIGNACAO_CATEGORIA, ABREVIATURA, Me.ImageList1.Images(0), Me.ImageList1.Images(1), ESTADO_DE_USO, TOTAL_DE_PRODUTOS_LIGADOS_NAO_USADO)

        Next
        Tabela.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub F_Categorias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Temp As String = Me.rodapeEstamosEmTeste.Text
        ' The footer label's text is converted to Boolean, so it has to hold text such as "True"
        ' or "False", or the assignment fails when the form loads.
        Me.RODAPE.Visible = Temp

        CARREGAR_TABELA_GERAL()
    End Sub

    ''' <summary>
    ''' Acts on the first selected cell, not on the click event's arguments. It relies on the click
    ''' having already selected the cell in columns 4 (edit) or 5 (delete); clicks in any other
    ''' column do nothing.
    ''' </summary>
    Private Sub EDITAR_ou_excluir()
        Dim Indice_LINHA As Integer = Me.Tabela.SelectedCells.Item(0).RowIndex
        Dim INDICE_COLUNA_EDITAR As Integer = 4
        Dim INDICE_COLUNA_EXCLUIR As Integer = 5
        Dim Coluna_Clicada As Integer = Me.Tabela.SelectedCells.Item(0).ColumnIndex

        If Coluna_Clicada = INDICE_COLUNA_EDITAR Then
            Dim Designacao_CategoriaA_Editar As String
            Dim ID_Categoria As String = Me.Tabela.Rows(Indice_LINHA).Cells(1).Value.ToString
            Dim ABREVIATURA_CATEGORIA_A_EDITAR As String = Me.Tabela.Rows(Indice_LINHA).Cells(2).Value.ToString

            Dim VERIFICAR_CONDICAO_UN, VERIFICAR_CONDICAO_UNIDADE, VERIFICAR_CONDICAO_UNIDADES, VERIFICAR_CONDICAO_CODIGO As Boolean
            ' The text checked against UN, UNIDADE and UNIDADES is taken from column 2. The code
            ' is also checked against "0". A match on any of these blocks editing. For example, a
            ' row whose column 2 reads "un" is refused because UCase makes it "UN".
            VERIFICAR_CONDICAO_UN = UCase(ABREVIATURA_CATEGORIA_A_EDITAR) <> "UN"
            VERIFICAR_CONDICAO_UNIDADE = UCase(ABREVIATURA_CATEGORIA_A_EDITAR) <> "UNIDADE"
            VERIFICAR_CONDICAO_UNIDADES = UCase(ABREVIATURA_CATEGORIA_A_EDITAR) <> "UNIDADES"
            VERIFICAR_CONDICAO_CODIGO = ID_Categoria <> "0"
            If VERIFICAR_CONDICAO_UN And VERIFICAR_CONDICAO_UNIDADE And VERIFICAR_CONDICAO_UNIDADES And VERIFICAR_CONDICAO_CODIGO Then
                Designacao_CategoriaA_Editar = Me.Tabela.Rows(Indice_LINHA).Cells(5).Value.ToString
                BUSCAR_E_ESCREVER_UMA_CATEGORIA(ID_Categoria)

                ' Reloads the grid after filling the edit panel, which also clears the current
                ' selection.
                CARREGAR_TABELA_GERAL()
            Else
                Dim CAIXA, mensagem As String
                CAIXA = "Esta é a unidade padrã." & vbCrLf & ""
                mensagem = "Ela não pode ser alterada."

                MessageBox.Show(CAIXA & mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        ElseIf Coluna_Clicada = INDICE_COLUNA_EXCLUIR Then
            Dim TOTAL_DE_LIGACOES As String
            ' The count from column 7 is held as a String and compared with 0 through Visual
            ' Basic's implicit numeric conversion. Deletion goes ahead only when the count is zero
            ' or less.
            TOTAL_DE_LIGACOES = Me.Tabela.Rows(Indice_LINHA).Cells(7).Value

            If TOTAL_DE_LIGACOES <= 0 Then
                Dim IdCategoria As String = Me.Tabela.Rows(Indice_LINHA).Cells(1).Value.ToString
                Dim resposta As Boolean
                ' Deletion needs an explicit Yes. Choosing No does nothing and leaves the grid as
                ' it is.
                If MessageBox.Show("Tem certeza de que deseja excluir esta unidade?", "Confirmação de eliminação", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                    resposta = UnidadeProduto.EXCLUIR(Me.rodapeStringDeConexao.Text, IdCategoria)
                    If resposta Then
                        Dim CAIXA As String = "A unidade foi excluída com sucesso!"
                        MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CARREGAR_TABELA_GERAL()
                    Else
                        Dim CAIXA As String = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                Dim msg, msg2 As String
                msg = "Esta unidade possui (" & TOTAL_DE_LIGACOES & ") produto (s) ligado (s) à ela!"
                msg2 = "Portanto, não pode ser excluída. Ou remova primeito o (s) produto (s) desta categoria."
                Dim CAIXA As String = msg & vbCrLf & msg2
                MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        End If
    End Sub

    Private Sub textoFiltro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles textoFiltro.TextChanged
        CARREGAR_TABELA_POR_NOME()
    End Sub

    Private Sub Tabela_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabela.CellClick
        ' Clicks on the header row give RowIndex -1 and are ignored, so no edit or delete runs for
        ' them.
        If e.RowIndex < 0 Then Return
        EDITAR_ou_excluir()
    End Sub

    Private Sub botaoAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoAdd.Click
        IR_PARA_ADICIONAR()
    End Sub

    ''' <summary>
    ''' Opens the panel in add mode. The "Novo" marker in the footer label makes the next save call
    ''' ADICIONAR instead of ACTUALIZAR.
    ''' </summary>
    Private Sub IR_PARA_ADICIONAR()
        panelTopo.Visible = True

        textoDesignacao.Text = ""
        textoAbreviatura.Text = ""

        rodapeCodigoCategoria.Text = "Novo"
    End Sub


    Private Sub BunifuThinButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BunifuThinButton22.Click
        Me.Close()
    End Sub

    Private Sub CADASTRAR_OU_ACTUALIZAR()
        ' Only an empty designation or one made of a single space is rejected; two or more spaces
        ' pass. The abbreviation is not checked.
        If textoDesignacao.Text <> "" And textoDesignacao.Text <> " " Then

            Dim Designacao_Cat As String = Me.textoDesignacao.Text
            Dim Abrev As String = Me.textoAbreviatura.Text
            ' Every save sends the fixed comment "Sem comentário", so any comment already stored
            ' for the unit is overwritten on update.
            Dim Comentar_Cat As String = "Sem comentário"

            If rodapeCodigoCategoria.Text = "Novo" Then

                Dim RESULTADO As Boolean = UnidadeProduto.ADICIONAR(rodapeStringDeConexao.Text, Designacao_Cat, Comentar_Cat, Abrev)
                If RESULTADO Then
                    Dim CAIXA As String = "UNIDADE ADICIONADA COM SUCESSO!"
                    MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    CARREGAR_TABELA_GERAL()
                    ' The panel closes only after a successful save. On failure it stays open with
                    ' the typed values, so the user can try again.
                    panelTopo.Visible = False
                Else
                    Dim CAIXA As String = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                    MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else

                Dim RESULTADO As Boolean = UnidadeProduto.ACTUALIZAR(rodapeStringDeConexao.Text, rodapeCodigoCategoria.Text, Designacao_Cat, Comentar_Cat, Abrev)
                If RESULTADO Then
                    Dim CAIXA As String = "(1) UNIDADE FOI ACTUALIZADA COM SUCESSO!"
                    MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    CARREGAR_TABELA_GERAL()
                    panelTopo.Visible = False
                Else
                    Dim CAIXA As String = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                    MessageBox.Show(CAIXA, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

        Else
            MessageBox.Show("Por favor, informe o nome da unidade!", "Validação de formulários", MessageBoxButtons.OK, MessageBoxIcon.Error)
            textoDesignacao.Focus()
        End If
    End Sub

    Private Sub BunifuThinButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BunifuThinButton21.Click
        CADASTRAR_OU_ACTUALIZAR()
    End Sub

    Private Sub textoAbreviatura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textoAbreviatura.KeyPress
        ' Pressing Enter in the abbreviation box saves in the same way as the save button.
        If e.KeyChar = ChrW(Keys.Return) Then
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub

    Private Sub opcaoAddNova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opcaoAddNova.Click
        IR_PARA_ADICIONAR()
    End Sub
End Class
