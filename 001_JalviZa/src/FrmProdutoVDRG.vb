' Drives a form for registering or editing a direct-sale product, filling its category, tax and
' exemption-reason lists from the database and then loading an existing product or setting
' defaults for a new one. Footer text boxes carry shared state between the steps: the connection
' string, the product code ("Novo" for a new product) and the codes resolved from each combo
' choice. Price fields are recomputed through ProdutoCadastro27 whenever purchase price, margin,
' sale price or discount change, with two selectors deciding whether margin or sale price is the
' input. Saving validates the controls, writes the common and particular product data, and can
' then create an initial stock lot before closing.
Imports Torvalor.ACCESS
Imports Torvalor.JalviZa
Imports Torvalor.EmpresaGERAL
Imports Torvalor.UniversalForms

Public Class FrmProdutoVDRG
    Private Sub LISTAR_MICRO_CATEGORIAS()

        ' Each list filler clears its combo before adding, so it can run again, as after adding a
        ' category, without duplicating items.
        Dim LibNege As New ProdutoMicroCategoria27(rodapeStringDeConexaoPrincipal.Text)
        comboMicroCategoria.Items.Clear()

        Dim Listagem As New List(Of String)
        Listagem = LibNege.LISTAR_NOME_DE_CATEGORIA

        For Each item As String In Listagem
            comboMicroCategoria.Items.Add(item)
        Next
    End Sub

    Private Sub LISTAR_TIPOS_DE_IMPOSTOS()

        comboImposto.Items.Clear()
        Dim Listagem As New List(Of String)

        ' Only active taxes are listed, so a stored product whose tax is no longer active shows a
        ' name that is not among the items.
        Listagem = Imposto27.LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS(rodapeStringDeConexaoPrincipal.Text)

        For Each item As String In Listagem
            comboImposto.Items.Add(item)
        Next
    End Sub

    Private Sub LISTAR_MOTIVO_DE_ISENCAO()
        'PRODUTO DE VENDA DIRECTA'
        ''''''''''''''''''''''''''''''''''''
        Dim LibNege As New MotivoDeIsencao27(rodapeStringDeConexaoPrincipal.Text)

        comboMotivoDeIsencao.Items.Clear()
        Dim Listagem As New List(Of String)
        Listagem = LibNege.LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO

        For Each item As String In Listagem
            comboMotivoDeIsencao.Items.Add(item)
        Next
    End Sub

