Imports System.Runtime.InteropServices
Imports Torvalor
Imports Torvalor.EmpresaGERAL
Imports Torvalor.AGT
Imports Torvalor.RenletecRelatorios

''' <summary>
''' The sale state (sale code, customer, document type, item type) lives in hidden footer labels
''' that the methods read as text. The caller must fill them before the form loads.
''' </summary>
Public Class FrmTelaVenda

    Dim xx1 As New Moeda(BUSCAR_STRING_DE_CONEXAO)
    ''' <summary>
    ''' Basket rows are placed by absolute position, so scrolling is what makes rows beyond the
    ''' visible height reachable.
    ''' </summary>
    Private Sub PREPARAR_O_LAYOUT_DO_CEXTO()

        'AQUI PEPARAMOS O TABELA DOS PRODUTOS OU SERVIOS
        tabelaCEXTO.AutoScroll = True 'AQUI LHE DAMOS O USO DO SCROLL. SE PUDER TER O AGARRE DA LATERAL
        tabelaCEXTO.Dock = DockStyle.Fill

    End Sub
    Private Sub PINTAR_TABELA_INSERCAO()

        Dim ColunaComSatatus As Int32 = 11
        Dim cellStyle As New DataGridViewCellStyle()

        For index As Integer = 0 To tabelaPRODUTOS.Rows.Count - 1

            'AQUI VAMOS DECLARAR OS TRE TIPOS DE COR QUE PODEM SER APRESENTADUS
            Dim CorBlack As Color = Color.Black
            Dim CorVermelha As Color = Color.Black
            Dim CorVerde As Color = Color.Black

            'AGORA VAMOS PEGAR OS DADOS PARA DECIDIR QUAL COR USAR
            Dim PrecoActual As String = tabelaPRODUTOS.Rows(index).Cells(1).Value
            ' The numeric test below reads the raw stock in hidden column 6, not the "N Un" text
            ' in column 4. VB converts this string to a number at the comparison and throws if it
            ' is not numeric.
            Dim EstoqueAtual As String = tabelaPRODUTOS.Rows(index).Cells(6).Value
            Dim EhServico As Boolean = tabelaPRODUTOS.Rows(index).Cells(7).Value

            'FAZEMOS UMA CONDIÇÃO SOBRE O TIPO DE ITEM E O ESTOQUE
            If EhServico = False Then

                'SABEMOS QUE É UM PRODUTO. ENTAO VEMOS O ESTOQUE
                If EstoqueAtual > 0 Then
                    CorBlack = Color.Green
                Else
                    CorBlack = Color.Red
                End If
            Else
                CorBlack = Color.Green
            End If
            ' Column 4 shows stock in green when it can be sold (a service, or a product with
            ' stock above 0) and in red otherwise.
            tabelaPRODUTOS.Rows(index).Cells(4).Style.ForeColor = CorBlack

        Next

    End Sub
    Private Sub LISTAR_TODOS_PRODUTOS_ACTIVOS()

        Dim Lista1u As New List(Of ProdutodatelaDeVenda)

        'AQUI VAMOS DECLARAR UM VARIAVEL PARA SER USADO NO CEXTO
        Dim TextoDePesquisa As String = textoNomeProdutoPesquisa.Text
        Lista1u = ProdutodatelaDeVenda.LISTAR_TODOS_PRODUTOS(rodapeTipoItem.Text, TextoDePesquisa)

        ' The rows are cleared so each search replaces the list rather than appending to it.
        tabelaPRODUTOS.Rows.Clear() 'EU LIMPEI AS LINHAS PARA EVITAR REPETIÇÃO

        Dim Contador As Int32 = 0
        For Each item1i In Lista1u
            Contador += 1
            Dim NumeroMercadoria = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 3)
            Dim CodigoProduto As String = item1i.Codigoproduto
            Dim NomeProduto As String = item1i.NomeProduto
            Dim PrecoUnitario As String = item1i.PrecoUnitarioComIVA
            Dim Estoque As String = item1i.Estoque
            Dim EhServico As Boolean = item1i.EhServico

            Dim PrecoUnitarioFormatado As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(CDbl(PrecoUnitario), False, "AOA", 4)

            'AQUI VAMOS MUDAR A FORMATAÇÃO DO PREÇO E DESCRIÇAO
            Dim EstoqueFormatado As String = "N/A"
            ' Services have no stock to show. Their raw stock value is still stored in column 6.
            If EhServico = False Then
                EstoqueFormatado = Estoque & " Un"
            End If

            ' The column order must match the designer: 0 number, 1 product code, 2 name, 3
            ' formatted price, 4 stock text, 5 raw price with VAT, 6 raw stock, 7 service flag.
            ' Other methods read cells 1, 5, 6 and 7 by index.
            Me.tabelaPRODUTOS.Rows.Add(New Object() {NumeroMercadoria, CodigoProduto, NomeProduto, PrecoUnitarioFormatado, EstoqueFormatado,
                                                       PrecoUnitario, Estoque, EhServico})
        Next

        'AQUI VAMOS PININTAR ALGUMAS PARTES DO CEXTO
        PINTAR_TABELA_INSERCAO()
    End Sub
    ''' <summary>
    ''' These hidden labels are read later. TemRetencao drives each added line, and
    ''' TipoContabilidade drives the retention rule.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_UM_CLIENTE(CodigoCliente50 As String)

        Dim cliente As New cLIENTErESUMOsELECCAODaqui
        cliente = cLIENTErESUMOsELECCAODaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(CodigoCliente50)

        'AQUI vamos escrver os dados do cliente no rodape
        legendaNomeCliente2.Text = "CLIENTE: " & cliente.NomeCliente
        rodapeCodigoCliente.Text = cliente.CodigoCliente
        rodapeNifCliente.Text = cliente.NIF
        rodapeTelefoneCliente.Text = cliente.Telefone
        rodapeCodigoPais.Text = cliente.CodigoPais
        rodapeTemRetencao.Text = cliente.TemRetencao
        rodapeTipoContabilidade.Text = cliente.TipoDeContabilidadeLetra

    End Sub
    ''' <summary>
    ''' Rebuilds the basket and all totals from the database for the sale in rodapeCodigoVenda. The
    ''' old rows are discarded first.
    ''' </summary>
    Private Sub LISTAR_TODOS_PRODUTO_NO_CEXTo()

        'AQUI VAMOS RESETAR O CEXTO. TROCAR E RESCREVER
        Dim ContRows As Int32 = 0

        'AQUI VAMOS DECLARAR UMA ARIVEL DE CODIGO DE VENDA
        Dim CodigoVenda As String = rodapeCodigoVenda.Text
        Dim lista1 As New List(Of DetalheVendaResumo)
        lista1 = DetalheVendaResumo.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CodigoVenda)

        'AQUI limpiamos o cexto
        Dim LinhasAntigas(tabelaCEXTO.Controls.Count - 1) As Control
        tabelaCEXTO.Controls.CopyTo(LinhasAntigas, 0)
        tabelaCEXTO.Controls.Clear()
        For Each linhaAntiga In LinhasAntigas.OfType(Of FzLinhaDoCexto)()
            linhaAntiga.Dispose()
        Next

        'AQUI VAMOS DECLARAR OS CONTADORES E OS TOTAIS
        Dim NumeroDeItens As Int32 = 0
        Dim Subtotal1 As Double
        Dim Subtotal2 As Double
        Dim Subtotal3 As Double
        Dim Subtotal4 As Double
        Dim RetencaoGaveada As Double = 0
        Dim TotalIVA As Double = 0
        Dim DescontoFinanceiro As Double = 0
        For Each item In lista1

            NumeroDeItens += 1
            Dim NomeProduto As String = item.NomeProduto
            Dim PrecoUnitarioComDescontoComIVA As String = item.PrecoUnitarioComDescontoComIva
            Dim Quantidade As Double = item.Quantidade
            Dim PrecoTotalComDescontoComIVA As Double = item.PrecoTotalComDescontoComIVA
            Dim linha1 As New FzLinhaDoCexto

            ' Any change made inside a row reloads both the basket and the product list, because
            ' the stock changes too.
            AddHandler linha1.ItemModificado, AddressOf RECARREGAR_VENDA

            linha1.Left = 0
            ' Rows are stacked by absolute Top with a 10 px gap. With 40 px rows, the tops are 0,
            ' 50, 100 and so on.
            linha1.Top = ContRows
            ' Rows take the panel's client width, and tabelaCEXTO_Resize keeps them in step when
            ' the panel resizes.
            linha1.Width = tabelaCEXTO.ClientSize.Width

            linha1.textoNome.Text = NomeProduto
            linha1.rodapeTipoDeItem.Text = rodapeTipoItem.Text
            linha1.rodapeCodigoProduto.Text = item.CodigoProduto
            linha1.rodapeCodigoDetalhe.Text = item.CodigoDetalheVenda
            linha1.rodapeCodigoVenda.Text = item.CodigoVenda
            linha1.rodapeCodigoTipoDocumento.Text = rodapeCodigoTipoDocumento.Text
            linha1.rodapePrecoUnitario.Text = PrecoUnitarioComDescontoComIVA
            linha1.rodapeQuantidade.Text = Quantidade
            linha1.rodapePrecoTotal.Text = PrecoTotalComDescontoComIVA

            ' A line is marked as having retention only when both the rate and the unit retention
            ' are positive.
            Dim LinhaComRetencao As Boolean = item.TaxaRetencao > 0 And item.RetencaoUnitaria > 0

            linha1.rodapeNomeUnidade.Text = "Un"
            linha1.rodapeTemRetencao.Text = LinhaComRetencao

            tabelaCEXTO.Controls.Add(linha1)

            'AQUI VAMOS ADICIONAR UM ESPAÇO DE 10 UNIDADES
            ContRows += linha1.Height + 10
            ' The scroll area grows with each row so the last row can be scrolled into view.
            tabelaCEXTO.AutoScrollMinSize = New Size(0, ContRows)

            'VAMOS CONTAR OS ACRESCIMOS
            RetencaoGaveada += item.RetencaoTotal
            TotalIVA += item.ImpostoTotal
            Subtotal1 += item.PrecoTotalSemDescontoSemIVA
            DescontoFinanceiro += item.DescontoComercialTotal

        Next
        'AGORA VAMOS CONTINUAR FAZENDO AS CONTAS
        Subtotal2 = Subtotal1
        Subtotal3 = Subtotal2 - DescontoFinanceiro
        Subtotal4 = TotalIVA
        Dim TotalAceIVA As Double = Subtotal3 + Subtotal4
        Dim OutrasRetencoes As Double = 0
        Dim ValorRetido As Double = 0
        Dim TipoDeContabilidade As String = rodapeTipoContabilidade.Text

        ' Retention is withheld only when the summed retention is above 20000 and the customer's
        ' accounting type is "O". For example, 25000 of retention on a 500000 total gives 475000
        ' to pay, while 15000 of retention withholds nothing and the full total is due.
        If (RetencaoGaveada + OutrasRetencoes > 20000) And TipoDeContabilidade = "O" Then
            ValorRetido = RetencaoGaveada + OutrasRetencoes
        End If
        Dim Adiantado As Double = 0
        ' OutrasRetencoes and Adiantado are always 0 here, so the amount to pay is the total with
        ' VAT minus any retention withheld above.
        Dim ValorAPagar As Double = TotalAceIVA - ValorRetido - Adiantado

        'AQUI VAMOS FORMATAR AS MONEDAS PARA SEREM ENVIADAS PARA O CLIENTE
        Dim txSubtotal As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(Subtotal2, True, "AOA", 4)
        Dim txTotalfinal As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalAceIVA, True, "AOA", 4)
        Dim txValorApagar As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ValorAPagar, True, "AOA", 4)
        Dim txRetencao As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(ValorRetido, True, "AOA", 4)
        Dim txDescontoFinanceiro As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(DescontoFinanceiro, True, "AOA", 4)
        Dim txAdiantado As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(Adiantado, True, "AOA", 4)
        Dim txTotalIVA As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(Subtotal4, True, "AOA", 4)

        legendaNumeroItens.Text = "PRODUTOS NO CESTO [" & NumeroDeItens & "]"
        ' This hidden count is what CONTINUAR_PARA_PAGAMENTO reads to refuse a sale with an empty
        ' basket.
        rodapeQuantidadeItens.Text = NumeroDeItens
        legendaTotalAteIVA.Text = txTotalfinal

        ' These hold raw Double values turned into text with the current culture, not the
        ' formatted currency strings.
        rodapeTotalComDescontoComIVA.Text = TotalAceIVA
        rodapeRetencao.Text = ValorRetido
        rodapeRetencaoExtra.Text = OutrasRetencoes
        rodapeDescontoFinanceiro.Text = DescontoFinanceiro
        rodapeValorFinalmente.Text = ValorAPagar
        rodapeValorDivida.Text = ValorAPagar

    End Sub
    ''' <summary>
    ''' The current customer code is put in Navegacao.Codigo_do_momento before the dialog opens, and
    ''' whatever it holds afterwards is loaded. The basket is then rebuilt, because the retention
    ''' rule depends on the customer's accounting type.
    ''' </summary>
    Private Sub IR_PARA_BUSCAR_CLIENTE()
        Navegacao.Codigo_do_momento = rodapeCodigoCliente.Text
        Dim frm As New FrmSeleccionaCliVenda
        frm.rodapeCodigovenda.Text = rodapeCodigoVenda.Text
        frm.rodapeCodigoTipoDocumento.Text = rodapeCodigoTipoDocumento.Text
        frm.ShowDialog()
        BUSCAR_E_ESCREVER_UM_CLIENTE(Navegacao.Codigo_do_momento)
        LISTAR_TODOS_PRODUTO_NO_CEXTo()
    End Sub

    Private Sub PREPARAR_AMBIENTE()
        'AQUI VAMOS MUDAR O TITULO DAS LISTAS E LEGENDAS CONFORME O TIPO DE ITEM
        Dim TipoItem As String = UCase(rodapeTipoItem.Text)
        ' "P", "PRODUTO" and "VD" get product captions, in any letter case. Every other type gets
        ' service captions.
        If TipoItem = "P" Or TipoItem = "PRODUTO" Or TipoItem = "VD" Then
            Label1.Text = "PRODUTOS EM STOCK"
            legendaNumeroItens.Text = "PRODUTOS NA FACTURA"
        Else
            Label1.Text = "SERVIÇOS DISPONÍVEIS"
            legendaNumeroItens.Text = "SERVIÇOS NA FACTURA"
        End If
    End Sub
    ''' <summary>
    ''' Handler for each basket row's ItemModificado event.
    ''' </summary>
    Private Sub RECARREGAR_VENDA(sender As Object, e As EventArgs)
        LISTAR_TODOS_PRODUTO_NO_CEXTo()
        LISTAR_TODOS_PRODUTOS_ACTIVOS()
    End Sub
#Region "BOTAOES DO CEXTO"

    Private Sub FrmTelaVenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'PREPARAR O TAMANHODA CAGETa
        Panel9.Height = contentorSalaProdutoPesquisa.Height

        'AQUI VAMOS DECIDIR SE O STATUS STRIP SERÁ VCISIVEL OU NÃO
        StatusStrip1.Visible = EstamosEmTeste

        'AQUI PREPARAMOS O NOME E LEGENDAS DOS BOTOES E LABELS
        PREPARAR_AMBIENTE()

        'AQUI PREPARAMOS O LAYOUT DO CEXTO PARA PODER DA SCROLL
        PREPARAR_O_LAYOUT_DO_CEXTO()

        'DAQUI PARA RAIXO VAMOS LISTIR OS DADOS NO CEXTO E NAS RESPECTIVAS LISTAS E LABELS
        LISTAR_TODOS_PRODUTOS_ACTIVOS()
        ' Load runs before the form is shown, so a customer dialog opened from here appears before
        ' this screen.
        INICIALIZAR_UMA_VENDA()

        'AQUI COLOCAMOS O FOCO NO TEXTO DO PRODUTO
        textoNomeProdutoPesquisa.Focus()

    End Sub

    Private Sub tabelaCEXTO_Resize(sender As Object, e As EventArgs) Handles tabelaCEXTO.Resize
        For Each ctrl As Control In tabelaCEXTO.Controls
            ctrl.Width = tabelaCEXTO.ClientSize.Width
        Next
    End Sub
    Private Sub ADICIONAR_ITEN_NO_CEXTO()

        'SEM PRODUTO SELECCIONADO NÃO HÁ O QUE ADICIONAR
        If tabelaPRODUTOS.SelectedRows.Count = 0 Then Exit Sub

        'AQUI VAMOS TERMINAR DE CONFIRGURAR TODO O BLOCO DE ADICIONAR PRODUTO
        Dim TemRetencao As Boolean = rodapeTemRetencao.Text

        Dim DataVenda As Date = Now.Date()
        Dim CodigoVenda As String = rodapeCodigoVenda.Text
        Dim CodigoTipoDocumento As String = rodapeCodigoTipoDocumento.Text
        Dim CodigoProduto As String = tabelaPRODUTOS.SelectedRows(0).Cells(1).Value
        ' Column 5 holds PrecoUnitarioComIVA from the listing. A price of zero or less is refused
        ' below.
        Dim PrecoNaoComIva As Double = tabelaPRODUTOS.SelectedRows(0).Cells(5).Value

        ' CInt rounds the raw stock to an integer before the check, using banker's rounding. A
        ' stock of 0.5 becomes 0 and is refused, while 0.6 becomes 1 and is accepted.
        Dim EstoqueAtual As Double = CInt(tabelaPRODUTOS.SelectedRows(0).Cells(6).Value)
        Dim EhServico As Boolean = tabelaPRODUTOS.SelectedRows(0).Cells(7).Value

        'AGORA VAMOS FAZER UMA CONDIÇÃO SE PODE ADICONAR OU NÃO 
        If PrecoNaoComIva > 0 Then

            'AQUI VAMOS DECIDIR O QUE FAZER
            Dim QuantidadeOriginal As Int32 = 1

            ' Services skip the stock test. Products need at least the one unit being added.
            If EstoqueAtual >= QuantidadeOriginal Or EhServico = True Then
                Dim Estoque As New Torvalor.EmpresaGERAL.Estoque(BUSCAR_STRING_DE_CONEXAO)
                Dim NomeEvento = "Durante a venda"
                Dim TemLogoEvento As Boolean = True
                Dim TemDataEvento As Boolean = True
                Dim CodigoUsuario As String = UsernameLogado
                Dim ListaDePopsAlterados11 As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)
                ' Stock is lowered before the sale line exists. The list of changed items returned
                ' here feeds both the cost (CMV) and ADICIONAR1, so the two must use the same
                ' list.
                ListaDePopsAlterados11 = Estoque.REDUZIR_PRODUTOS_NO_STOCK(BUSCAR_STRING_DE_CONEXAO, rodapeTipoItem.Text, CodigoTipoDocumento, CodigoProduto, QuantidadeOriginal, CodigoUsuario, NomeEvento, TemDataEvento, TemLogoEvento)
                Dim CalculadoraDeStock As New Torvalor.EmpresaGERAL.LoteamentoCALC(ListaDePopsAlterados11)

                'vamos prepara o calculo de metodica de custeio
                Dim CustoMercadoriaVendida As Double = 0
                CustoMercadoriaVendida = CalculadoraDeStock.CMV
                Dim CodigoDetalheVenda As String = DetalheDevenda.ADICIONAR1(CodigoVenda, TemRetencao, CodigoProduto, QuantidadeOriginal, CustoMercadoriaVendida, DataVenda, ListaDePopsAlterados11)

                'AGORA VAMOS RECARREGAR OS DADOS DA VENDA
                LISTAR_TODOS_PRODUTOS_ACTIVOS()
                ' The product list is reloaded first so its stock column shows the reduction, then
                ' the basket is rebuilt.
                LISTAR_TODOS_PRODUTO_NO_CEXTo()
            Else
                Dim mensagem2 As String = "Exte Produto não possui estoque suficiente para a quantidade que necessita!"
                MessageBox.Show(mensagem2, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim mensagem As String = "Não é permitido Adicionar prodtcom o preço Zero!"
            MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    Private Sub ADICIONAR_ITEN_NO_CEXTO_COM_BARCODE()

        'AQUI VAMOS TERMINAR DE CONFIRGURAR TODO O BLOCO DE ADICIONAR PRODUTO
        Dim CodigoDeBarra As String = textoPesquisaLeitor.Text
        Dim produtoComLeitor As New ProdutoComLeitor
        produtoComLeitor = ProdutoComLeitor.BUSCAR_UM_PRODUTO_POR_CODIGO(BUSCAR_STRING_DE_CONEXAO, CodigoDeBarra)

        ' The product code comes from the scanned barcode lookup. Retention follows the customer,
        ' as in the other add path.
        Dim CodigoProduto As String = produtoComLeitor.CodigoProduto
        Dim TemRetencao As Boolean = rodapeTemRetencao.Text
        Dim DataVenda As Date = Now.Date()
        Dim CodigoVenda As String = rodapeCodigoVenda.Text
        Dim CodigoTipoDocumento As String = rodapeCodigoTipoDocumento.Text
        Dim PrecoNaoComIva As Double = produtoComLeitor.PrecoDeVendaSemDesconto


        Dim EstoqueAtual As Double = CInt(produtoComLeitor.EstoqueActual)
        Dim EhServico As Boolean = produtoComLeitor.EhServico

        'AGORA VAMOS FAZER UMA CONDIÇÃO SE PODE ADICONAR OU NÃO 
        If PrecoNaoComIva > 0 Then

            'AQUI VAMOS DECIDIR O QUE FAZER
            Dim QuantidadeOriginal As Int32 = 1

            If EstoqueAtual >= QuantidadeOriginal Or EhServico = True Then
                Dim Estoque As New Torvalor.EmpresaGERAL.Estoque(BUSCAR_STRING_DE_CONEXAO)
                Dim NomeEvento = "Durante a venda"
                Dim TemLogoEvento As Boolean = True
                Dim TemDataEvento As Boolean = True
                Dim CodigoUsuario As String = UsernameLogado
                Dim ListaDePopsAlterados11 As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)
                ListaDePopsAlterados11 = Estoque.REDUZIR_PRODUTOS_NO_STOCK(BUSCAR_STRING_DE_CONEXAO, rodapeTipoItem.Text, CodigoTipoDocumento, CodigoProduto, QuantidadeOriginal, CodigoUsuario, NomeEvento, TemDataEvento, TemLogoEvento)
                Dim CalculadoraDeStock As New Torvalor.EmpresaGERAL.LoteamentoCALC(ListaDePopsAlterados11)

                'vamos prepara o calculo de metodica de custeio
                Dim CustoMercadoriaVendida As Double = 0
                CustoMercadoriaVendida = CalculadoraDeStock.CMV
                Dim CodigoDetalheVenda As String = DetalheDevenda.ADICIONAR1(CodigoVenda, TemRetencao, CodigoProduto, QuantidadeOriginal, CustoMercadoriaVendida, DataVenda, ListaDePopsAlterados11)

                'AGORA VAMOS RECARREGAR OS DADOS DA VENDA
                LISTAR_TODOS_PRODUTO_NO_CEXTo()
                ' The reader box is cleared only after a successful add, so the next scan starts
                ' empty.
                textoPesquisaLeitor.Clear()
            Else
                Dim mensagem2 As String = "Exte Produto não possui estoque suficiente para a quantidade que necessita!"
                MessageBox.Show(mensagem2, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim mensagem As String = "Não é permitido Adicionar prodtcom o preço Zero!"
            MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

        ADICIONAR_ITEN_NO_CEXTO()

    End Sub
    Private Sub INICIALIZAR_UMA_VENDA()

        'AQUI VAMOS DECLAARAR DUAS VARIWEIS DUPLICADAS PARA EVITAR ERROS
        Dim CodigoDeVenda1 As String = UCase(rodapeCodigoVendaAberta.Text)

        'AQUI VAMOS XIR CONDICIONAR O ENVIO OU NÃO PARA AGT
        legendaEnvioNaAGT.Text = Not EstamosEmContingenciaVoluntaria

        'AQUI VAMOS INICIALIZAAR A VENDA
        Dim CodigoDeVenda As String = UCase(rodapeCodigoVenda.Text)
        ' "NOVO" in either code, in any letter case, starts a new sale. Anything else resumes the
        ' sale held in rodapeCodigoVendaAberta.
        If CodigoDeVenda = "NOVO" Or CodigoDeVenda1 = "NOVO" Then

            'AQUI VAMOS DECLARAR AS VARIAVEIS PARA MOSTRAR A VENDA
            Dim CodigoCliente As String = rodapeCodigoCliente.Text
            Dim NomeCliente As String = "Consumidor Final"
            Dim CodigoTipoDoc As String = rodapeCodigoTipoDocumento.Text
            Dim NomeTipoDoc As String = "Factura"

            legendaNomeCliente2.Text = NomeCliente
            Dim TaxaRetencao As Double = 0
            Dim TaxaRetencaoFormatada As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(TaxaRetencao, True, "AOA", 4)

            'AGORA VAMOS DECLARAR AS VARIAVES ANTES DE INICIAR A VENDA
            Dim CodigoOperador As String = UsernameLogado
            Dim CodigoGaveta As String = CodigocaixaGaeral 'EXTE TALVEZ SE AFIGURE A CAIXA GERAL(shp)
            Dim CodigoGavetaInd As String = CodigocaixaIndividual
            Dim CodigoDeItem As String = rodapeTipoItem.Text 'determina se é PRODUTO ou SERVIÇO

            'AQUI VAMOS TROCAR A ACTIVIDADE ECONOMICA
            Dim CodigoAtividadeEconomica As String = CodigoActividadeEconomicaAGT
            Dim CodigoSentinel As String = "Vazio"
            Dim CodigoSentinel2 As String = "Vazio"

            'AGORA VAMOS DECLARAR A VARIAVEL QUE INICIALIZARÁ A VENDA
            Dim CodigoVenda1 As String = Venda.INICIALIZAR_VENDA1(CodigoDeItem, CodigoAtividadeEconomica, CodigoCliente,
                                                                  CodigoOperador, CodigoGaveta, CodigoGavetaInd, CodigoTipoDoc, CodigoSentinel, CodigoSentinel2)

            'AGORA VAMOS VOTAR ESTE CODIGO NO TEXTO
            rodapeCodigoVenda.Text = CodigoVenda1

            'AGORA VAMOS PASSAR PARA SELECIONAR O CLIENTE
            If rodapeCodigoTipoDocumento.Text <> "FR" Then
                ' Documents other than "FR" must go through customer selection. "FR" keeps the
                ' customer code already in the footer.
                IR_PARA_BUSCAR_CLIENTE()
            Else
                BUSCAR_E_ESCREVER_UM_CLIENTE(CodigoCliente)
            End If
        Else
            ' The open sale becomes the working sale. rodapeCodigoCliente must already hold its
            ' customer before this screen loads.
            rodapeCodigoVenda.Text = rodapeCodigoVendaAberta.Text
            BUSCAR_E_ESCREVER_UM_CLIENTE(rodapeCodigoCliente.Text)
            LISTAR_TODOS_PRODUTO_NO_CEXTo()
        End If
    End Sub
    Private Sub botaoAdicionarNoCexto_Click(sender As Object, e As EventArgs) Handles botaoAdicionarNoCexto.Click
        ADICIONAR_ITEN_NO_CEXTO()
    End Sub
    Private Sub CONTINUAR_PARA_PAGAMENTO()

        'AQUI VAXCMOS CONDICIONAR PARA SO PASSAR QUANCO HOUVER PEO MENSO UM ITEM NO CEXTO
        Dim QuantidadeDeItens As Int32 = CInt(Val(rodapeQuantidadeItens.Text))
        If QuantidadeDeItens > 0 Then
            Dim FrmPAY As New FrmTelaVendaPagamento
            FrmPAY.rodapeCodigoVenda.Text = rodapeCodigoVenda.Text
            FrmPAY.rodapeCodigoTipoDocumento.Text = rodapeCodigoTipoDocumento.Text
            FrmPAY.rodapeEnviarNaAGT.Text = legendaEnvioNaAGT.Text
            FrmPAY.rodapeCodigoCliente.Text = rodapeCodigoCliente.Text
            ' This form closes once the payment dialog returns, whatever happened in it.
            FrmPAY.ShowDialog()
            FrmPAY.Dispose()

            'AQUI FECHAMOS A VENDA
            Me.Close()
        Else
            Dim mensagem As String = "Para concluir a venda, deve haver pelo menos 1 item no Cesto!"
            MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    Private Sub botaoTrocarCliente_Click(sender As Object, e As EventArgs) Handles botaoTrocarCliente.Click

        IR_PARA_BUSCAR_CLIENTE()

    End Sub
    Private Sub CANCELAR_VENDA()

        'AQUI VAMOS VISUALIZAR UMA PERGUNTA
        Dim MensagemPergunta As String = "Tem certeza de que deseja cancelar esta venda?"
        Dim resposta = MessageBox.Show(MensagemPergunta, "Cancelamento de venda!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If resposta = DialogResult.Yes Then 'AQUI VAMOS BUSCAR OS RESULTADOS

            Dim CodigoVenda As String = rodapeCodigoVenda.Text
            Dim VD1 As New VendasDetalhes(BUSCAR_STRING_DE_CONEXAO)

            ' All lines are removed before the sale record itself. The form closes only when
            ' EXCLUIR_VENDA reports success.
            Dim ExcluiuTodositens As Int32 = VD1.EXCLUIR_TODOS_ITENS(rodapeTipoItem.Text, CodigoVenda, UsernameLogado)
            'VAMOS EXCLUIR 
            Dim ok As Boolean = Venda.EXCLUIR_VENDA(CodigoVenda)

            If ok = True Then

                Dim mensagem As String = "A VENDA FOI CANCELADA!"
                MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                'AQUI FECHAMOS A VENDA
                Me.Close()
            Else
                Dim mensagem As String = "Não foi possível Concluir a Operação!"
                MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End If

    End Sub
    Private Sub legendaNomeCliente2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles legendaNomeCliente2.LinkClicked
        IR_PARA_BUSCAR_CLIENTE()
    End Sub
    Private Sub RecarregharOCarrinhoDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecarregharOCarrinhoDeCompraToolStripMenuItem.Click
        LISTAR_TODOS_PRODUTO_NO_CEXTo()
    End Sub
    Private Sub RECARREGARESTOQUEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RECARREGARESTOQUEToolStripMenuItem.Click
        LISTAR_TODOS_PRODUTOS_ACTIVOS()
    End Sub
    Private Sub IR_PARA_EDICAO()

        Dim motivo1 As String = "Decidiu editar os dados do produto! O nome ou o preço poderá ser alterado." & vbNewLine
        Dim motivo2 As String = "Se exixtir quantidade no arrinho de compras, será removido" & vbNewLine & vbNewLine & vbNewLine
        Dim motivo3 As String = "DESEJA EDITAR, MESMO ASSIM?"
        Dim motivoFinal As String = motivo1 & motivo2 & motivo3
        Dim resposta = MessageBox.Show(motivoFinal, "Cancelamento de venda!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        'AQUI VAMOS FAZER AS CONDIÇOES
        If resposta = DialogResult.Yes Then

            'aqui vamos ver se o cara escolheu algum iptem
            If tabelaPRODUTOS.SelectedRows.Count = 1 Then

                'aqui vamos decalra umas variaveis
                Dim CodigoVenda As String = rodapeCodigoVenda.Text
                Dim CodigoProduto As String = tabelaPRODUTOS.SelectedRows(0).Cells(1).Value
                Dim TipoProduto As String = UCase(rodapeTipoItem.Text)

                'cancelar esta venda especifica
                Dim CodigoOperador As String = UsernameLogado
                Dim CodigoSentinela As Boolean = True 'QUER DIZER RECRRETAR O ITEM ROBADO DO STOCK
                Dim MotivoEvento As String = "Devolução, durante a venda"

                'excluir este item do cosompivel cexto
                Dim VD1 As New VendasDetalhes(BUSCAR_STRING_DE_CONEXAO)
                Dim Condicao As String = "Novo"
                ' The selected product's line is removed from the open sale before the editor
                ' opens, and the question above warns of this. The removal happens even when the
                ' item type turns out to be invalid.
                Dim Excluio As String = VD1.EXCLUIR_ITEM1(rodapeTipoItem.Text, CodigoVenda,
                                                           CodigoProduto, Condicao, CodigoOperador, CodigoSentinela, MotivoEvento)

                'identificar o tipo de venta
                If TipoProduto = "P" Or TipoProduto = "PRODUTO" Or TipoProduto = "VD" Then
                    Dim frm As New FrmProdutoVDRG
                    frm.rodapeCodigoProduto.Text = CodigoProduto
                    frm.rodapeStringDeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO
                    frm.ShowDialog()
                    LISTAR_TODOS_PRODUTO_NO_CEXTo()
                    LISTAR_TODOS_PRODUTOS_ACTIVOS()
                ElseIf TipoProduto = "S" Or TipoProduto = "SERVIÇO" Or TipoProduto = "SERVICO" Or TipoProduto = "PS" Then

                    Dim frm As New FrmProdutosPSRG
                    frm.rodapeCodigoProduto.Text = CodigoProduto
                    frm.rodapeStringDeConexaoPrincipal.Text = BUSCAR_STRING_DE_CONEXAO
                    frm.ShowDialog()

                    'aqui actualizar a grelha
                    LISTAR_TODOS_PRODUTO_NO_CEXTo()    'VAI SUMIR POIS O PRODUTO FOI REMOVIDO
                    LISTAR_TODOS_PRODUTOS_ACTIVOS()
                Else
                    Dim mensagem32 As String = "o tipo de item não é válido. Deve ser P ou S!"
                    MessageBox.Show(mensagem32, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Dim mensagem32 As String = "Por favor seleccione um serviço para ser editado!"
                MessageBox.Show(mensagem32, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing is saved or removed here. The sale stays open and can be resumed through
    ''' rodapeCodigoVendaAberta.
    ''' </summary>
    Private Sub PAUSAR_A_EMISSAO()
        'AQUI VAMOS VISUALIZAR UMA PERGUNTA
        Dim motivo1 As String = "Esta opção permite manter o documento aberto."
        Dim motivo2 As String = "E posteriormente poderá ser retomada!" & vbNewLine & vbNewLine & "Deseja pausar a emissão do documento?"
        Dim motivoFinal As String = motivo1 & motivo2
        Dim resposta = MessageBox.Show(motivoFinal, "Confirmação de reinício!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If resposta = DialogResult.Yes Then 'AQUI VAMOS BUSCAR OS RESULTADOS

            'AQUI FECHAMOS A VENDA
            Me.Close()

        End If

    End Sub

    Private Sub EditarProdutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarProdutoToolStripMenuItem.Click

        IR_PARA_EDICAO()

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)

        LISTAR_TODOS_PRODUTO_NO_CEXTo()

    End Sub
    Private Sub botaoConcluir_Click(sender As Object, e As EventArgs) Handles botaoConcluir.Click
        CONTINUAR_PARA_PAGAMENTO()
    End Sub

    Private Sub botaoPausarVenda_Click(sender As Object, e As EventArgs) Handles botaoPausarVenda.Click
        PAUSAR_A_EMISSAO()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        CANCELAR_VENDA()
    End Sub

    Private Sub textoNomeProdutoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoNomeProdutoPesquisa.TextChanged
        ' Every keystroke in the search box reloads the list from the database.
        LISTAR_TODOS_PRODUTOS_ACTIVOS()
    End Sub
    Private Sub tabelaPRODUTOS_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellDoubleClick

        ADICIONAR_ITEN_NO_CEXTO()

    End Sub
    Private Sub textoPesquisaLeitor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoPesquisaLeitor.KeyPress
        'AQUI VAMOS RECEBER DO LEITOR A ENTER 
        If e.KeyChar = vbCr Then
            ' Barcode readers end each code with Enter, which is what triggers the add.
            ADICIONAR_ITEN_NO_CEXTO_COM_BARCODE()
        End If

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        'AQUI VAMOS FAZER UMA VIRIGULA PARA FOCAR NO TEXTO
        If TabControl1.SelectedIndex = 0 Then
            ' BeginInvoke defers the focus until the tab switch has finished. Focus set inside
            ' this event can be taken back by the tab control.
            Me.BeginInvoke(New Action(Sub() textoNomeProdutoPesquisa.Focus()))

        ElseIf TabControl1.SelectedIndex = 1 Then
            Me.BeginInvoke(New Action(Sub() textoPesquisaLeitor.Focus()))
        End If
    End Sub
#End Region



End Class
