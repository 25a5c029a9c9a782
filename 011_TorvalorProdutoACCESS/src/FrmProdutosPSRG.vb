' A Windows Forms screen for creating or editing a service item, saved with type "Servico" and
' module "PS". On load it fills the retention, exemption-reason, tax and micro-category combos
' from the database named in rodapeStringDeConexaoPrincipal. It then loads an existing product
' when rodapeCodigoProduto holds a real code. Selection handlers copy each chosen name's code into
' the rodape fields, and changes to price, discount or discount unit recompute the net-price
' label. Saving builds a ProdutoCadastro from those fields plus a ProdutoParticular and closes the
' form on success, while the category button can open a category-registration form chosen by a
' preference and reselect the new category.
Imports Torvalor.ACCESS
Public Class FrmProdutosPSRG
    ''' <summary>
    ''' Clears the combo before adding, so repeated calls (at load and again after a category is
    ''' added) do not duplicate entries; items keep the order of the returned list.
    ''' </summary>
    Private Sub LISTAR_MICRO_CATEGORIAS()
        Dim CAT As New ProdutoMicroCategoria22(rodapeStringDeConexaoPrincipal.Text)
        Dim R1 As New List(Of String)
        comboMicroCategoria.Items.Clear()
        R1 = CAT.LISTAR_NOME_DE_CATEGORIA
        For Each Item As String In R1
            comboMicroCategoria.Items.Add(Item)
        Next
    End Sub
    ''' <summary>
    ''' Only names are listed here; the code and rate for a chosen name are fetched later by
    ''' comboImposto_SelectedIndexChanged.
    ''' </summary>
    Private Sub LISTAR_TIPOS_DE_IMPOSTOS()
        comboImposto.Items.Clear()
        Dim Nimpostos As New List(Of String)
        Nimpostos = Imposto.LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS(rodapeStringDeConexaoPrincipal.Text)
        For Each Item As String In Nimpostos
            comboImposto.Items.Add(Item)
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the retention combo from the returned names; the code for a chosen name is fetched
    ''' in comboRetencaoNaFonte_SelectedIndexChanged.
    ''' </summary>
    Private Sub LISTAR_TIPOS_DE_RETENÇOES()
        comboRetencaoNaFonte.Items.Clear()
        Dim Nimpostos As New List(Of String)
        Nimpostos = RetencaoNaFonte.LISTAR_NOMES_TODAS_FUNCOES(rodapeStringDeConexaoPrincipal.Text, False)
        For Each Item As String In Nimpostos
            comboRetencaoNaFonte.Items.Add(Item)
        Next
    End Sub
    ''' <summary>
    ''' Fills the combo with full descriptions; the combo's handler turns a chosen description back
    ''' into rodapeCodigoMotivoDeIsencao.
    ''' </summary>
    Private Sub LISTAR_MOTIVO_DE_ISENCAO()
        Dim Mte As New MotivoDeIsencao(rodapeStringDeConexaoPrincipal.Text)
        Dim R1 As New List(Of String)
        comboMotivoDeIsencao.Items.Clear()
        R1 = Mte.LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO
        For Each Item As String In R1
            comboMotivoDeIsencao.Items.Add(Item)
        Next
    End Sub
    ''' <summary>
    ''' Reads codes from the rodape fields, so they must already have been set by the combo handlers
    ''' or by BUSCAR_EESCREVER_UM_PRODUTO; text typed into a combo without a selection leaves its
    ''' code field unchanged.
    ''' </summary>
    Private Sub GRAVAR_DADOS()
        Dim DadosGerais As New ProdutoCadastro
        ' Every record saved here is a service in module "PS", with unit code "0".
        DadosGerais.TipoDeItem = "Servico"
        DadosGerais.CodigoProduto = rodapeCodigoProduto.Text
        DadosGerais.Designacao = textoDesignacao.Text
        DadosGerais.Codigocategoria = rodapeCodigoCategoria.Text
        ' CDbl follows the current culture and throws on empty or non-numeric text; the save then
        ' stops with a notice.
        Try
            DadosGerais.PrecoDeVendaBruto = CDbl(textoPrecoDeVenda.Text)
        Catch ex As InvalidCastException
            MessageBox.Show("PREÇO DE VENDA INVÁLIDO", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        DadosGerais.CodigoDoImposto = rodapeCodigoImposto.Text
        DadosGerais.CodigoMotivo = rodapeCodigoMotivoDeIsencao.Text
        DadosGerais.CodigoTipoRetencao = rodapeCodigoRetencao.Text


        ' Discount and warranty are assigned straight from text, outside the try/catch that guards
        ' the price.
        DadosGerais.DescontoDePromocao = textoDescontoDePromocao.Text
        DadosGerais.DescontoDePromocaoUnidade = comboUnidadeDesconto.Text
        DadosGerais.TempoDeGarantia = textoTempoDeGarantia.Text
        DadosGerais.CodigoUnidadeProduto = "0"
        DadosGerais.CodigoModulo = "PS"

        Dim ParticularProduto As New ProdutoParticular
        ' The particular part is built from the product code alone, so it depends on CodigoProduto
        ' having been set above.
        ParticularProduto = ProdutoParticular.Criar_Produto_Particular_para_PS(DadosGerais.CodigoProduto)
        ' A result equal to "VAZIO" in any letter case is treated as failure and keeps the form
        ' open with its data; any other string counts as success and closes the form.
        Dim D0 As String = ProdutoCadastro.GRAVAR_DADOS(rodapeStringDeConexaoPrincipal.Text, DadosGerais, ParticularProduto)
        If (UCase(D0) <> "VAZIO") Then
            Dim Msg004 As String = "OS DADOS FORAM GRAVADOS COM SUCESSO!"
            MessageBox.Show(Msg004, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim Msg004 As String = "FALHA AO GRAVAR OS DADOS"
            MessageBox.Show(Msg004, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
    ''' <summary>
    ''' "VAZIO" and "NOVO" in any case mean no existing product, so only a real code triggers the
    ''' database read.
    ''' </summary>
    Private Sub BUSCAR_EESCREVER_UM_PRODUTO()
        If (UCase(rodapeCodigoProduto.Text) <> "VAZIO") And (UCase(rodapeCodigoProduto.Text) <> "NOVO") Then
            Dim RG01 As New Produto
            RG01 = Produto.BUSCAR_UM_PRODUTO_POR_CODIGO(rodapeStringDeConexaoPrincipal.Text, rodapeCodigoProduto.Text)

            Dim PRECO1 As Double = 0
            textoDesignacao.Text = RG01.Designacao
            ' Assigning the price raises textoPrecoDeVenda_TextChanged when the text changes, and
            ' the later discount assignment triggers the same recalculation.
            textoPrecoDeVenda.Text = RG01.PrecoDeVendaSemDesconto

            textoDescontoDePromocao.Text = RG01.DescontoDePromocao
            textoTempoDeGarantia.Text = RG01.TempoDeGarantia
            comboUnidadeDesconto.Text = RG01.DescontoDePromocaoUnidade
            ' Combos receive display names while the rodape fields below receive codes directly,
            ' so a save right after loading keeps the product's codes even if no selection event
            ' runs.
            comboImposto.Text = RG01.NomeImposto
            comboMotivoDeIsencao.Text = RG01.DesignacaoDoMotivo
            comboRetencaoNaFonte.Text = RG01.NomeRetencao
            comboMicroCategoria.Text = RG01.NomeCategoria

            rodapeCodigoImposto.Text = RG01.CodigoDoImposto
            comboUnidadeDesconto.Text = RG01.DescontoDePromocaoUnidade
            rodapeCodigoMotivoDeIsencao.Text = RG01.CodigoMotivo
            rodapeCodigoRetencao.Text = RG01.CodigoTipoRetencao
            rodapeCodigoCategoria.Text = RG01.Codigocategoria

            ' The rate chooses the exemption controls: a positive rate such as 14 hides the reason
            ' combo and shows the "no exemption" label, and 0 shows the combo so a reason can be
            ' picked.
            rodapeTaxaIVA.Text = RG01.TaxaDoImposto

            If RG01.TaxaDoImposto > 0 Then
                legendaSemMotivoDeIsencao.Visible = True
                comboMotivoDeIsencao.Visible = False
            Else
                legendaSemMotivoDeIsencao.Visible = False
                comboMotivoDeIsencao.Visible = True

            End If


        Else
            ' New product: the reason combo starts visible and the discount unit starts as "AOA".
            legendaSemMotivoDeIsencao.Visible = False
            comboMotivoDeIsencao.Visible = True
            comboUnidadeDesconto.Text = "AOA"
        End If
    End Sub
    ''' <summary>
    ''' Lists are filled before BUSCAR_EESCREVER_UM_PRODUTO so that the names it writes into the
    ''' combos match existing items.
    ''' </summary>
    Private Sub FrmProdutosPSRG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TIPOS_DE_RETENÇOES()
        LISTAR_MOTIVO_DE_ISENCAO()
        LISTAR_TIPOS_DE_IMPOSTOS()
        LISTAR_MICRO_CATEGORIAS()
        BUSCAR_EESCREVER_UM_PRODUTO()
    End Sub

    ''' <summary>
    ''' Writes the chosen category's code into rodapeCodigoCategoria, which GRAVAR_DADOS saves.
    ''' </summary>
    Private Sub comboMicroCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMicroCategoria.SelectedIndexChanged
        ProdutoMicroCategoria22.BUSCAR_E_ESCREVER_CODIGO_CATEGORIA(rodapeStringDeConexaoPrincipal.Text,
        comboMicroCategoria, rodapeCodigoCategoria)
    End Sub
    ''' <summary>
    ''' Besides the tax code, the call receives the rate and price controls; the rate it returns
    ''' drives the exemption controls below.
    ''' </summary>
    Private Sub comboImposto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboImposto.SelectedIndexChanged
        Dim TaxaDoImposto As Double
        TaxaDoImposto = Imposto.BUSCAR_E_ESCREVER_CODIGO_IMPOSTO(rodapeStringDeConexaoPrincipal.Text,
                    comboImposto, rodapeCodigoImposto, rodapeTaxaIVA, legendaTaxaImposto,
                    textoPrecoDeVenda, legendaPrecoLiquido, textoDescontoDePromocao, comboUnidadeDesconto)
        If TaxaDoImposto > 0 Then
            legendaSemMotivoDeIsencao.Visible = True
            comboMotivoDeIsencao.Visible = False
            ' With a positive rate, the reason code becomes "IVA" instead of a chosen reason, and
            ' GRAVAR_DADOS stores that value.
            rodapeCodigoMotivoDeIsencao.Text = "IVA"
        Else
            legendaSemMotivoDeIsencao.Visible = False
            comboMotivoDeIsencao.Visible = True
        End If
        ' Clearing the selection can raise comboMotivoDeIsencao_SelectedIndexChanged with index
        ' -1, and that handler's catch stays silent in that state.
        comboMotivoDeIsencao.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' A lookup failure with a real selection clears the code and reports the error; with nothing
    ''' selected (index -1), failures are ignored and the code field is left as it is.
    ''' </summary>
    Private Sub comboMotivoDeIsencao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMotivoDeIsencao.SelectedIndexChanged
        Try
            MotivoDeIsencao.BUSCAR_E_ESCREVER_CODIGO_MOTIVO(rodapeStringDeConexaoPrincipal.Text, comboMotivoDeIsencao, rodapeCodigoMotivoDeIsencao)
        Catch ex As Exception
            If comboMotivoDeIsencao.SelectedIndex <> -1 Then
                rodapeCodigoMotivoDeIsencao.Text = String.Empty
                MessageBox.Show("FALHA AO BUSCAR O MOTIVO DE ISENÇÃO: " & ex.Message, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Passes rodapeCodigoRetencao and legendaTaxaRetencao so the call can fill them for the chosen
    ''' retention.
    ''' </summary>
    Private Sub comboRetencaoNaFonte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboRetencaoNaFonte.SelectedIndexChanged
        RetencaoNaFonte.BUSCAR_E_ESCREVER_CODIGO_RTENCAO(rodapeStringDeConexaoPrincipal.Text, comboRetencaoNaFonte, rodapeCodigoRetencao, legendaTaxaRetencao)
    End Sub
    ''' <summary>
    ''' Price, discount and discount unit all use this one recalculation so the net price stays
    ''' current whichever of them changes; the IVA rate is read from rodapeTaxaIVA.
    ''' </summary>
    Private Sub textoPrecoDeVenda_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoDeVenda.TextChanged
        ProdutoCadastro.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text,
        textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA,
        legendaPrecoLiquido)
    End Sub
    Private Sub textoDescontoDePromocao_TextChanged(sender As Object, e As EventArgs) Handles textoDescontoDePromocao.TextChanged
        ProdutoCadastro.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text,
        textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA,
        legendaPrecoLiquido)

    End Sub
    Private Sub comboUnidadeDesconto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUnidadeDesconto.SelectedIndexChanged
        ProdutoCadastro.CALCULAR_PRECO_NO_FORMULARIO(rodapeStringDeConexaoPrincipal.Text,
        textoPrecoDeVenda, textoDescontoDePromocao, comboUnidadeDesconto, rodapeTaxaIVA,
        legendaPrecoLiquido)
    End Sub

    ''' <summary>
    ''' Saving happens only here; botaoEditar below just closes the form without saving.
    ''' </summary>
    Private Sub botaoAdicionar_Click(sender As Object, e As EventArgs) Handles botaoAdicionar.Click
        GRAVAR_DADOS()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the form with fixed sample values and picks the first entry of each list, which fires
    ''' each combo's handler as a manual pick would. Numbers become text by implicit conversion, and
    ''' an empty list makes its SelectedIndex = 0 throw.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        rodapeCodigoProduto.Text = "Novo"
        textoDesignacao.Text = "Mandioca"
        textoPrecoDeVenda.Text = 4000
        textoDescontoDePromocao.Text = 4000
        comboMicroCategoria.SelectedIndex = 0
        comboImposto.SelectedIndex = 0
        comboMotivoDeIsencao.SelectedIndex = 0
        comboRetencaoNaFonte.SelectedIndex = 0
        textoTempoDeGarantia.Text = 40




    End Sub

    ''' <summary>
    ''' Nivel50 arrives as text and is converted with CDbl: 1, 2 and 3 open the matching category
    ''' form for a new entry, and any other number shows a message. Non-numeric text, or any error
    ''' inside the dialogs, ends in the empty catch with no notice.
    ''' </summary>
    Private Sub IR_PARA_REGISTO_DE_CATEGORIAS(St50 As String, Nivel50 As String)
        Try
            ' Always False; each form receives it as the text "False".
            Dim estamosEmTeste As Boolean = False
            If CDbl(Nivel50) = 1 Then
                Using X1 As New Torvalor.UniversalForms.F02MicroCategoriaProdutoSoN1
                X1.rodapeCodigoMicroCategoria.Text = "Novo"
                X1.rodapeStringDeConexao.Text = St50
                X1.rodapeEstamosEmTeste.Text = estamosEmTeste
                X1.ShowDialog()
                End Using
            ElseIf CDbl(Nivel50) = 2 Then

                Using X1 As New Torvalor.UniversalForms.F02MicroCategoriaProdutoSoN2
                X1.rodapeCodigoMicroCategoria.Text = "Novo"
                X1.rodapeStringDeConexao.Text = St50
                X1.rodapeEstamosEmTeste.Text = estamosEmTeste
                X1.ShowDialog()
                End Using
            ElseIf CDbl(Nivel50) = 3 Then
                Using X1 As New Torvalor.UniversalForms.F02MicroCategoriaN3
                X1.rodapeCodigoMicroCategoria.Text = "Novo"
                X1.rodapeStringDeConexao.Text = St50
                X1.rodapeEstamosEmTeste.Text = estamosEmTeste
                X1.ShowDialog()
                End Using
            Else
                MessageBox.Show("Nível de categoria inválido!")
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Category shortcut: reads the level preference and opens the registration form only when
    ''' Salvar succeeds. Afterwards it rebuilds the category list and selects the name returned by
    ''' Buscar.BUSCAR_NOME_DO_MOMENTO, unless that name is "VAZIO".
    ''' </summary>
    Private Sub IR_PARA_ADICIONAR_CATEGORIA()
        Dim ST50 As String = rodapeStringDeConexaoPrincipal.Text
        ' NIVEL50 is an Integer passed to a String parameter, so a level of 2 becomes "2" and is
        ' turned back into 2 by CDbl.
        Dim NIVEL50 As Integer = GestorDepreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(ST50, "VENDA_NiveisDeCategorias")
        Dim saveResult3 As Boolean = Salvar.SALVAR_DADOS_DO_MOMENTO(ST50, "Vazio", "Vazio")
        If (saveResult3 = True) Then
            IR_PARA_REGISTO_DE_CATEGORIAS(ST50, NIVEL50)
            LISTAR_MICRO_CATEGORIAS()
            Dim NOMEDACATEGORIA3 As String = Buscar.BUSCAR_NOME_DO_MOMENTO(ST50)
            If (UCase(NOMEDACATEGORIA3) <> "VAZIO") Then
                comboMicroCategoria.Text = NOMEDACATEGORIA3
            End If
        Else
            ' Shown when the save fails; it points the user to the Categorias menu instead of the
            ' shortcut.
            Dim Msg001 As String = "Lamentamos, mas não é possível usar este atalho"
            Dim Msg002 As String = "Pode regista categorias, no menu Categorias de Produtos!"
            Dim msg003 As String = Msg001 & vbCrLf & Msg002 & vbCrLf
            MessageBox.Show(msg003, "JALNEVAN/Notificação para o programador", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
    End Sub

    Private Sub botaoAddcategoria_Click(sender As Object, e As EventArgs) Handles botaoAddcategoria.Click
        IR_PARA_ADICIONAR_CATEGORIA()
    End Sub
End Class