#Region "ADICIONAR_PRODUTO"
    Private Sub ADICIONAR_ESTOQUE_INICIAL(ByVal Idproduto50 As String, ByVal QuantidadeIncial50 As Integer)
        ' The stock path takes its connection string from Navegacao, not from the footer box the
        ' rest of the form uses.
        Dim StDeconexao50 = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim LibNege As New CustosAdicionaisDoLote27(StDeconexao50)
        Dim IdLote As String
        'ESTOQUE INICIAL
        IdLote = LibNege.INICIALIZAR_ESTOQUE(Idproduto50, Navegacao.UsernameLogado, Navegacao.UsernameLogado)

        Dim BatchCode50 = IdLote
        Dim Idproduto As String = Idproduto50
        Dim IdArmazem52 As String = "0"
        Dim DataExpiracao As Date = textoDataExpiracao.Value
        Dim Dtafabrico As Date = textodataFabricacao.Value
        Dim Observacao As String = "Sem comentário"
        Dim Factornconversao As Integer = 1
        Dim Unidadedemedida As String = "Unidade"
        ' The unit is fixed to "Unidade" above, so the conversion factor stays 1 whichever way
        ' this comparison goes.
        Select Case Unidadedemedida
            Case "UN", "UNIDADE", "UNIDADES"
                Factornconversao = 1
        End Select


        'Aqui, buscamos informações adicionais
        'Informações sobre conversão de unidade e preço unitário'
        Dim QuantidadeInicial As Integer = QuantidadeIncial50 * Factornconversao

        Dim UnidadeRegistada As Double = textoPrecoCompra.Text
        ' Stock value is quantity times purchase price, e.g. 10 units at 250 gives 2500; the price
        ' text is converted to Double implicitly here.
        Dim ValorEmStock As Double = QuantidadeInicial * UnidadeRegistada
        Dim PrecoMedioPonderado As Double = 0
        Dim ValorDesalfandegado As Double = 0
        Dim CodigonConvertivel As String = "000000"
        Dim CodigoArmazemHistorico As Object = 0
        Dim MargemDeLucro As Double = 0

        'Informações em referência a compras  
        Dim V As String = LoteEstoque27.ACTUALIZAR_DADOS_DO_LOTE11(StDeconexao50, Idproduto, BatchCode50, UnidadeRegistada, Dtafabrico,
                                                 DataExpiracao, QuantidadeInicial, Observacao, IdArmazem52, ValorEmStock, PrecoMedioPonderado, ValorDesalfandegado, CodigonConvertivel, CodigoArmazemHistorico, MargemDeLucro)
        ' A failed stock update only shows a message; the product itself is already saved and the
        ' caller still closes the form.
        If V Then
        Else
            MessageBox.Show("O Stock não foi registado!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub GRAVAR_DADOS()
        'VALIDAR'
        ''''''''''''''''''''''''''''''''''''''''''
        Dim Vr As New ProdutoValidaFormulario()
        ' The validator receives the controls themselves rather than their values, and
        ' legendaValidacao is where it can show its messages; only the VAT rate is passed as text.
        Vr.CodigoDeBarras = textoCodigoDeBarras
        Vr.NomeProduto = textoDesignacao
        Vr.Categoria50 = comboMicroCategoria
        Vr.Imposto50 = comboImposto
        Vr.TipoIsencao50 = comboMotivoDeIsencao
        Vr.TaxaIVA50 = rodapeTaxaIVA.Text
        Vr.MetodoCusteio50 = comboMetordoCusteio
        Vr.PrecoCompra50 = textoPrecoCompra
        Vr.MargemDelucro50 = textoTaxaLucro
        Vr.TempoGarantia50 = textoTempoDeGarantia
        Vr.Precovenda50 = textoPrecoDeVenda
        Vr.DescontoProdmocao = textoDescontoDePromocao
        Vr.UnidadeDescontoProdmocao = comboUnidadeDesconto
        Vr.LegendaInfoValicao = legendaValidacao
        Dim V As Boolean = ProdutoValidaFormulario.VALIDAR_FORMULARIO(Vr)

        'GRAVAR'
        ''''''''''''''''''''''''''''''''''''''''''
        If V Then

            ' This is the footer code as loaded, "Novo" for a new product, and it is checked again
            ' after saving to decide on initial stock.
            Dim NovoCodigoProduto As String = rodapeCodigoProduto.Text

            Dim DadosComums As New ProdutoCadastro27
            DadosComums.TipoDeItem = "Produto"
            DadosComums.CodigoProduto = NovoCodigoProduto
            DadosComums.Designacao = textoDesignacao.Text
            DadosComums.Codigocategoria = rodapeCodigoCategoria.Text
            ' The gross sale price is taken as typed, before any discount or tax shown in the net
            ' price label.
            DadosComums.PrecoDeVendaBruto = textoPrecoDeVenda.Text  'COLOCAR SEMPRE OS DADOS NA VALOR SEM RETENCAO'
            DadosComums.CodigoDoImposto = rodapeCodigoImposto.Text
            DadosComums.CodigoMotivo = rodapeCodigoMotivoDeIsencao.Text
            DadosComums.CodigoTipoRetencao = rodapeCodigoRetencao.Text
            DadosComums.DescontoDePromocao = textoDescontoDePromocao.Text
            DadosComums.DescontoDePromocaoUnidade = comboUnidadeDesconto.Text
            DadosComums.TempoDeGarantia = textoTempoDeGarantia.Text

            DadosComums.CodigoUnidadeProduto = "0"
            DadosComums.CodigoModulo = "PS"
            ' The retention code is always stored as "Padrao", replacing the footer value assigned
            ' a few lines above.
            DadosComums.CodigoTipoRetencao = "Padrao"

            'PRODUTOS PARTICULAR'
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim Particular As New ProdutoParticular27
            ' The instance created above is replaced by the one the factory builds for this
            ' product code.
            Particular = ProdutoParticular27.Criar_Produto_Particular_para_PS(DadosComums.CodigoProduto)
            Particular.PrecoFixoDeCompra = CDbl(textoPrecoCompra.Text)
            Particular.TaxaDeLucro = textoTaxaLucro.Text
            Particular.CodigoDeBarras = textoCodigoDeBarras.Text
            ' .Date drops the time part so only the calendar day is stored.
            Particular.DataFabricacao = textodataFabricacao.Value.Date
            Particular.DataExpiracao = textoDataExpiracao.Value.Date
            Particular.MetodoCusteio = comboMetordoCusteio.Text

            'Códigos Comuns
            Dim Resultado As String
            ' The result is both the success flag and, when it is not "VAZIO", the product id
            ' passed to the initial stock step.
            Resultado = ProdutoCadastro27.GRAVAR_DADOS(rodapeStringDeConexaoPrincipal.Text, DadosComums, Particular)

            ' The comparison is case-insensitive, so "Vazio" and "VAZIO" both count as failure.
            If UCase(Resultado) <> "VAZIO" Then

                Dim Notificacao As String = "OS DADOS FORAM GRAVADOS COM SUCESSO!"
                MessageBox.Show(Notificacao, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                'CRIAR ESTOQUE INICIAL'
                'PREPARAR INFORMAÇÕES PARA GRAVAR EM ESTOQUE INICIAL'
                Dim QuandidadeEstoqueInicial As Integer = 0
                ' A blank or non-numeric quantity leaves zero, which skips the initial stock.
                If IsNumeric(textoQuantidadeInical.Text) Then
                    QuandidadeEstoqueInicial = CInt(textoQuantidadeInical.Text)
                End If

                ' Initial stock is created only for a new product with a positive quantity;
                ' editing an existing one never adds stock here.
                If UCase(rodapeCodigoProduto.Text) = "NOVO" And QuandidadeEstoqueInicial > 0 Then
                    ADICIONAR_ESTOQUE_INICIAL(Resultado, QuandidadeEstoqueInicial)
                End If

                Me.Close()

            Else

                Dim Notificacao As String = "FALHA AO GRAVAR OS DADOS"
                MessageBox.Show(Notificacao, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        End If

    End Sub

    Private Sub BUSCAR_EESCREVER_UM_PRODUTO()

        ' Both "Vazio" and "Novo" mean there is nothing to load, and the form is prepared for a
        ' new product instead.
        If (UCase(rodapeCodigoProduto.Text) <> "VAZIO") And (UCase(rodapeCodigoProduto.Text) <> "NOVO") Then

            Dim Ri As New Produto27

            Ri = Produto27.BUSCAR_UM_PRODUTO_POR_CODIGO(rodapeStringDeConexaoPrincipal.Text, rodapeCodigoProduto.Text)

            'ESCREVER'
            '''''''''''''''''''''''''''''
            textoCodigoDeBarras.Text = Ri.CodigoDeBarras
            textoDesignacao.Text = Ri.Designacao
            textoPrecoDeVenda.Text = Ri.PrecoDeVendaSemDesconto
            textoDescontoDePromocao.Text = Ri.DescontoDePromocao
            textoPrecoCompra.Text = Ri.PrecoFixoDeCompra
            textoTaxaLucro.Text = Ri.TaxaDeLucro
            textoTempoDeGarantia.Text = Ri.TempoDeGarantia

            comboUnidadeDesconto.Text = Ri.DescontoDePromocaoUnidade
            ' These combos were filled on load before this runs, so setting Text can match an
            ' existing item and raise the handlers that write the footer codes.
            comboImposto.Text = Ri.NomeImposto
            comboMotivoDeIsencao.Text = Ri.DesignacaoDoMotivo
            comboMetordoCusteio.Text = Ri.MetodoCusteio
            comboMicroCategoria.Text = Ri.NomeCategoria

            rodapeCodigoImposto.Text = Ri.CodigoDoImposto
            rodapeCodigoMotivoDeIsencao.Text = Ri.CodigoMotivo
            rodapeCodigoRetencao.Text = Ri.CodigoTipoRetencao
            rodapeCodigoCategoria.Text = Ri.Codigocategoria
            rodapeTaxaIVA.Text = Ri.TaxaDoImposto

            ' A taxed product needs no exemption reason, so the reason combo is hidden in favour
            ' of a label; a zero rate shows the combo. The tax combo handler applies the same
            ' rule.
            If Ri.TaxaDoImposto > 0 Then
                legendaSemMotivoDeIsencao.Visible = True
                comboMotivoDeIsencao.Visible = False
            Else
                legendaSemMotivoDeIsencao.Visible = False
                comboMotivoDeIsencao.Visible = True
            End If

        Else

            legendaSemMotivoDeIsencao.Visible = False
            comboMotivoDeIsencao.Visible = True
            ' The margin calculation reads all three price boxes, so a new product starts them at 0.
            textoPrecoCompra.Text = "0"
            textoPrecoDeVenda.Text = "0"
            textoTaxaLucro.Text = "0"
            textoDescontoDePromocao.Text = "0"
            comboUnidadeDesconto.Text = "AOA"

        End If

        ' Any message left by an earlier validation is cleared when the form is prepared.
        legendaValidacao.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the category registration screen that matches the configured number of category
    ''' levels, always modal and in new-record mode with the given connection string. Any exception,
    ''' including a non-numeric level in CDbl, is caught and nothing is shown.
    ''' </summary>
    Private Sub IR_PARA_REGISTO_DE_CATEGORIAS(ByVal St50 As String, ByVal Nivel50 As String)
        Try
            Dim SegundoPlano As Boolean = False

            ' Only levels 1, 2 and 3 have a screen; any other number shows the invalid-level
            ' message.
            If CDbl(Nivel50) = 1 Then
                Using Tela_ As New F02MicroCategoriaProdutoSoN1
                Tela_.rodapeCodigoMicroCategoria.Text = "Novo"
                Tela_.rodapeStringDeConexao.Text = St50
                Tela_.rodapeEstamosEmTeste.Text = SegundoPlano
                Tela_.ShowDialog()
                End Using
            ElseIf CDbl(Nivel50) = 2 Then
                Using Tela_ As New F02MicroCategoriaProdutoSoN2
                Tela_.rodapeCodigoMicroCategoria.Text = "Novo"
                Tela_.rodapeStringDeConexao.Text = St50
                Tela_.rodapeEstamosEmTeste.Text = SegundoPlano
                Tela_.ShowDialog()
                End Using
            ElseIf CDbl(Nivel50) = 3 Then
                Using Tela_ As New F02MicroCategoriaN3
                Tela_.rodapeCodigoMicroCategoria.Text = "Novo"
                Tela_.rodapeStringDeConexao.Text = St50
                Tela_.rodapeEstamosEmTeste.Text = SegundoPlano
                Tela_.ShowDialog()
                End Using
            Else
                MessageBox.Show("Nível de categoria inválido!")
            End If


        Catch ex As Exception

        End Try


    End Sub

    Private Sub IR_PARA_ADICIONAR_CATEGORIA()

        Dim ConexaoCMD As String = rodapeStringDeConexaoPrincipal.Text

        ' The level count comes from a stored integer preference and is passed on as text.
        Dim Nivel50 = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(ConexaoCMD, "VENDA_NiveisDeCategorias")
        ' A "Vazio" placeholder is stored first, so after the screen closes the code can tell
        ' whether a new category name was saved in its place.
        Dim Guardar = Salvar.SALVAR_DADOS_DO_MOMENTO(ConexaoCMD, "Vazio", "Vazio")
        If Guardar Then
            IR_PARA_REGISTO_DE_CATEGORIAS(ConexaoCMD, CStr(Nivel50))
            ' The list is reloaded before selecting, so the newly added name is among the items
            ' when Text is set.
            LISTAR_MICRO_CATEGORIAS()

            'SELECCIONAR NOVO ITEM ADICIONADO'
            Dim ItemSalvo = Buscar.BUSCAR_NOME_DO_MOMENTO(ConexaoCMD)
            ' If the placeholder is still there, no category was added and the current selection
            ' is kept.
            If UCase(ItemSalvo) <> "VAZIO" Then
                comboMicroCategoria.Text = ItemSalvo
            End If
        Else
            Dim LinhaUm = "Lamentamos, mas não é possível usar este atalho"
            Dim LinhaDois = "Pode regista categorias, no menu Categorias de Produtos!"
            Dim Mensagem = LinhaUm & vbCrLf & LinhaDois & vbCrLf
            MessageBox.Show(Mensagem, "JALNEVAN/Notificação para o programador", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region


    '_______________________________________________________________________________________________________________________________________
    Private Sub FrmProdutoVDRG_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The lists must be filled before the product is written, so that the combo texts set in
        ' BUSCAR_EESCREVER_UM_PRODUTO find their items.
        LISTAR_MOTIVO_DE_ISENCAO()
        LISTAR_TIPOS_DE_IMPOSTOS()
        LISTAR_MICRO_CATEGORIAS()

        BUSCAR_EESCREVER_UM_PRODUTO()
    End Sub

    Private Sub comboImposto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboImposto.SelectedIndexChanged
        ' The call writes the tax code, rate and net price into the given controls and returns the
        ' rate that decides whether an exemption reason is needed.
        Dim TaxaIVA = Imposto27.BUSCAR_E_ESCREVER_CODIGO_IMPOSTO(rodapeStringDeConexaoPrincipal.Text, comboImposto, rodapeCodigoImposto, rodapeTaxaIVA, legendaTaxaImposto, textoPrecoDeVenda, legendaPrecoLiquido, textoDescontoDePromocao, comboUnidadeDesconto)
        If TaxaIVA > 0 Then
            legendaSemMotivoDeIsencao.Visible = True
            comboMotivoDeIsencao.Visible = False
            ' With a positive rate the motive code is set to "IVA" directly, since the reason
            ' combo is hidden.
            rodapeCodigoMotivoDeIsencao.Text = "IVA"
        Else
            legendaSemMotivoDeIsencao.Visible = False
            comboMotivoDeIsencao.Visible = True
        End If

        ' Clearing the reason selection on every tax change raises the reason handler with index
        ' -1, which is why that handler ignores the error for an empty selection.
        comboMotivoDeIsencao.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Handles the save button: validation and saving both happen in GRAVAR_DADOS.
    ''' </summary>
    Private Sub botaoAdicionar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR_DADOS()
    End Sub

    Private Sub comboMicroCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMicroCategoria.SelectedIndexChanged
        ProdutoMicroCategoria27.BUSCAR_E_ESCREVER_CODIGO_CATEGORIA(rodapeStringDeConexaoPrincipal.Text, comboMicroCategoria, rodapeCodigoCategoria)
    End Sub

    ''' <summary>
    ''' Closes without saving; nothing typed on the form is kept.
    ''' </summary>
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        Me.Close()
    End Sub

    Private Sub comboUnidadeDesconto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUnidadeDesconto.SelectedIndexChanged
        ' Changing the discount unit switches to margin-entry mode, which through its
        ' CheckedChanged handler enables the margin box and locks the sale price, before margin
        ' and net price are recomputed.
        selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro27.CALCULAR_TAXA_DE_LUCRO(rodapeStringDeConexaoPrincipal.Text, textoPrecoCompra, textoPrecoDeVenda, textoTaxaLucro, selectorConhecoPreco, selectorConhecoTaxa)
        Catch ex As Exception

        End Try

        ProdutoCadastro27.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text, textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA, legendaPrecoLiquido)
    End Sub


    ''' <summary>
    ''' In this mode the margin is the input and the sale price is derived from it.
    ''' </summary>
    Private Sub selectorConhecoTaxa_CheckedChanged(sender As Object, e As EventArgs) Handles selectorConhecoTaxa.CheckedChanged
        textoTaxaLucro.Enabled = True
        textoPrecoDeVenda.Enabled = False
    End Sub

    ''' <summary>
    ''' In this mode the sale price is the input and the margin is derived from it.
    ''' </summary>
    Private Sub selectorConhecoPreco_CheckedChanged(sender As Object, e As EventArgs) Handles selectorConhecoPreco.CheckedChanged
        textoTaxaLucro.Enabled = False
        textoPrecoDeVenda.Enabled = True
    End Sub

    Private Sub textoPrecoCompra_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoCompra.TextChanged
        ' A new purchase price forces margin-entry mode, so the sale price is recomputed from the
        ' current margin rather than the margin from the old price.
        selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro27.CALCULAR_TAXA_DE_LUCRO(rodapeStringDeConexaoPrincipal.Text, textoPrecoCompra, textoPrecoDeVenda, textoTaxaLucro, selectorConhecoPreco, selectorConhecoTaxa)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub textoTaxaLucro_TextChanged(sender As Object, e As EventArgs) Handles textoTaxaLucro.TextChanged
        ' While the sale price is the input, changes to the margin box are not treated as user
        ' input, so the mode is not switched back to margin entry.
        If selectorConhecoPreco.Checked = True Then Exit Sub
        selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro27.CALCULAR_TAXA_DE_LUCRO(rodapeStringDeConexaoPrincipal.Text, textoPrecoCompra, textoPrecoDeVenda, textoTaxaLucro, selectorConhecoPreco, selectorConhecoTaxa)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub textoDescontoDePromocao_TextChanged(sender As Object, e As EventArgs) Handles textoDescontoDePromocao.TextChanged
        ' A discount change forces margin-entry mode, then recomputes the margin and the net price
        ' after discount and VAT.
        selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro27.CALCULAR_TAXA_DE_LUCRO(rodapeStringDeConexaoPrincipal.Text, textoPrecoCompra, textoPrecoDeVenda, textoTaxaLucro, selectorConhecoPreco, selectorConhecoTaxa)
        Catch ex As Exception

        End Try
        ProdutoCadastro27.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text, textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA, legendaPrecoLiquido)
    End Sub

    Private Sub botaoAddcategoria_Click(sender As Object, e As EventArgs) Handles botaoAddcategoria.Click
        IR_PARA_ADICIONAR_CATEGORIA()
    End Sub

    ''' <summary>
    ''' A sale price change recomputes both margin and net price without forcing either mode; the
    ''' catch covers both calls.
    ''' </summary>
    Private Sub textoPrecoDeVenda_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoDeVenda.TextChanged
        Try
            ProdutoCadastro27.CALCULAR_TAXA_DE_LUCRO(rodapeStringDeConexaoPrincipal.Text, textoPrecoCompra, textoPrecoDeVenda, textoTaxaLucro, selectorConhecoPreco, selectorConhecoTaxa)
            ProdutoCadastro27.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text, textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA, legendaPrecoLiquido)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub comboMotivoDeIsencao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMotivoDeIsencao.SelectedIndexChanged
        Try
            ' Writes the selected reason's code to the footer; the error of having nothing
            ' selected is ignored, any other clears the footer and is shown.
            MotivoDeIsencao27.BUSCAR_E_ESCREVER_CODIGO_MOTIVO(rodapeStringDeConexaoPrincipal.Text, comboMotivoDeIsencao, rodapeCodigoMotivoDeIsencao)
        Catch ex As Exception
            If comboMotivoDeIsencao.SelectedIndex <> -1 Then
                rodapeCodigoMotivoDeIsencao.Text = String.Empty
                MessageBox.Show("FALHA AO BUSCAR O MOTIVO DE ISENÇÃO: " & ex.Message, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
End Class
