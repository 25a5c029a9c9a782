''' <summary>
''' A Windows form for adding a stock lot to one product, whose code must already be in
''' rodapeCodigoProduto when the form loads. On load it asks CustosAdicionaisDoLote for a new lot
''' code, runs the price calculation, then fills product data and the supplier list. The footer
''' labels are the state its methods share: BUSCAR_E_ESCREVER writes the product data,
''' CALCULAR_PRECOS writes computed costs, and ACTUALIZAR_DADOS_DO_LOTE reads both back as numbers.
''' Saving validates the fields and the expiry date before writing the lot. BOTAOsALVAR deletes the
''' lot created on load.
''' </summary>
Public Class FrmEstoqueAdd
    Private pd As New Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo
    Private le As New Torvalor.EmpresaGERAL.LoteEstoque(Navegacao.BUSCAR_STRING_DE_CONEXAO())
    Private ss As New Torvalor.EmpresaGERAL.LoteEstoque(Navegacao.BUSCAR_STRING_DE_CONEXAO())

    ''' <summary>
    ''' Loads the product whose code is in the footer and copies its fields into footer labels and
    ''' input controls. The unit combo gets "Unidades" plus the product's own unit name, and the
    ''' price calculation compares against that choice to pick the conversion factor.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()
        Call LISTAR_FORNECEDORES()
        '' BUSCAR_INICIALIZAR_E_CARREGAR_TUDO
        Dim ClassePorduto As New Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo
        Dim codigo_selecionado_neste_rodape As String
        codigo_selecionado_neste_rodape = rodapeCodigoProduto.Text
        ClassePorduto = Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo.BUSCAR_UM_PRODUTO_POR_CODIGO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), codigo_selecionado_neste_rodape)

        legendaProduto.Text = ClassePorduto.Designacao
        rodapeCodigoCriterioPreco.Text = ClassePorduto.CriterioDoPreco
        rodapeTaxaDeLucro.Text = FormatNumber(ClassePorduto.TaxaDeLucro, 2)
        rodapePrecoDeCompraAntigo.Text = FormatNumber(ClassePorduto.PrecoFixoDeCompra, 2)
        rodapePrecoDeVendaAntigo.Text = FormatNumber(ClassePorduto.PrecoDeVendaComDescontoComIVA, 2)
        rodapePrecoArbitrario.Text = FormatNumber(ClassePorduto.PrecoDeVendaComDescontoComIVA, 2)
        rodapeAutoActualizacao.Text = ClassePorduto.AutoActualizarPrecoCoEstoque.ToString
        rodapeExpira.Text = ClassePorduto.EssaCategoriaExpira.ToString

        rodapeCodigoUnidadeGrossista.Text = ClassePorduto.CodigoUnidadeProduto
        rodapeQuantidadeGrassista.Text = ClassePorduto.QuantidadeGrossista

        ' Clearing first keeps repeated calls from stacking duplicate unit entries.
        comboUnidades.Items.Clear()
        comboUnidades.Items.Add("Unidades")
        comboUnidades.Items.Add(ClassePorduto.NomeUnidade)

        ' The purchase price box is prefilled with the product's fixed purchase price, so
        ' CALCULAR_PRECOS uses it unless the user edits it.
        textoPrecoCompra.Text = ClassePorduto.PrecoFixoDeCompra

        ' The expiry picker is shown only when the product's category expires.
        textoDataExpiracao.Visible = ClassePorduto.EssaCategoriaExpira

        ' The comparison is case-insensitive. When the criterion is "EST", the min, mean and max
        ' labels keep whatever text they already had.
        If UCase(ClassePorduto.CriterioDoPreco) <> "EST" Then
            ' FormatNumber rounds to two decimals and returns text, which is converted back to
            ' Double, so 12.346 is stored as 12.35.
            Dim Pmin As Double = FormatNumber(le.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(codigo_selecionado_neste_rodape, "Min"), 2)
            Dim pmed As Double = FormatNumber(le.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(codigo_selecionado_neste_rodape, "Med"), 2)
            Dim Pmax As Double = FormatNumber(le.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(codigo_selecionado_neste_rodape, "Max"), 2)
            rodapePrecoMinimo.Text = Pmin
            rodapePrecoMedio.Text = pmed
            rodapePrecoMaximo.Text = Pmax
        End If



    End Sub
    ''' <summary>
    ''' Recomputes the sale price from a stock price, which le returns using the criterion code as
    ''' selector, plus the profit rate. For example, a price of 200 at 25% gives a profit of 50 and
    ''' a sale price of 250. When both prices match the old labels exactly, nothing is written.
    ''' </summary>
    Private Sub ACTUALIZAR_O_PRECO_DE_VENDA(Controlar_data_de_expiracao50 As String)
        Dim ACTUALIZAR_PRECO_DE_VENDA As String = rodapeAutoActualizacao.Text ''_TrueOrFalse - String
        ' The label text is converted implicitly to Boolean, so only text such as "True" or
        ' "False" is accepted; any other text throws.
        If ACTUALIZAR_PRECO_DE_VENDA Then
            Dim identificador_do_produto_a_mudar As String = rodapeCodigoProduto.Text ''_identificador_do_produto30 - String
            Dim CRITERIODOPRECO As String = rodapeCodigoCriterioPreco.Text
            Dim PRINCIPAL As Double = le.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(identificador_do_produto_a_mudar, CRITERIODOPRECO)  ''Novo_preco_de_compra30 - Double

            Dim Taxa_de_lucro As Double = rodapeTaxaDeLucro.Text        ''Nova_taxa_de_lucro50 - Double

            Dim D_Lucro_em_Valor As Double = PRINCIPAL * (Taxa_de_lucro / 100)
            Dim D_Preco_de_venda As Double = PRINCIPAL + D_Lucro_em_Valor

            Dim teste_preco_compra As Double = rodapePrecoDeCompraAntigo.Text
            Dim teste_preco_venda As Double = rodapePrecoDeVendaAntigo.Text
            Dim teste_fator_de_conversao As Double = 0
            Dim EXECUSSAO_DESEJA As Boolean

            ' This is an exact Double comparison, so any rounding difference counts as a change
            ' and triggers the update.
            If PRINCIPAL = teste_preco_compra And teste_preco_venda = D_Preco_de_venda Then
                MessageBox.Show("OS PREÇOS FORAM MANTIDOS")
            Else

                Dim Rodape2_custos_gerais As Double = rodapeCustosGerais.Text
                Dim Rodape2_custos_de_armazem As Double = rodapeCustoDeArmazem.Text
                ' The conversion factor is passed as 0 here, together with the general and
                ' warehouse costs read from the footer.
                EXECUSSAO_DESEJA = Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo.ACTUALIZAR_SO_PRECOS_DE_COMPRA_E_DE_VENDA_e_a_taxa(identificador_do_produto_a_mudar,
                                                                                     PRINCIPAL, Rodape2_custos_gerais, Rodape2_custos_de_armazem, D_Preco_de_venda, Taxa_de_lucro, teste_fator_de_conversao)

                ' The string parameter is converted implicitly to Boolean and must hold text such
                ' as "True" or "False".
                If Controlar_data_de_expiracao50 Then
                    Dim CONTROLAR_DATA_DE_EXPIRACAO As New Torvalor.EmpresaGERAL.LoteEstoque(Navegacao.BUSCAR_STRING_DE_CONEXAO())

                End If

                If EXECUSSAO_DESEJA = True Then
                    MessageBox.Show("Os preços foram actualizados com sucesso!")
                Else
                    MessageBox.Show("Falha ao tentar actualizar os preços!")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects the lot data from the form, converts the quantity into base units and saves the lot
    ''' through le. The form closes only when the save reports success.
    ''' </summary>
    Private Sub ACTUALIZAR_DADOS_DO_LOTE() ''alterar_um_produto_do_estoque_1

        ''dados obrigatorio
        Dim codigo_do_lote As String = rodapeCodigoLote.Text
        Dim codigo_do_produto As String = rodapeCodigoProduto.Text
        ' The supplier is looked up by the name shown in the combo, so the name must match a
        ' stored supplier.
        Dim codigo_do_fornecedor As String = FornecedorDaqui.BUSCAR_CODIGO_POR_DESIGNACAO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), comboFornecedor.Text)
        ' The expiry date is read from the picker text even when the picker is hidden for
        ' non-expiring products.
        Dim data_de_expiracao As Date = textoDataExpiracao.Text
        Dim comentario As String = "Sem comentário"
        ' A non-numeric quantity stops the save here, before anything is written.
        If Not IsNumeric(textoQuantidade.Text) Then
            MessageBox.Show("Por favor informe a quantidade!", "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim Quantidade As Integer = textoQuantidade.Text
        ' The wholesale quantity is converted to Integer before the unit check, so the label must
        ' hold an integer-convertible value even when units are chosen.
        Dim Fator_conversao As Integer = rodapeQuantidadeGrassista.Text
        Dim Unidade_Secundaria As String
        Unidade_Secundaria = UCase(comboUnidades.Text)
        ' Base-unit names, in any letter case, force a factor of 1. For example, 3 boxes at a
        ' factor of 12 become 36 units, while choosing "Unidades" keeps 3.
        If Unidade_Secundaria = "UN" Or Unidade_Secundaria = "UNIDADE" Or Unidade_Secundaria = "UNIDADES" Then
            Fator_conversao = 1
        End If
        Dim Quantidade_de_unidades As Integer = Quantidade * Fator_conversao
        ''''dados sem inserção
        CALCULAR_PRECOS()

        Dim Rodape_preco_de_compra_un As Double = rodapePrecoDeCompraUnitario.Text
        Dim Rodape_preco_de_compra_Total As Double = rodapePrecoDeCompraTotal.Text

        ' These values come from the footer labels that CALCULAR_PRECOS writes, so the saved
        ' prices and costs are those of its run just above, from the current text boxes.
        Dim Rodape_custos_adicionais_un As Double = rodapeCustoAdicionalUnitario.Text
        Dim Rodape_custos_gerais As Double = rodapeCustosGerais.Text

        Dim NumeroFactura As String = textoNumeroDaFctura.Text '' a factura ou compra
        Dim Controlador_de_tempo12 As Object
        ' The time controller is passed as the number 0.
        Controlador_de_tempo12 = 0
        ' A non-numeric warehouse cost is saved as 0.
        Dim o_custo_de_armazem As Double = 0
        If IsNumeric(textoCustoDeArmazem.Text) Then
            o_custo_de_armazem = textoCustoDeArmazem.Text
        End If

        ' The save call returns text that CBool interprets, so it must be "True", "False" or a
        ' numeric string; other text throws.
        Dim teste_de_gravacao As String = le.ACTUALIZAR_DADOS_DO_LOTE11(codigo_do_produto, codigo_do_lote,
                                                                         Rodape_preco_de_compra_un, data_de_expiracao, Quantidade_de_unidades, comentario, codigo_do_fornecedor,
                                                                         Rodape_preco_de_compra_Total, Rodape_custos_adicionais_un, Rodape_custos_gerais, NumeroFactura,
                                                                         Controlador_de_tempo12, o_custo_de_armazem)
        If CBool(teste_de_gravacao) Then
            MessageBox.Show("ESTOQUE ADICIONADO COM SUCESSO!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            ' On failure the form stays open with the same lot code, so the user can correct the
            ' input and save again.
            MessageBox.Show("Os dados não foram gravados!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub LISTAR_CUSTOS()

    End Sub

    ''' <summary>
    ''' Clears the combo and then adds each name returned by the supplier listing. Because of the
    ''' clear, the repeated calls during load do not duplicate entries.
    ''' </summary>
    Private Sub LISTAR_FORNECEDORES()
        comboFornecedor.Items.Clear()
        For Each item As String In FornecedorDaqui.LISTAR_NOME_DE_CATEGORIA(Navegacao.BUSCAR_STRING_DE_CONEXAO())
            comboFornecedor.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Requests a new lot code for the footer product, passing the logged-in username twice. It
    ''' stores the code in rodapeCodigoLote, which the save and delete paths read.
    ''' </summary>
    Private Sub INICIALIZAR_LOTE()
        Dim ClasseCustosAdicionais As New Torvalor.EmpresaGERAL.CustosAdicionaisDoLote(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim codigo_selecionado_neste_rodape As String
        codigo_selecionado_neste_rodape = rodapeCodigoProduto.Text
        Dim codigo_do_lote As String
        codigo_do_lote = ClasseCustosAdicionais.INICIALIZAR_ESTOQUE(codigo_selecionado_neste_rodape, Navegacao.UsernameLogado, Navegacao.UsernameLogado)
        rodapeCodigoLote.Text = codigo_do_lote
        '' BUSCAR_LISTAR_E_CARREGAR_TODOS_OS_CUSTOS
        Call LISTAR_CUSTOS()
        '' CALCULAR_TODOS_OS_PRECOS
        CALCULAR_PRECOS()

    End Sub
    ''' <summary>
    ''' Computes unit and total costs from the quantity, unit choice, purchase price and extra
    ''' costs. For example, 3 boxes at a factor of 12 give 36 units. General costs of 72 plus
    ''' warehouse costs of 18 make 90, which is 2.5 per unit. A purchase price of 10 gives 360 in
    ''' total, so the cost is 12.5 per unit and 450 in total.
    ''' </summary>
    Private Sub CALCULAR_PRECOS()
        '' as quantidades


        Dim Quantidade_de_unidades100 As Double = 0
        Dim Quantidade As Integer = 0
        ' With a non-numeric quantity the unit count stays 0, so the per-unit extra cost is 0 and
        ' the totals hold only the extra costs.
        If IsNumeric(textoQuantidade.Text) Then
            Quantidade = textoQuantidade.Text

            Dim Fator_conversao As Integer = 1
            Dim Unidade_Secundaria As String
            Unidade_Secundaria = UCase(comboUnidades.Text)
            If Unidade_Secundaria = "UN" Or Unidade_Secundaria = "UNIDADE" Or Unidade_Secundaria = "UNIDADES" Then
                Fator_conversao = 1
            Else
                ' Converting through Double first accepts text such as "12.0". CInt then rounds
                ' halves to even.
                Fator_conversao = CInt(CDbl(rodapeQuantidadeGrassista.Text))
            End If

            Quantidade_de_unidades100 = Quantidade * Fator_conversao
        End If


        Dim Rodape2_custos_gerais As Double = 0
        If IsNumeric(rodapeCustosGerais.Text) Then
            Rodape2_custos_gerais = rodapeCustosGerais.Text
        End If

        Dim Rodape2_custos_de_armazem As Double = 0
        If IsNumeric(textoCustoDeArmazem.Text) Then
            Rodape2_custos_de_armazem = textoCustoDeArmazem.Text
        End If
        Dim custos_totais As Double = Rodape2_custos_gerais + Rodape2_custos_de_armazem
        Dim custo_adicional_un As Double

        ' Guards the division so a zero quantity yields a per-unit cost of 0 instead of infinity.
        If Quantidade_de_unidades100 > 0 Then
            custo_adicional_un = custos_totais / Quantidade_de_unidades100
        Else
            custo_adicional_un = 0
        End If

        ' The raw numbers go to the footer labels, which are later read back as Doubles, while the
        ' formatted text goes to the legend labels.
        rodapeCustoAdicionalUnitario.Text = custo_adicional_un
        rodapeCustoAdicionalTotal.Text = custos_totais

        ' The "#,###.00" format gives two decimals and group separators, and spaces used as
        ' separators become dots. Because "#" drops a leading zero, 0 shows as ".00".
        legendaCustoAdicionalUintario.Text = custo_adicional_un.ToString("#,###.00").Replace(" ", ".")
        legendaCustoAdicionalTotal.Text = custos_totais.ToString("#,###.00").Replace(" ", ".")

        Dim preco_de_compra_un As Double = 0

        ' A non-numeric purchase price counts as 0.
        If IsNumeric(textoPrecoCompra.Text) Then
            preco_de_compra_un = textoPrecoCompra.Text
        End If

        Dim preco_de_compra_total As Double = preco_de_compra_un * Quantidade_de_unidades100
        rodapePrecoDeCompraUnitario.Text = preco_de_compra_un
        rodapePrecoDeCompraTotal.Text = preco_de_compra_total


        legendaPrecoDeCompraUnitario.Text = preco_de_compra_un.ToString("#,###.00").Replace(" ", ".")
        legendaPrecoDeCompraTotal.Text = preco_de_compra_total.ToString("#,###.00").Replace(" ", ".")

        Dim preco_final_de_custo_un As Double = preco_de_compra_un + custo_adicional_un
        Dim preco_final_de_custo_total As Double = preco_de_compra_total + custos_totais
        rodapePrecoDeCustoUnitario.Text = preco_final_de_custo_un
        rodapePrecoDeCustoTotal.Text = preco_final_de_custo_total

        legendaPrecoDeCustoUnitario.Text = preco_final_de_custo_un.ToString("#,###.00").Replace(" ", ".")
        legendaPrecoDeCustoTotal.Text = preco_final_de_custo_total.ToString("#,###.00").Replace(" ", ".")

    End Sub
    ''OU SUBTRAIR
    Private Sub adicionar_ou_excluir(Sinal_mais_ou_menos50 As String) ''_sinal_mais_ou_menos A ou B

    End Sub
    ''' <summary>
    ''' Creates the lot first, so its code exists before anything else runs, then fills product data
    ''' and suppliers.
    ''' </summary>
    Private Sub FrmEstoqueAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call INICIALIZAR_LOTE()
        Call BUSCAR_E_ESCREVER()
        Call LISTAR_FORNECEDORES()

    End Sub

    ''' <summary>
    ''' Deletes the lot created on load and closes the form only if the deletion succeeds. Otherwise
    ''' the form stays open so the user can try again.
    ''' </summary>
    Private Sub BOTAOsALVAR_Click(sender As Object, e As EventArgs) Handles BOTAOsALVAR.Click
        Dim codigo_de_lote As String
        codigo_de_lote = rodapeCodigoLote.Text
        Dim conseguiu As Boolean
        conseguiu = le.EXCLUIR_ESTE_LOTE(codigo_de_lote)
        If conseguiu Then
            Me.Close() ''ENCERRAR A FORMULÁRIO118
        Else
            Dim mensagem As String
            ' Chr(13) & Chr(10) puts the second sentence on its own line.
            mensagem = "Não foi possível calcelar a operação!" & Chr(13) & Chr(10) & "Tente novamente."
            MessageBox.Show(mensagem, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Supplier, quantity and price are checked only for being empty here. Numeric checks happen
    ''' later during the save.
    ''' </summary>
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        If comboFornecedor.Text <> "" Then
            If textoQuantidade.Text <> "" Then
                If textoPrecoCompra.Text <> "" Then

                    '' VALIDAÇÃO PARA NÃO PERMITIR DATA DE EXPIRACAO MENOR QUE O , HOJE
                    Dim Expira As Boolean
                    Expira = False
                    ' The label holds the category's expiry flag as text. If that text cannot
                    ' convert, Expira stays False and the date checks are skipped.
                    Try
                        Expira = rodapeExpira.Text
                    Catch ex As Exception

                    End Try
                    Dim d_expira As Date = textoDataExpiracao.Value
                    Dim DD As Date = Now.Date

                    ' When the product expires, the date must be after today. Non-expiring
                    ' products pass regardless of the date.
                    If d_expira > DD Or Expira = False Then

                        Dim expira_em_numero As Integer = 7
                        ' The remaining-day count must exceed 7. A date with 7 or fewer days left
                        ' is refused with the count shown.
                        Dim Testa_quantos_dias_faltam As Integer = Torvalor.JalviZa.Tempo.Dias_Restantes_desta_data_para_aquela_data(DD, d_expira)
                        If Testa_quantos_dias_faltam > expira_em_numero Or Expira = False Then
                            ACTUALIZAR_DADOS_DO_LOTE()
                        Else
                            Dim mensagem As String = "Produto prestes a expirar, já só faltam " & Testa_quantos_dias_faltam & " dias"
                            MessageBox.Show(mensagem, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        ''TESTAR SE A NOVA DATA DE EXPIRAÇÃO E MAIOR Q HOJE
                        Dim mensagem As String = "A data de expiração deve ser superios à hoje"
                        MessageBox.Show(mensagem, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    Dim mensagem As String
                    mensagem = "Por favor informe o preço de compra!"
                    MessageBox.Show(mensagem, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Dim mensagem As String
                mensagem = "Por favor informe a quantidade!"
                MessageBox.Show(mensagem, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim mensagem As String
            mensagem = "Por favor informe o nome do fornecedor!"
            MessageBox.Show(mensagem, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub botaoAddModelo_Click(sender As Object, e As EventArgs) Handles botaoAddModelo.Click

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

    End Sub

    Private Sub comboUnidades_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUnidades.SelectedIndexChanged

    End Sub

    Private Sub textoPrecoCompra_TextChanged(sender As Object, e As EventArgs) Handles textoPrecoCompra.TextChanged

    End Sub

    Private Sub contentorDadosTopo_Paint(sender As Object, e As PaintEventArgs) Handles contentorDadosTopo.Paint

    End Sub
End Class
