' Adds a stock batch for one product. On load it opens an empty batch in the database, fills
' hidden footer labels with the product's data and lists suppliers. It then recomputes purchase
' and cost figures whenever the unit, quantity or purchase price changes. The footer labels
' (rodape...) hold the form's shared state: loading writes them, CALCULAR_PRECOS rewrites the
' price ones, and saving reads them back to pass to LoteEstoque27. Saving validates the supplier,
' quantity, price and expiry before updating the batch opened at load, and cancelling deletes that
' batch instead. Load reads rodapeStringConexao, rodapeCodigoProduto and rodapeusername, so these
' must hold values before the form is shown.
Imports Torvalor.EmpresaGERAL

Public Class FrmAddEstoque
    Dim pd As New Produto27()

    ''' <summary>
    ''' Copies the product's data into footer labels that later steps read back: rodapeExpira is
    ''' read by the save validation and rodapeQuantidadeGrassista by CALCULAR_PRECOS and
    ''' ACTUALIZAR_DADOS_DO_LOTE.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()
        LISTAR_FORNECEDORES()
        Dim novoProduto As New Produto27()
        Dim codigo As String = rodapeCodigoProduto.Text
        novoProduto = Produto27.BUSCAR_UM_PRODUTO_POR_CODIGO(rodapeStringConexao.Text, codigo)
        legendaProduto.Text = novoProduto.Designacao
        rodapeCodigoCriterioPreco.Text = novoProduto.CodigoCriterioDoPreco
        rodapeTaxaDeLucro.Text = FormatNumber(novoProduto.TaxaDeLucro, 2)
        rodapePrecoDeCompraAntigo.Text = FormatNumber(novoProduto.PrecoFixoDeCompra, 2)
        rodapePrecoDeVendaAntigo.Text = FormatNumber(novoProduto.PrecoDeVendaComDescontoComIVA, 2)
        rodapePrecoArbitrario.Text = FormatNumber(novoProduto.PrecoDeVendaComDescontoComIVA, 2)
        rodapeAutoActualizacao.Text = novoProduto.AutoActualizarPrecoCoEstoque.ToString
        rodapeExpira.Text = novoProduto.EssaCategoriaExpira.ToString
        rodapeCodigoUnidadeGrossista.Text = novoProduto.CodigoUnidadeProduto
        rodapeQuantidadeGrassista.Text = novoProduto.QuantidadeGrossista
        ' Index 0 is always "Unidades", which the price code treats as single units; the product's
        ' own unit name is the second choice, and picking it multiplies by the wholesale quantity.
        comboUnidades.Items.Clear()
        comboUnidades.Items.Add("Unidades")
        comboUnidades.Items.Add(novoProduto.NomeUnidade)
        ' Setting this text raises TextChanged, which reruns CALCULAR_PRECOS through the shared
        ' handler below.
        textoPrecoCompra.Text = novoProduto.PrecoFixoDeCompra
        ' The expiry date picker is shown only for categories that expire; Label11 takes its place
        ' otherwise.
        textoDataExpiracao.Visible = novoProduto.EssaCategoriaExpira
        Label11.Visible = Not CBool(novoProduto.EssaCategoriaExpira)
        ' Minimum, average and maximum prices of existing batches are fetched only when the price
        ' criterion is not "EST", compared case-insensitively. FormatNumber gives two-decimal
        ' text, which is converted back to Double, so each value is rounded to 2 places.
        If UCase(novoProduto.CodigoCriterioDoPreco) <> "EST" Then
            Dim Pminimo As Double = FormatNumber(LoteEstoque27.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(rodapeStringConexao.Text, codigo, "Min"), 2)
            Dim Pmedio As Double = FormatNumber(LoteEstoque27.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(rodapeStringConexao.Text, codigo, "Med"), 2)
            Dim Pmaximo As Double = FormatNumber(LoteEstoque27.BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(rodapeStringConexao.Text, codigo, "Max"), 2)
            rodapePrecoMinimo.Text = Pminimo
            rodapePrecoMedio.Text = Pmedio
            rodapePrecoMaximo.Text = Pmaximo
        End If
    End Sub
    Private Sub ACTUALIZAR_O_PRECO_DE_VENDA(Controlar_data_de_expiracao As String)

    End Sub

    ''' <summary>
    ''' Gathers the form values and sends them as one update of the batch whose code
    ''' INICIALIZAR_LOTE stored in rodapeCodigoLote. Dates and numbers are converted implicitly from
    ''' their text.
    ''' </summary>
    Private Sub ACTUALIZAR_DADOS_DO_LOTE()
        Dim codigoLote As String = rodapeCodigoLote.Text
        Dim codigoProduto As String = rodapeCodigoProduto.Text
        Dim codigoFornecedor As String = rodapeCodigoFornecedor.Text
        Dim dataExpiraca As Date = textoDataExpiracao.Text
        Dim dataFabricacao As Date = textoDataFabricacao.Text
        Dim Comentario As String = "Sem comentário"
        Dim iQuantidade As Integer = textoQuantidade.Text
        Dim iGrassista As Integer = rodapeQuantidadeGrassista.Text
        Dim iUnidade As String = UCase(comboUnidades.Text)
        ' As in CALCULAR_PRECOS, a unit of "UN", "UNIDADE" or "UNIDADES" counts each entered item
        ' as one; any other unit multiplies by the wholesale quantity.
        If iUnidade = "UN" Or iUnidade = "UNIDADE" Or iUnidade = "UNIDADES" Then
            iGrassista = 1
        End If
        Dim TotalAdicional0 As Integer = (iQuantidade * iGrassista)
        ' Runs first so the footer price labels read just below reflect the current inputs, not an
        ' earlier recalculation.
        CALCULAR_PRECOS()

        Dim PUnitario_de_compra As Double = rodapePrecoDeCompraUnitario.Text
        Dim PTotal_de_compra As Double = rodapePrecoDeCompraTotal.Text
        Dim PUnitario_adicional As Double = rodapeCustoAdicionalUnitario.Text
        ' The general costs go in as the total additional cost, while the warehouse cost is passed
        ' separately as the last argument.
        Dim PTotal_adicional As Double = rodapeCustosGerais.Text
        Dim NumeroDeFactura As String = textoNumeroDaFctura.Text
        Dim iLote As Object = 0
        Dim iCustoDoArmazem As Double = 0
        If IsNumeric(textoCustoDeArmazem.Text) Then
            iCustoDoArmazem = textoCustoDeArmazem.Text
        End If
        Dim Resultado As String = LoteEstoque27.ACTUALIZAR_DADOS_DO_LOTE11(rodapeStringConexao.Text, codigoProduto, codigoLote, PUnitario_de_compra, dataFabricacao, dataExpiraca, TotalAdicional0, Comentario, codigoFornecedor, PTotal_de_compra, PUnitario_adicional, PTotal_adicional, NumeroDeFactura, iLote, iCustoDoArmazem)
        ' The returned text is converted with CBool, so it must read as a Boolean; only a true
        ' result closes the form.
        If CBool(Resultado) Then
            MessageBox.Show("ESTOQUE ADICIONADO COM SUCESSO!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call ACTUALIZAR_O_PRECO_DE_VENDA(True)
            Me.Close()
        Else
            MessageBox.Show("Os dados não foram gravados!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub LISTAR_CUSTOS()

    End Sub

    Private Sub LISTAR_FORNECEDORES()
        Dim Fornecedor0 As New FornecedorDaqui()
        comboFornecedor.Items.Clear()

        Dim Lista As New List(Of String)
        Lista = FornecedorDaqui.LISTAR_NOME_DE_CATEGORIA(rodapeStringConexao.Text)
        For Each item As String In Lista
            comboFornecedor.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Creates the batch record up front under the current user and keeps its returned code, which
    ''' both saving and cancelling later depend on.
    ''' </summary>
    Private Sub INICIALIZAR_LOTE()
        Dim CusAdicional As New CustosAdicionaisDoLote27(rodapeStringConexao.Text)
        Dim Produto As String = rodapeCodigoProduto.Text
        Dim resultado As String = CusAdicional.INICIALIZAR_ESTOQUE(Produto, rodapeusername.Text, rodapeusername.Text)
        rodapeCodigoLote.Text = resultado
        LISTAR_CUSTOS()
        CALCULAR_PRECOS()
    End Sub

    ''' <summary>
    ''' Recomputes per-unit and total purchase, additional and cost figures into the footer (raw
    ''' numbers) and legend labels (formatted). For example, 2 boxes with a wholesale quantity of 12
    ''' give 24 units; general costs of 100 plus warehouse cost of 20 give 120, or 5 per unit; a
    ''' purchase price of 10 gives a purchase total of 240, a unit cost of 15 and a total cost of
    ''' 360.
    ''' </summary>
    Private Sub CALCULAR_PRECOS()
        Dim TotalAdicional0 As Double = 0
        Dim iQuantidade As Integer = 0
        ' When the quantity is not numeric, the unit count stays 0 and the wholesale footer is
        ' never read, so this can run at load before the product data is written.
        If IsNumeric(textoQuantidade.Text) Then
            iQuantidade = textoQuantidade.Text
            Dim iGrassista As Integer = 1
            Dim iUnidade As String = UCase(comboUnidades.Text)
            If iUnidade = "UN" Or iUnidade = "UNIDADE" Or iUnidade = "UNIDADES" Then
                iGrassista = 1
            Else
                iGrassista = CInt(CDbl(rodapeQuantidadeGrassista.Text))
            End If
            TotalAdicional0 = iQuantidade * iGrassista
        End If
        Dim PrecoAdicionalTotal As Double = 0
        If IsNumeric(rodapeCustosGerais.Text) Then
            PrecoAdicionalTotal = rodapeCustosGerais.Text
        End If
        Dim PrecoDoArmazem As Double = 0
        If IsNumeric(textoCustoDeArmazem.Text) Then
            PrecoDoArmazem = textoCustoDeArmazem.Text
        End If
        Dim TotalAdicional As Double = PrecoAdicionalTotal + PrecoDoArmazem
        Dim UnitarioAdicional As Double
        ' A unit count of zero would divide by zero, so the per-unit additional cost is set to 0
        ' instead.
        If TotalAdicional0 > 0 Then
            UnitarioAdicional = TotalAdicional / TotalAdicional0
        Else
            UnitarioAdicional = 0
        End If
        rodapeCustoAdicionalUnitario.Text = UnitarioAdicional
        rodapeCustoAdicionalTotal.Text = TotalAdicional

        ' "#,###.00" always shows two decimals using the current culture's separators; any plain
        ' space in the result becomes a dot.
        legendaCustoAdicionalUintario.Text = UnitarioAdicional.ToString("#,###.00").Replace(" ", ".")
        legendaCustoAdicionalTotal.Text = TotalAdicional.ToString("#,###.00").Replace(" ", ".")


        Dim PrecoFixoDeCompra As Double = 0
        If IsNumeric(textoPrecoCompra.Text) Then
            PrecoFixoDeCompra = textoPrecoCompra.Text
        End If
        Dim TotaldeCompra As Double = PrecoFixoDeCompra * TotalAdicional0
        rodapePrecoDeCompraUnitario.Text = PrecoFixoDeCompra
        rodapePrecoDeCompraTotal.Text = TotaldeCompra
        legendaPrecoDeCompraUnitario.Text = PrecoFixoDeCompra.ToString("#,###.00").Replace(" ", ".")
        legendaPrecoDeCompraTotal.Text = TotaldeCompra.ToString("#,###.00").Replace(" ", ".")


        Dim UnitarioDeCusto As Double = PrecoFixoDeCompra + UnitarioAdicional
        Dim TotalDeCusto As Double = TotaldeCompra + TotalAdicional
        rodapePrecoDeCustoUnitario.Text = UnitarioDeCusto
        rodapePrecoDeCustoTotal.Text = TotalDeCusto

        legendaPrecoDeCustoUnitario.Text = UnitarioDeCusto.ToString("#,###.00").Replace(" ", ".")
        legendaPrecoDeCustoTotal.Text = TotalDeCusto.ToString("#,###.00").Replace(" ", ".")
    End Sub

    Private Sub adicionar_ou_excluir(Sinal_mais_ou_menos As String)

    End Sub

    Private Sub FrmAddEstoque_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        INICIALIZAR_LOTE()
        BUSCAR_E_ESCREVER()
        LISTAR_FORNECEDORES()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        If comboFornecedor.Text <> "" Then

            If IsNumeric(textoQuantidade.Text) Then
                If textoPrecoCompra.Text <> "" Then

                    Dim eExpira As Boolean = False
                    Try
                        eExpira = rodapeExpira.Text
                    Catch ex As Exception
                    End Try
                    ' A product whose category does not expire skips both date checks. If
                    ' rodapeExpira cannot be converted, the product is treated as not expiring.
                    If textoDataExpiracao.Value > Now.Date Or Not eExpira Then
                        'Validar a data de expiração:
                        'Caso o item se enquadre, na condição poderá acionar um alerta: Está prestes a vencer
                        Dim DiasMax As Integer = 10
                        Dim DiasRestantes As Integer = Eldatix.Tempo.Dias_Restantes_desta_data_para_aquela_data(Now.Date, textoDataExpiracao.Value)
                        ' The batch is accepted only with more than 10 days left, so a result of
                        ' exactly 10 is refused with the warning below.
                        If DiasRestantes > DiasMax Or Not eExpira Then
                            ACTUALIZAR_DADOS_DO_LOTE()
                        Else
                            Dim msg As String = "Produto prestes a expirar, já só faltam " & DiasRestantes & " dias"
                            MessageBox.Show(msg, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        Dim msg As String = "A data de expiração deve ser superios à hoje"
                        MessageBox.Show(msg, "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If


                Else
                    MessageBox.Show("Por favor informe o preço de compra!", "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)


                End If
            Else
                MessageBox.Show("Por favor informe a quantidade!", "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If


        Else
            MessageBox.Show("Por favor informe o nome do fornecedor!", "Validação de campos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub BOTAOsALVAR_Click(sender As Object, e As EventArgs) Handles BOTAOsALVAR.Click
        ' Cancelling deletes the batch opened at load, as FrmEstoqueAdd does.
        If New LoteEstoque27(rodapeStringConexao.Text).EXCLUIR_ESTE_LOTE(rodapeCodigoLote.Text) Then
            Me.Close()
        Else
            MessageBox.Show("Não foi possível calcelar a operação!" & vbNewLine & "Tente novamente.", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Uses the shared Navegacao values as a return channel from the supplier form. They are reset
    ''' to "Vazio" first, so any value left from an earlier dialog is not mistaken for a newly
    ''' created supplier.
    ''' </summary>
    Private Sub IR_PARA_NOVO_REGISTO()
        Navegacao.Codigo_do_momento = "Vazio"
        Navegacao.String_do_momento = "Vazio"
        Dim FrmFornecedor As New JalviZa.FrmFornecedor()
        FrmFornecedor.rodapeCodigoCliente.Text = "Novo"
        FrmFornecedor.rodapeUsernameAPI.Text = rodapeusername.Text
        FrmFornecedor.ShowDialog()
        ' A changed code means a supplier was saved, so the list is reloaded and the new supplier
        ' is selected, filling in both its code and name.
        If Navegacao.Codigo_do_momento <> "Vazio" Then
            LISTAR_FORNECEDORES()
            rodapeCodigoFornecedor.Text = Navegacao.Codigo_do_momento
            comboFornecedor.Text = Navegacao.String_do_momento
        End If
    End Sub

    Private Sub itemAddCusto_Click(sender As Object, e As EventArgs) Handles itemAddCusto.Click
        adicionar_ou_excluir("+")
    End Sub

    Private Sub botaoAddModelo_Click(sender As Object, e As EventArgs) Handles botaoAddModelo.Click
        IR_PARA_NOVO_REGISTO()
    End Sub

    ''' <summary>
    ''' The prices shown, and saved from the footer, follow the unit, the quantity and the purchase price.
    ''' </summary>
    Private Sub comboUnidades_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboUnidades.SelectedIndexChanged, textoQuantidade.TextChanged, textoPrecoCompra.TextChanged
        CALCULAR_PRECOS()
    End Sub


    Private Sub itemExcluir_Click(sender As Object, e As EventArgs) Handles itemExcluir.Click
        adicionar_ou_excluir("-")
    End Sub

    ''' <summary>
    ''' Resolves the chosen name to its code in the footer, which the save step sends as the batch's
    ''' supplier.
    ''' </summary>
    Private Sub comboFornecedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboFornecedor.SelectedIndexChanged
        rodapeCodigoFornecedor.Text = FornecedorDaqui.BUSCAR_CODIGO_POR_DESIGNACAO(rodapeStringConexao.Text, comboFornecedor.Text)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

    End Sub
End Class
