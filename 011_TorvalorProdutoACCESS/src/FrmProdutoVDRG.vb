' A Windows Forms dialog that registers or edits one product, with every database call using the
' connection string held in rodapeStringDeConexaoPrincipal. On load it fills the category, tax and
' exemption-reason combos and then, when rodapeCodigoProduto holds a real code, copies that
' product into the fields. Combo selection handlers turn the chosen names into codes kept in the
' rodape text boxes, and GRAVAR_DADOS later reads those codes to build the saved record. Edits to
' purchase price, sale price, margin and discount rerun the ProdutoCadastro calculation helpers.
' The category button opens a category registration dialog matching the configured hierarchy level
' and then reloads the category list.
Imports System.IO.File
Imports System.Security.AccessControl
Imports System.Data.OleDb
Public Class FrmProdutoVDRG
    ''' <summary>
    ''' Clears the combo before filling it, because this runs both on load and after the category
    ''' dialog closes; without the Clear the entries would be duplicated.
    ''' </summary>
    Private Sub LISTAR_MICRO_CATEGORIAS()
        Dim MicroC As New Torvalor.Produto.ACCESS.ProdutoMicroCategoria22(Me.rodapeStringDeConexaoPrincipal.Text)
        Me.comboMicroCategoria.Items.Clear()
        Dim Lista50 As New List(Of String)
        Lista50 = MicroC.LISTAR_NOME_DE_CATEGORIA()
        For Each item In Lista50
            Me.comboMicroCategoria.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Follows the same clear-then-fill pattern as the category list, adding the tax names in the
    ''' order the shared method returns them.
    ''' </summary>
    Private Sub LISTAR_TIPOS_DE_IMPOSTOS()
        Me.comboImposto.Items.Clear()
        Dim Lista50 As New List(Of String)
        Lista50 = Torvalor.Produto.ACCESS.Imposto.LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS((Me.rodapeStringDeConexaoPrincipal.Text))
        For Each item In Lista50
            Me.comboImposto.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Fills the exemption-reason combo with the full descriptions; the matching code is resolved
    ''' only later, when one is selected.
    ''' </summary>
    Private Sub LISTAR_MOTIVO_DE_ISENCAO()
        Dim Motivo As New Torvalor.Produto.ACCESS.MotivoDeIsencao((Me.rodapeStringDeConexaoPrincipal.Text))
        Me.comboMotivoDeIsencao.Items.Clear()
        Dim Lista50 As New List(Of String)
        Lista50 = Motivo.LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO()
        For Each item In Lista50
            Me.comboMotivoDeIsencao.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Builds the record from the visible text boxes plus the codes that the combo handlers wrote
    ''' into the rodape boxes, so a combo left unselected contributes whatever its rodape box
    ''' already holds.
    ''' </summary>
    Private Sub GRAVAR_DADOS()
        Dim ProdutoEstatico As New Torvalor.Produto.ACCESS.ProdutoCadastro()
        ProdutoEstatico.TipoDeItem = "Produto"
        ProdutoEstatico.CodigoProduto = Me.rodapeCodigoProduto.Text
        ProdutoEstatico.Designacao = Me.textoDesignacao.Text
        ProdutoEstatico.Codigocategoria = Me.rodapeCodigoCategoria.Text
        ProdutoEstatico.PrecoDeVendaBruto = Me.textoPrecoDeVenda.Text
        ProdutoEstatico.CodigoDoImposto = Me.rodapeCodigoImposto.Text
        ProdutoEstatico.CodigoMotivo = Me.rodapeCodigoMotivoDeIsencao.Text
        ProdutoEstatico.CodigoTipoRetencao = Me.rodapeCodigoRetencao.Text
        ProdutoEstatico.DescontoDePromocao = Me.textoDescontoDePromocao.Text
        ProdutoEstatico.DescontoDePromocaoUnidade = Me.comboUnidadeDesconto.Text
        ProdutoEstatico.TempoDeGarantia = Me.textoTempoDeGarantia.Text
        ' The unit code and module code are fixed values here and are not read from the form.
        ProdutoEstatico.CodigoUnidadeProduto = "0"
        ProdutoEstatico.CodigoModulo = "PS"
        ProdutoEstatico.CodigoTipoRetencao = "Padrao"
        Dim ProParticular As New ProdutoParticular
        ' Creates the companion particular record for the PS module, keyed by the same product
        ' code as the main record.
        ProParticular = ProdutoParticular.Criar_Produto_Particular_para_PS(ProdutoEstatico.CodigoProduto)
        Dim Result As String = ProdutoCadastro.GRAVAR_DADOS((Me.rodapeStringDeConexaoPrincipal.Text), ProdutoEstatico, ProParticular)
        ' Failure is signalled only by the text VAZIO in any letter case; any other result counts
        ' as success and closes the form, while on failure the form stays open with the entered
        ' data intact.
        If Not UCase(Result) = "VAZIO" Then

            Dim Mensagem As String = ("OS DADOS FORAM GRAVADOS COM SUCESSO!")

            MessageBox.Show(Mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim Mensagem As String = ("FALHA AO GRAVAR OS DADOS")
            MessageBox.Show(Mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' VAZIO or NOVO, in any letter case, marks a new product, so nothing is loaded and the
    ''' exemption-reason combo is left visible. Otherwise both the display names and their codes are
    ''' copied, so saving without touching the combos keeps the stored codes.
    ''' </summary>
    Private Sub BUSCAR_EESCREVER_UM_PRODUTO()
        If Not UCase(rodapeCodigoProduto.Text) = "VAZIO" And Not UCase(rodapeCodigoProduto.Text) = "NOVO" Then
            Dim PROD = New Produto()
            PROD = Produto.BUSCAR_UM_PRODUTO_POR_CODIGO(rodapeStringDeConexaoPrincipal.Text, rodapeCodigoProduto.Text)
            textoDesignacao.Text = PROD.Designacao
            textoPrecoDeVenda.Text = PROD.PrecoDeVendaSemDesconto
            textoDescontoDePromocao.Text = PROD.DescontoDePromocao
            textoTempoDeGarantia.Text = PROD.TempoDeGarantia
            comboUnidadeDesconto.Text = PROD.DescontoDePromocaoUnidade
            comboImposto.Text = PROD.NomeImposto
            comboMotivoDeIsencao.Text = PROD.DesignacaoDoMotivo
            comboMicroCategoria.Text = PROD.NomeCategoria
            rodapeCodigoImposto.Text = PROD.CodigoDoImposto
            rodapeCodigoMotivoDeIsencao.Text = PROD.CodigoMotivo
            rodapeCodigoRetencao.Text = PROD.CodigoTipoRetencao
            rodapeCodigoCategoria.Text = PROD.Codigocategoria
            rodapeTaxaIVA.Text = PROD.TaxaDoImposto
            ' A positive tax rate hides the exemption-reason combo and shows the legend instead; a
            ' rate of zero or below offers the combo. The tax handler applies the same rule.
            If PROD.TaxaDoImposto > 0 Then
                Me.legendaSemMotivoDeIsencao.Visible = True
                Me.comboMotivoDeIsencao.Visible = False
            Else
                Me.legendaSemMotivoDeIsencao.Visible = False
                Me.comboMotivoDeIsencao.Visible = True
            End If
        Else
            Me.legendaSemMotivoDeIsencao.Visible = False
            Me.comboMotivoDeIsencao.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The lists are filled before the product is loaded so that the names written into the combos
    ''' can match entries already present.
    ''' </summary>
    Private Sub FrmProdutoVDRG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_MOTIVO_DE_ISENCAO()
        LISTAR_TIPOS_DE_IMPOSTOS()
        LISTAR_MICRO_CATEGORIAS()
        BUSCAR_EESCREVER_UM_PRODUTO()
    End Sub
    Private Sub comboMicroCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMicroCategoria.SelectedIndexChanged
        ' Writes the code of the selected category into rodapeCodigoCategoria, which is where
        ' GRAVAR_DADOS reads it from.
        ProdutoMicroCategoria22.BUSCAR_E_ESCREVER_CODIGO_CATEGORIA(rodapeStringDeConexaoPrincipal.Text, comboMicroCategoria, rodapeCodigoCategoria)
    End Sub
    Private Sub comboImposto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboImposto.SelectedIndexChanged
        Dim ExisteImposto As Double
        ' The shared method receives the price, discount and tax controls as well, so it can
        ' update the rate and net-price legends in one call; its Double return value picks the
        ' branch below.
        ExisteImposto = Imposto.BUSCAR_E_ESCREVER_CODIGO_IMPOSTO((Me.rodapeStringDeConexaoPrincipal.Text), Me.comboImposto, Me.rodapeCodigoImposto, Me.rodapeTaxaIVA, Me.legendaTaxaImposto, Me.textoPrecoDeVenda, Me.legendaPrecoLiquido, Me.textoDescontoDePromocao, Me.comboUnidadeDesconto)
        If ExisteImposto > 0 Then
            Me.legendaSemMotivoDeIsencao.Visible = True
            Me.comboMotivoDeIsencao.Visible = False
            ' With a positive tax, the reason code is set directly to IVA, because the reason
            ' combo is hidden and cannot supply one.
            Me.rodapeCodigoMotivoDeIsencao.Text = "IVA"
        Else
            Me.legendaSemMotivoDeIsencao.Visible = False
            Me.comboMotivoDeIsencao.Visible = True
        End If
        ' Clearing the selection after every tax change drops a reason chosen under the previous
        ' tax. It also raises the reason handler with index -1.
        Me.comboMotivoDeIsencao.SelectedIndex = -1
    End Sub
    Private Sub comboMotivoDeIsencao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMotivoDeIsencao.SelectedIndexChanged
        Try
            Torvalor.Produto.ACCESS.MotivoDeIsencao.BUSCAR_E_ESCREVER_CODIGO_MOTIVO(Me.rodapeStringDeConexaoPrincipal.Text, Me.comboMotivoDeIsencao, Me.rodapeCodigoMotivoDeIsencao)
        Catch ex As Exception
            ' An error raised while the selection is being cleared (index -1) is ignored. Only a
            ' failed lookup for a real choice blanks the code and shows the message.
            If Me.comboMotivoDeIsencao.SelectedIndex <> -1 Then
                Me.rodapeCodigoMotivoDeIsencao.Text = String.Empty
                MessageBox.Show("FALHA AO BUSCAR O MOTIVO DE ISENÇÃO: " & ex.Message, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub textoPrecoDeVenda_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoDeVenda.TextChanged
        Try
            ' Exceptions are swallowed so that partial or non-numeric input while typing does not
            ' interrupt the user; the margin is recomputed first, then the net-price preview.
            ProdutoCadastro.CALCULAR_TAXA_DE_LUCRO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoCompra), (Me.textoPrecoDeVenda), (Me.textoTaxaLucro), (Me.selectorConhecoPreco), (Me.selectorConhecoTaxa))
            ProdutoCadastro.CALCULAR_PRECO_NO_FORMULARIO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoDeVenda), (Me.textoDescontoDePromocao), (Me.comboUnidadeDesconto), (Me.rodapeTaxaIVA), (Me.legendaPrecoLiquido))
        Catch ex As Exception

        End Try

    End Sub
    Private Sub textoDescontoDePromocao_TextChanged(sender As Object, e As EventArgs) Handles textoDescontoDePromocao.TextChanged
        ' Checking selectorConhecoTaxa runs its handler, which disables the sale-price box and
        ' enables the margin box.
        Me.selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro.CALCULAR_TAXA_DE_LUCRO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoCompra), (Me.textoPrecoDeVenda), (Me.textoTaxaLucro), (Me.selectorConhecoPreco), (Me.selectorConhecoTaxa))
        Catch ex As Exception

        End Try

        ' This preview call is outside the Try, so an exception it throws propagates out of the
        ' handler instead of being ignored.
        ProdutoCadastro.CALCULAR_PRECO_NO_FORMULARIO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoDeVenda), (Me.textoDescontoDePromocao), (Me.comboUnidadeDesconto), (Me.rodapeTaxaIVA), (Me.legendaPrecoLiquido))
    End Sub
    ''' <summary>
    ''' Adding runs the full save, which closes the form only on success.
    ''' </summary>
    Private Sub botaoAdicionar_Click(sender As Object, e As EventArgs) Handles botaoAdicionar.Click
        GRAVAR_DADOS()
    End Sub
    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        Me.Close()
    End Sub
    Private Sub textoTaxaLucro_TextChanged(sender As Object, e As EventArgs) Handles textoTaxaLucro.TextChanged
        ' Recalculates only in margin-known mode; when selectorConhecoPreco is checked, margin
        ' edits are left alone.
        If Me.selectorConhecoPreco.Checked = False Then
            Me.selectorConhecoTaxa.Checked = True
            Try
                ProdutoCadastro.CALCULAR_TAXA_DE_LUCRO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoCompra), (Me.textoPrecoDeVenda), (Me.textoTaxaLucro), (Me.selectorConhecoPreco), (Me.selectorConhecoTaxa))
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub textoPrecoCompra_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoCompra.TextChanged
        Me.selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro.CALCULAR_TAXA_DE_LUCRO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoCompra), (Me.textoPrecoDeVenda), (Me.textoTaxaLucro), (Me.selectorConhecoPreco), (Me.selectorConhecoTaxa))
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs on any change of Checked, including unchecking, and always applies the same enable
    ''' pattern: sale price editable, margin locked.
    ''' </summary>
    Private Sub selectorConhecoPreco_CheckedChanged(sender As Object, e As EventArgs) Handles selectorConhecoPreco.CheckedChanged
        Me.textoTaxaLucro.Enabled = False
        Me.textoPrecoDeVenda.Enabled = True
    End Sub
    ''' <summary>
    ''' The inverse of the price selector handler: margin editable, sale price locked, again on
    ''' every change of Checked.
    ''' </summary>
    Private Sub selectorConhecoTaxa_CheckedChanged(sender As Object, e As EventArgs) Handles selectorConhecoTaxa.CheckedChanged
        Me.textoTaxaLucro.Enabled = True
        Me.textoPrecoDeVenda.Enabled = False
    End Sub
    ''' <summary>
    ''' Changing the discount unit switches to margin-known mode and refreshes both the margin and
    ''' the net-price preview, as a discount edit does.
    ''' </summary>
    Private Sub comboUnidadeDesconto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUnidadeDesconto.SelectedIndexChanged
        Me.selectorConhecoTaxa.Checked = True
        Try
            ProdutoCadastro.CALCULAR_TAXA_DE_LUCRO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoCompra), (Me.textoPrecoDeVenda), (Me.textoTaxaLucro), (Me.selectorConhecoPreco), (Me.selectorConhecoTaxa))
        Catch ex As Exception

        End Try

        ProdutoCadastro.CALCULAR_PRECO_NO_FORMULARIO((Me.rodapeStringDeConexaoPrincipal.Text), (Me.textoPrecoDeVenda), (Me.textoDescontoDePromocao), (Me.comboUnidadeDesconto), (Me.rodapeTaxaIVA), (Me.legendaPrecoLiquido))
    End Sub
    ''' <summary>
    ''' Nivel50 is a String compared with numbers, so VB converts it before comparing. A value that
    ''' cannot be converted throws, and the empty Catch ignores it silently. Numeric values other
    ''' than 1, 2 or 3 show the invalid-level message.
    ''' </summary>
    Private Sub IR_PARA_REGISTO_DE_CATEGORIAS(ByVal St50 As String, ByVal Nivel50 As String)
        Try
            Dim EstamosEmTeste As Boolean = False
            If Nivel50 = 1 Then
                Dim FrmRegCSN1 As New Torvalor.UniversalForms.F02MicroCategoriaProdutoSoN1
                FrmRegCSN1.rodapeCodigoMicroCategoria.Text = "Novo"
                FrmRegCSN1.rodapeStringDeConexao.Text = St50
                ' The False flag is written as text into the dialog's rodapeEstamosEmTeste box.
                FrmRegCSN1.rodapeEstamosEmTeste.Text = (EstamosEmTeste)
                ' ShowDialog is modal, so the caller resumes only after this dialog closes.
                FrmRegCSN1.ShowDialog()
            ElseIf Nivel50 = 2 Then
                Dim FrmRegCSN50 As New Torvalor.UniversalForms.F02MicroCategoriaProdutoSoN2
                FrmRegCSN50.rodapeCodigoMicroCategoria.Text = "Novo"
                FrmRegCSN50.rodapeStringDeConexao.Text = St50
                FrmRegCSN50.rodapeEstamosEmTeste.Text = (EstamosEmTeste)
                FrmRegCSN50.ShowDialog()
            ElseIf Nivel50 = 3 Then
                Dim FrmRegCSN50 As New Torvalor.UniversalForms.F02MicroCategoriaN3
                FrmRegCSN50.rodapeCodigoMicroCategoria.Text = "Novo"
                FrmRegCSN50.rodapeStringDeConexao.Text = St50
                FrmRegCSN50.rodapeEstamosEmTeste.Text = (EstamosEmTeste)
                FrmRegCSN50.ShowDialog()
            Else
                MessageBox.Show("Nível de categoria inválido!")
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Seeds the shared moment value with Vazio before opening the dialog. Unless that value is
    ''' replaced while the dialog is open, the later lookup returns VAZIO and the current selection
    ''' is left unchanged.
    ''' </summary>
    Private Sub IR_PARA_ADICIONAR_CATEGORIA()
        Dim St50 As String = Me.rodapeStringDeConexaoPrincipal.Text
        ' The configured number of category levels decides which registration dialog opens.
        Dim ByHierarquia As Integer = Torvalor.ACCESS.GestorDepreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS((St50), "VENDA_NiveisDeCategorias")
        Dim Result As Boolean = Torvalor.ACCESS.Salvar.SALVAR_DADOS_DO_MOMENTO((St50), "Vazio", "Vazio")
        If Result = True Then
            ' The Integer level is converted to text when passed as Nivel50.
            IR_PARA_REGISTO_DE_CATEGORIAS((St50), (ByHierarquia))
            ' Reloads the list only after the modal dialog has closed, so a category added there
            ' is already present.
            Call LISTAR_MICRO_CATEGORIAS()
            Dim NCM As String = Torvalor.ACCESS.Buscar.BUSCAR_NOME_DO_MOMENTO((St50))
            ' Selects the name read back from the moment value only if it is not VAZIO in any
            ' letter case.
            If Not UCase(NCM) = "VAZIO" Then Me.comboMicroCategoria.Text = (NCM)
        Else
            ' Shown only when seeding the moment value fails; in that case no dialog opens and the
            ' list is not reloaded.
            Dim Ln1 As String = ("Lamentamos, mas não é possível usar este atalho")
            Dim Ln2 As String = ("Pode regista categorias, no menu Categorias de Produtos!")
            Dim Global_Mensagem As String = ((Ln1) & vbCrLf & (Ln2) & vbCrLf)
            MessageBox.Show((Global_Mensagem), "JALNEVAN/Notificação para o programador", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub botaoAddcategoria_Click(sender As Object, e As EventArgs) Handles botaoAddcategoria.Click
        IR_PARA_ADICIONAR_CATEGORIA()
    End Sub
End Class
