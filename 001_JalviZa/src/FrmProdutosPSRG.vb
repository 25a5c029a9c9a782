''' <summary>
''' Registers a new service item or edits an existing one, reading and writing the database through
''' the connection string held in rodapeStringDeConexaoPrincipal. On load the tax, withholding,
''' exemption and category combos are filled before BUSCAR_EESCREVER_UM_PRODUTO runs, so the lists
''' are already populated when the loaded product's names are assigned to the combos. Each combo's
''' SelectedIndexChanged handler writes the matching code into a rodape control, and GRAVAR_DADOS
''' later reads those codes, not the combo texts, into a ProdutoCadastro27. Changes to price,
''' discount or discount unit recompute the net price label through one shared calculation call.
''' </summary>
Public Class FrmProdutosPSRG

    ''' <summary>
    ''' Clears the combo before adding, so calling it again after a category is registered rebuilds
    ''' the list without duplicating entries.
    ''' </summary>
    Private Sub LISTAR_MICRO_CATEGORIAS()
        Dim objMICRO As New ProdutoMicroCategoria27(rodapeStringDeConexaoPrincipal.Text)
        comboMicroCategoria.Items.Clear()
        Dim Lista_Micro_Categorias As New List(Of String)
        ' The empty list created above is replaced by the one the category object returns; only
        ' its names reach the combo.
        Lista_Micro_Categorias = objMICRO.LISTAR_NOME_DE_CATEGORIA()
        For Each M In Lista_Micro_Categorias
            comboMicroCategoria.Items.Add(M)
        Next
    End Sub

    Private Sub LISTAR_TIPOS_DE_IMPOSTOS()
        comboImposto.Items.Clear()
        Dim Lista_Impostos_Activos As New List(Of String)
        ' Only active taxes are listed, so a loaded product whose tax is not active will not
        ' appear among the combo items.
        Lista_Impostos_Activos = Imposto27.LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS(rodapeStringDeConexaoPrincipal.Text)
        For Each I In Lista_Impostos_Activos
            comboImposto.Items.Add(I)
        Next

    End Sub
    Private Sub LISTAR_TIPOS_DE_RETENÇOES()
        comboRetencaoNaFonte.Items.Clear()
        Dim Lista_De_Retencoes As New List(Of String)
        Lista_De_Retencoes = RetencaoNaFonte27.LISTAR_NOMES_TODAS_FUNCOES(rodapeStringDeConexaoPrincipal.Text, False)
        For Each R In Lista_De_Retencoes
            comboRetencaoNaFonte.Items.Add(R)
        Next
    End Sub
    Private Sub LISTAR_MOTIVO_DE_ISENCAO()
        Dim Objeto As New MotivoDeIsencao27(rodapeStringDeConexaoPrincipal.Text)
        comboMotivoDeIsencao.Items.Clear()
        Dim Lista_Motivos_De_Isencao As New List(Of String)
        ' The full descriptions shown here are the text that
        ' comboMotivoDeIsencao_SelectedIndexChanged later turns back into a code.
        Lista_Motivos_De_Isencao = Objeto.LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO()
        For Each Motivo In Lista_Motivos_De_Isencao
            comboMotivoDeIsencao.Items.Add(Motivo)
        Next

    End Sub
    ''' <summary>
    ''' Validates the form, maps it to a product, saves it, and closes the form only when the save
    ''' succeeds; on a failed validation nothing is saved and the form stays open.
    ''' </summary>
    Private Sub GRAVAR_DADOS()
        'PRIMEIRO VALIDAMOS OS DADOS'
        Dim Dados_a_Validar As New ServicoValidaFormulario
        ' The validator receives the controls themselves, including the validation label; only the
        ' IVA rate is passed as plain text.
        Dados_a_Validar.NomeServico = textoDesignacao
        Dados_a_Validar.Categoria50 = comboMicroCategoria
        Dados_a_Validar.Imposto50 = comboImposto
        Dados_a_Validar.TipoIsencao50 = comboMotivoDeIsencao
        Dados_a_Validar.TaxaIVA50 = rodapeTaxaIVA.Text
        Dados_a_Validar.Tiporetencao50 = comboRetencaoNaFonte
        Dados_a_Validar.TempoGarantia50 = textoTempoDeGarantia
        Dados_a_Validar.Precovenda50 = textoPrecoDeVenda
        Dados_a_Validar.DescontoProdmocao = textoDescontoDePromocao
        Dados_a_Validar.UnidadeDescontoProdmocao = comboUnidadeDesconto
        Dados_a_Validar.LegendaInfoValicao = legendaValidacao

        Dim DadosValidos As Boolean = ServicoValidaFormulario.VALIDAR_FORMULARIO(Dados_a_Validar)
        'SE OS DADOS FOREM VALIDOS'
        If DadosValidos = True Then
            'TRANSFERIR OS VALORES DO FORMULARIO PARA O OBJECTO PRODUTO'
            Dim Produto As New ProdutoCadastro27

            ' Item type, unit code "0" and module "PS" are fixed, so every record saved from this
            ' form is a service with no product unit.
            Produto.TipoDeItem = "Servico"
            ' The codes below come from the rodape controls filled by the combo handlers or by
            ' BUSCAR_EESCREVER_UM_PRODUTO, so they reflect the last selection or the loaded
            ' product.
            Produto.CodigoProduto = rodapeCodigoProduto.Text
            Produto.Designacao = textoDesignacao.Text
            Produto.Codigocategoria = rodapeCodigoCategoria.Text
            Produto.PrecoDeVendaBruto = textoPrecoDeVenda.Text
            Produto.CodigoDoImposto = rodapeCodigoImposto.Text
            Produto.CodigoMotivo = rodapeCodigoMotivoDeIsencao.Text
            Produto.CodigoTipoRetencao = rodapeCodigoRetencao.Text
            Produto.DescontoDePromocao = textoDescontoDePromocao.Text
            Produto.DescontoDePromocaoUnidade = comboUnidadeDesconto.Text
            Produto.TempoDeGarantia = textoTempoDeGarantia.Value
            Produto.CodigoUnidadeProduto = "0"
            Produto.CodigoModulo = "PS"

            'CRIAR OBJECTO PRODUTO PARTICULAR'
            Dim Produto_Particular As New ProdutoParticular27

            ' The instance created above is replaced by the factory result, which is keyed on the
            ' same product code as the main record.
            Produto_Particular = ProdutoParticular27.Criar_Produto_Particular_para_PS(Produto.CodigoProduto)


            Dim RETORNO As String = ProdutoCadastro27.GRAVAR_DADOS(rodapeStringDeConexaoPrincipal.Text, Produto, Produto_Particular)

            ' Both sides are upper-cased, so a return of "Vazio" in any letter case counts as a
            ' failure and anything else counts as success.
            If UCase(RETORNO) <> UCase("Vazio") Then
                Dim NotificacaoDeSucesso As String = "OS DADOS FORAM GRAVADOS COM SUCESSO!"
                MessageBox.Show(NotificacaoDeSucesso, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                Dim NotificacaoDeErro As String = "FALHA AO GRAVAR OS DADOS"
                MessageBox.Show(NotificacaoDeErro, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A product code of "Vazio" or "Novo", in any case, means a new record; any other code is
    ''' looked up and copied into the controls.
    ''' </summary>
    Private Sub BUSCAR_EESCREVER_UM_PRODUTO()

        If UCase(rodapeCodigoProduto.Text) <> UCase("Vazio") And UCase(rodapeCodigoProduto.Text) <> UCase("Novo") Then
            Dim objeto As New Produto27
            ' Writing textoPrecoDeVenda and the discount fields below raises their TextChanged
            ' handlers, so the net price label is recalculated as the product loads.
            objeto = Produto27.BUSCAR_UM_PRODUTO_POR_CODIGO(rodapeStringDeConexaoPrincipal.Text, rodapeCodigoProduto.Text)
            Dim ValorIsencaoProduto As Double = 0
            textoDesignacao.Text = objeto.Designacao
            textoPrecoDeVenda.Text = objeto.PrecoDeVendaSemDesconto
            textoDescontoDePromocao.Text = objeto.DescontoDePromocao
            textoTempoDeGarantia.Value = objeto.TempoDeGarantia
            comboUnidadeDesconto.Text = objeto.DescontoDePromocaoUnidade
            'IMPOSTO'
            comboImposto.Text = objeto.NomeImposto
            comboMotivoDeIsencao.Text = objeto.DesignacaoDoMotivo
            comboRetencaoNaFonte.Text = objeto.NomeRetencao
            comboMicroCategoria.Text = objeto.NomeCategoria
            rodapeCodigoImposto.Text = objeto.CodigoDoImposto
            comboUnidadeDesconto.Text = objeto.DescontoDePromocaoUnidade
            rodapeCodigoMotivoDeIsencao.Text = objeto.CodigoMotivo
            rodapeCodigoRetencao.Text = objeto.CodigoTipoRetencao
            rodapeCodigoCategoria.Text = objeto.Codigocategoria
            rodapeTaxaIVA.Text = objeto.TaxaDoImposto
            ' A positive rate needs no exemption reason: for example, a rate of 14 shows the
            ' legend and hides the combo, while a rate of 0 shows the combo so a reason can be
            ' chosen.
            If objeto.TaxaDoImposto > 0 Then
                legendaSemMotivoDeIsencao.Visible = True
                comboMotivoDeIsencao.Visible = False
            Else
                legendaSemMotivoDeIsencao.Visible = False
                comboMotivoDeIsencao.Visible = True
            End If
        Else
            ' New records start with the exemption combo visible, a discount of 0 and the unit
            ' "AOA".
            legendaSemMotivoDeIsencao.Visible = False
            comboMotivoDeIsencao.Visible = True
            textoDescontoDePromocao.Text = "0"
            comboUnidadeDesconto.Text = "AOA"
        End If
        ' Cleared on both paths so no message from an earlier validation remains.
        legendaValidacao.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the category form for level 1, 2 or 3 as a modal dialog, starting it on a "Novo"
    ''' record; Nivel50 is a string that VB converts for each numeric comparison.
    ''' </summary>
    Private Sub IR_PARA_REGISTO_DE_CATEGORIAS(St50 As String, Nivel50 As String)
        Try
            ' The test flag stays False and reaches each form as its text.
            Dim estamosEmTeste As Boolean = False
            If Nivel50 = 1 Then
                ' Using disposes the dialog once ShowDialog returns, which happens before the
                ' caller reloads the category list.
                Using formularioNivel1 As New Torvalor.UniversalForms.F02MicroCategoriaProdutoSoN1
                formularioNivel1.rodapeCodigoMicroCategoria.Text = "Novo"
                formularioNivel1.rodapeStringDeConexao.Text = St50
                formularioNivel1.rodapeEstamosEmTeste.Text = estamosEmTeste
                formularioNivel1.ShowDialog()
                End Using
            ElseIf Nivel50 = 2 Then
                Using formularioNivel2 As New Torvalor.UniversalForms.F02MicroCategoriaProdutoSoN2
                formularioNivel2.rodapeCodigoMicroCategoria.Text = "Novo"
                formularioNivel2.rodapeStringDeConexao.Text = St50
                formularioNivel2.rodapeEstamosEmTeste.Text = estamosEmTeste
                formularioNivel2.ShowDialog()
                End Using
            ElseIf Nivel50 = 3 Then
                Using Formulario As New Torvalor.UniversalForms.F02MicroCategoriaN3
                Formulario.rodapeCodigoMicroCategoria.Text = "Novo"
                Formulario.rodapeStringDeConexao.Text = St50
                Formulario.rodapeEstamosEmTeste.Text = estamosEmTeste
                Formulario.ShowDialog()
                End Using
            Else
                MessageBox.Show("Nível de categoria inválido!")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub IR_PARA_ADICIONAR_CATEGORIA()
        Dim stringDeconexao As String = rodapeStringDeConexaoPrincipal.Text
        ' The category depth comes from the "VENDA_NiveisDeCategorias" preference and selects
        ' which registration form opens.
        Dim Nivel As Integer = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(stringDeconexao, "VENDA_NiveisDeCategorias")
        ' The category form is opened only when this save of "Vazio" values reports True;
        ' otherwise a warning is shown instead.
        Dim ResultadoDoTeste As Boolean = Torvalor.ACCESS.Salvar.SALVAR_DADOS_DO_MOMENTO(stringDeconexao, "Vazio", "Vazio")
        If ResultadoDoTeste = True Then
            IR_PARA_REGISTO_DE_CATEGORIAS(stringDeconexao, Nivel)
            LISTAR_MICRO_CATEGORIAS()
            ' Because the stored value was set to "Vazio" before the dialog, any other name read
            ' here is treated as the newly registered category and selected in the refreshed
            ' combo.
            Dim nome As String = Torvalor.JalviZa.Buscar.BUSCAR_NOME_DO_MOMENTO(stringDeconexao)
            If UCase(nome) <> UCase("Vazio") Then
                comboMicroCategoria.Text = nome
            End If
        Else
            Dim Scirpt_1 As String = "Lamentamos, mas não é possível usar este atalho"
            Dim Scirp_2 As String = "Pode regista categorias, no menu Categorias de Produtos!"
            ' Chr(13) and Chr(10) form a CR LF pair, putting each sentence on its own line in the
            ' message box.
            Dim TextoTotal As String = Scirpt_1 & Chr(13) + Chr(10) & Scirp_2 & Chr(13) + Chr(10)
            MessageBox.Show(TextoTotal, "JALNEVAN/Notificação para o programador", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub FrmProdutosPSRG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TIPOS_DE_RETENÇOES()
        LISTAR_MOTIVO_DE_ISENCAO()
        LISTAR_TIPOS_DE_IMPOSTOS()
        LISTAR_MICRO_CATEGORIAS()
        BUSCAR_EESCREVER_UM_PRODUTO()
    End Sub

    Private Sub botaoAdicionar_Click(sender As Object, e As EventArgs) Handles botaoAdicionar.Click
        GRAVAR_DADOS()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoAddcategoria_Click(sender As Object, e As EventArgs) Handles botaoAddcategoria.Click
        'AI DEVE IR PARA FORMULÁRIO DOS REGISTOS DE CATEGORIAS'
        IR_PARA_ADICIONAR_CATEGORIA()
    End Sub

    Private Sub comboMicroCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMicroCategoria.SelectedIndexChanged
        'BUSCAR E ESCREVER CODIGO DE CATEGORIA'
        ProdutoMicroCategoria27.BUSCAR_E_ESCREVER_CODIGO_CATEGORIA(rodapeStringDeConexaoPrincipal.Text, comboMicroCategoria, rodapeCodigoCategoria)
    End Sub

    Private Sub comboImposto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboImposto.SelectedIndexChanged
        ' The returned value drives the exemption controls: above 0 the reason combo is hidden and
        ' the reason code is set to "IVA"; at 0 or below the combo is shown so a reason can be
        ' picked.
        Dim ExisteImpostoCercaGarantiaDeIsencao As Double = Imposto27.BUSCAR_E_ESCREVER_CODIGO_IMPOSTO(rodapeStringDeConexaoPrincipal.Text, comboImposto, rodapeCodigoImposto, rodapeTaxaIVA, legendaTaxaImposto, textoPrecoDeVenda, legendaPrecoLiquido, textoDescontoDePromocao, comboUnidadeDesconto)

        If ExisteImpostoCercaGarantiaDeIsencao > 0 Then
            legendaSemMotivoDeIsencao.Visible = True
            comboMotivoDeIsencao.Visible = False
            rodapeCodigoMotivoDeIsencao.Text = "IVA"
        Else
            legendaSemMotivoDeIsencao.Visible = False
            comboMotivoDeIsencao.Visible = True
        End If
        ' Clears any earlier reason on every tax change; this also raises
        ' comboMotivoDeIsencao_SelectedIndexChanged with no item selected.
        comboMotivoDeIsencao.SelectedIndex = -1
    End Sub

    Private Sub comboMotivoDeIsencao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMotivoDeIsencao.SelectedIndexChanged
        Try
            MotivoDeIsencao27.BUSCAR_E_ESCREVER_CODIGO_MOTIVO(rodapeStringDeConexaoPrincipal.Text, comboMotivoDeIsencao, rodapeCodigoMotivoDeIsencao)
        Catch ex As Exception
            ' An error with nothing selected, such as the clear made on a tax change, passes
            ' silently; with a selection, the code is emptied and the error is shown.
            If comboMotivoDeIsencao.SelectedIndex <> -1 Then
                rodapeCodigoMotivoDeIsencao.Text = String.Empty
                MessageBox.Show("FALHA AO BUSCAR O MOTIVO DE ISENÇÃO: " & ex.Message, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    Private Sub comboRetencaoNaFonte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboRetencaoNaFonte.SelectedIndexChanged
        ' Writes the withholding code and shows its rate in legendaTaxaRetencao.
        RetencaoNaFonte27.BUSCAR_E_ESCREVER_CODIGO_RTENCAO(rodapeStringDeConexaoPrincipal.Text, comboRetencaoNaFonte, rodapeCodigoRetencao, legendaTaxaRetencao)
    End Sub
    Private Sub textoPrecoDeVenda_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoDeVenda.TextChanged
        ' Price, discount and discount unit all make this same call, so the net price label
        ' follows whichever of the three changes.
        ProdutoCadastro27.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text, textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA, legendaPrecoLiquido)
    End Sub

    Private Sub textoDescontoDePromocao_TextChanged(sender As Object, e As EventArgs) Handles textoDescontoDePromocao.TextChanged
        ProdutoCadastro27.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text, textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA, legendaPrecoLiquido)
    End Sub

    Private Sub comboUnidadeDesconto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUnidadeDesconto.SelectedIndexChanged
        ProdutoCadastro27.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text, textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA, legendaPrecoLiquido)
    End Sub

    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged

    End Sub
End Class
