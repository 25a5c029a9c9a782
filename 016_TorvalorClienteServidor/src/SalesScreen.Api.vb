' Fills a sales screen's lists, client, payment method and current sale lines, and adds products
' to the sale. Each routine reads the footer field rodapeConexao. When it reads "API", the routine
' posts a JSON body to a local HTTP service through EnviarDadosAsync; otherwise it asks CriaJson
' for the JSON, passing that footer text. Both paths feed the same converter, so they must return
' the same shape. Hidden footer text boxes carry state between routines, such as the sale code,
' client code and payment method id, and adding an item ends by reloading the sale lines, which
' recomputes the totals panel.
Imports Newtonsoft.Json


Partial Public Class SalesScreen
    Inherits Form

    ''' <summary>
    ''' Refills comboFormaPagamento with payment method names; the API request body is fixed and
    ''' does not depend on anything on the form.
    ''' </summary>
    Private Async Sub LISTAR_FORMAS_DE_PAGAMENTO()

        Dim rodapeConexao As String = Me.rodapeConexao.Text
        Dim json As String = "Vazio"
        If rodapeConexao = "API" Then

            Dim produto As New BalcaoFormaPagamento With {
                     .CodigoCliente = "1",
                     .NomeCliente = "João"
            }

            Dim json1 As String = JsonConvert.SerializeObject(produto)

            json = Await EnviarDadosAsync("http://localhost:8080/listarnomesdeformasdepagamento", json1)

        Else
            json = CriaJson.CRIAR_JSON_DE_LISTA_DE_NOMES_DE_formas(rodapeConexao)


        End If

        Dim produtosLista As New List(Of String)
        produtosLista = BalcaoFormaPagamento.CONVERTER_JSON_PARA_LISTA_DE_STRING(json)

        ' Cleared first so a repeated call replaces the names rather than appending duplicates.
        Me.comboFormaPagamento.Items.Clear()

        For Each produto In produtosLista


            Me.comboFormaPagamento.Items.Add(produto)
        Next


    End Sub

    ''' <summary>
    ''' Starts the sale on the server and keeps its code in rodapeCodigoVenda. Without the API the
    ''' sale code set by the caller stays.
    ''' </summary>
    Private Async Sub INICIALIZAR_VENDA()
        If Me.rodapeConexao.Text = "API" Then
            ' Client code, user name and document type are read from the footer, so those fields
            ' must be filled before the sale is started.
            Dim json1 As String = JsonConvert.SerializeObject(New Dictionary(Of String, String) From {
                {"CodigoCliente", Me.rodapeCodigoCliente.Text}, {"Username", Me.rodapeUsername.Text}, {"CodigoTipoDocumento", Me.rodapeCodigoTipoDocumento.Text}})
            Dim Resp As Resposta = Resposta.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Await EnviarDadosAsync("http://localhost:8080/inicializarvenda", json1))
            ' On any answer other than "Sucesso", the previous value of rodapeCodigoVenda is kept
            ' unchanged.
            If Resp.Resposta = "Sucesso" Then Me.rodapeCodigoVenda.Text = Resp.Codigo
        End If
    End Sub

    ''' <summary>
    ''' Reloads tabelaPRODUTOS with the products from the chosen source; as with the payment list,
    ''' the API body is fixed.
    ''' </summary>
    Private Async Sub LISTAR_TODOS_PRODUTOS()

        Dim rodapeConexao As String = Me.rodapeConexao.Text
        Dim json As String = "Vazio"
        If rodapeConexao = "API" Then

            Dim produto As New BalcaoCliente With {
                     .CodigoCliente = "1",
                     .NomeCliente = "João"
            }

            Dim json1 As String = JsonConvert.SerializeObject(produto)


            json = Await EnviarDadosAsync("http://localhost:8080/listarprodutos", json1)

        Else
            json = CriaJson.CRIAR_LISTA_DE_PRODUTOS(rodapeConexao)


        End If

        Dim produtosLista As New List(Of BalcaoProduto)
        produtosLista = BalcaoProduto.CONVERTER_DE_JSON_PARA_LISTA(json)

        Me.tabelaPRODUTOS.Rows.Clear()

        For Each produto In produtosLista

            Dim codigoProduto As String = produto.CodigoProduto
            Dim NomeProduto As String = produto.NomeProduto
            Dim Estoque As String = produto.EstoqueActual
            Dim PrecoVenda As String = produto.PrecoVenda

            ' Column order is a constant 1, then code, name, sale price and stock;
            ' CRIAR_JSON_DO_ITEM takes the code and name from cells 1 and 2 of the selected row.
            Me.tabelaPRODUTOS.Rows.Add(1, codigoProduto, NomeProduto, PrecoVenda, Estoque)
        Next


    End Sub

    ''' <summary>
    ''' Looks up a client by the code typed into rodapeCodigoVenda and writes its code, name and
    ''' phone to the screen.
    ''' </summary>
    Private Async Sub BUSCAR_E_ESCREVER_UM_CLIENTE1()
        Dim codigodigitado As String = Me.rodapeCodigoVenda.Text

        ' "NOVO" in any letter case, since the text is upper-cased before comparing, skips the
        ' lookup and leaves the client fields as they are.
        If UCase(codigodigitado) = "NOVO" Then
        Else
            Dim rodapeConexao As String = Me.rodapeConexao.Text
            Dim json As String = "Vazio"

            If rodapeConexao = "API" Then
                ' The typed code is passed as all three arguments of the standard request.
                Dim json1 As String = EnvioPadrao.CRIAR_RESPOSTA_JSON(codigodigitado, codigodigitado, codigodigitado)
                json = Await EnviarDadosAsync("http://localhost:8080/buscarumcliente", json1)
            Else
                json = CriaJson.BUSCAR_UM_CLIENTE(rodapeConexao, codigodigitado)
            End If
            Dim cliente As New DadosDoCliente
            cliente = DadosDoCliente.CONVERTER_DE_JSON_PARA_CLASSE(json)
            Dim codigo As String = cliente.CodigoCliente
            Dim nome As String = cliente.NomeCliente

            Me.rodapeCodigoCliente.Text = codigo
            Me.legendaNomeCliente2.Text = nome
            Me.legendaTelefone.Text = cliente.TelefoneCliente

        End If

    End Sub

    ''' <summary>
    ''' Resolves the text in comboFormaPagamento to its id and stores it in rodapeIdForma; when the
    ''' combo has no text, nothing is looked up.
    ''' </summary>
    Private Async Sub BUSCAR_E_ESCREVER_UMA_FORMA_DE_PAGAMENTO()
        Dim codigoFormaDigitado As String = Me.comboFormaPagamento.Text

        If UCase(codigoFormaDigitado) = "" Then
        Else
            Dim rodapeConexao As String = Me.rodapeConexao.Text
            Dim json As String = "Vazio"

            If rodapeConexao = "API" Then
                Dim json1 As String = EnvioPadrao.CRIAR_RESPOSTA_JSON(codigoFormaDigitado, codigoFormaDigitado, codigoFormaDigitado)
                json = Await EnviarDadosAsync("http://localhost:8080/buscarumaformadepagamento", json1)
            Else
                json = CriaJson.BUSCAR_UMA_FORMA_DE_PAGAMENTO(rodapeConexao, codigoFormaDigitado)
            End If
            Dim dadosForma As New FormaDados
            dadosForma = FormaDados.CONVERTER_DE_JSON_PARA_CLASSE(json)


            Me.rodapeIdForma.Text = dadosForma.CodigoForma


        End If

    End Sub

    ''' <summary>
    ''' Reloads the lines of the current sale into tabelaPRODUTOSDOCEXTO and recomputes every total
    ''' from them; offline only the sale code is used, while the API request also carries the client
    ''' code and item type.
    ''' </summary>
    Private Async Sub LISTAR_PRODUTOS_DO_CEXTO()
        Dim codigoVenda As String = Me.rodapeCodigoVenda.Text
        Dim codigoTipoItem As String = Me.rodapeTipoItem.Text
        Dim codigoCliente As String = Me.rodapeCodigoCliente.Text

        Dim rodapeConexao As String = Me.rodapeConexao.Text
        Dim json As String = "Vazio"
        If rodapeConexao = "API" Then
            Dim json1 As String = DadosListarProdutosDoCexto.CRIAR_JSON_PARA_LISTAR_CEXTO(codigoVenda, codigoCliente, codigoTipoItem)
            json = Await EnviarDadosAsync("http://localhost:8080/listarprodutosdavenda", json1)

        Else
            json = CriaJson.CRIAR_LISTA_DE_DETALHES(rodapeConexao, codigoVenda)

        End If

        Dim PRODUTOSLISTACOMPLETA As New List(Of BalcaoDetalheVendaCompleto)
        PRODUTOSLISTACOMPLETA = BalcaoDetalheVendaCompleto.CONVERTER_DE_JSON_PARA_LISTA(json)
        Me.tabelaPRODUTOSDOCEXTO.Rows.Clear()
        ' contagem numbers the rows from 1 in list order, independent of the item codes, which go
        ' in the last column.
        Dim contagem As Integer = 0
        For Each produto In PRODUTOSLISTACOMPLETA
            contagem += 1
            Dim codigoItem As String = produto.CodigoItemVenda
            Dim codigoProduto As String = produto.CodigoProduto
            Dim nomeProduto As String = produto.NomeProduto
            Dim quantidade As String = produto.Quantidade
            Dim preco As String = produto.PrecoUnitario


            Me.tabelaPRODUTOSDOCEXTO.Rows.Add(contagem, codigoProduto, nomeProduto, preco, quantidade, codigoItem)
        Next
        ' The totals that IR_PARA_CONCLUIR_A_VENDA reads and the panel shows, in kwanza, from these lines and their unit commercial discount.
        Dim Bruto As Double = PRODUTOSLISTACOMPLETA.Sum(Function(P) P.Quantidade * P.PrecoUnitario)
        Dim Desconto As Double = PRODUTOSLISTACOMPLETA.Sum(Function(P) P.Quantidade * P.DescontoComercial)
        Dim Iva As Double = PRODUTOSLISTACOMPLETA.Sum(Function(P) P.Quantidade * (P.PrecoUnitario - P.DescontoComercial) * P.TaxaIva / 100)
        ' Example with one line of quantity 2, unit price 1000, discount 100 and rate 14: Bruto
        ' 2000, Desconto 200, Iva 2 × 900 × 14 / 100 = 252, Total 2052, which is under the limit,
        ' so Retencao is 0 and 2052 is due; a Total of exactly 20000 also withholds nothing,
        ' because the comparison is strict.
        Dim Total As Double = Bruto - Desconto + Iva
        ' Withholding only above 20000, as in 001's DetalheVendaResumo27.
        Dim Retencao As Double = If(Total > 20000, PRODUTOSLISTACOMPLETA.Sum(Function(P) P.Quantidade * P.ValorUnitarioRetencao), 0)
        ' Footer fields receive the raw Double values converted to text, while the legenda labels
        ' below get the formatted amounts; an empty list leaves every total at 0.
        Me.rodapeTotalSemDesconto.Text = Bruto
        Me.rodapeDescontoComercial.Text = Desconto
        Me.rodapeTotalComDescontoSemIva.Text = Bruto - Desconto
        Me.rodapeTotalIVA.Text = Iva
        Me.rodapeTotalComDescontoComIVA.Text = Total
        Me.rodapeRetencao.Text = Retencao
        Me.rodapeValorFinalmente.Text = Total - Retencao
        ' Currency is fixed to AOA at a rate of 1 for every sale.
        Me.rodapeCodigoMoeda.Text = "AOA"
        Me.rodapeTaxaMoeda.Text = "1"
        Me.legendaTotalBruto.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Bruto, False, "AOA", 4)
        Me.legendaDescontoComercial.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Desconto, False, "AOA", 4)
        Me.legendaIVA.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Iva, False, "AOA", 4)
        Me.legendaTotalAteIVA.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Total, False, "AOA", 4)
        Me.legendaretencaoNaFonte.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Retencao, False, "AOA", 4)
        Me.legendaTotalPorPagar.Text = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Total - Retencao, False, "AOA", 4)


    End Sub

    ''' <summary>
    ''' Adds the product selected in tabelaPRODUTOS to the current sale as one unit, then reloads
    ''' the sale lines; a row must be selected and rodapeTemRetencao must hold text that CBool
    ''' accepts, or these reads throw.
    ''' </summary>
    Private Async Sub CRIAR_JSON_DO_ITEM()
        Dim temretencao As Boolean = CBool(Me.rodapeTemRetencao.Text)
        Dim hoje As Date = Now.Date

        Dim codigoVenda As String = Me.rodapeCodigoVenda.Text
        Dim codigoProduto As String = Me.tabelaPRODUTOS.SelectedRows(0).Cells(1).Value
        Dim nomeProduto As String = Me.tabelaPRODUTOS.SelectedRows(0).Cells(2).Value
        Dim estoque As Double = CType(Me.tabelaPRODUTOS.SelectedRows(0).Cells(5).Value, Double)


        Dim preco As Double = CType(Me.tabelaPRODUTOS.SelectedRows(0).Cells(6).Value, Integer)

        Dim retido As Boolean = CType(Me.tabelaPRODUTOS.SelectedRows(0).Cells(7).Value, Boolean)
        Dim quantidade As Integer = 1

        ' Each call builds a new item with code "Novo", type "P" and quantity 1, so choosing the
        ' same product twice sends two separate addition requests.
        Dim produtoAGuardar As New BalcaoDetalheVenda With
                {
                .CodigoItem = "Novo",
                .TipoItem = "P",
                .CodigoProduto = codigoProduto,
                .CodigoVenda = codigoVenda,
                .Quantidade = quantidade,
                .NomeProduto = nomeProduto
                }


        Dim json As String = BalcaoDetalheVenda.CONVERTER_OBJETO_PARA_JSON(produtoAGuardar)
        Dim rodapeConexao As String = Me.rodapeConexao.Text
        Dim json1 As String = "Vazio"
        If rodapeConexao = "API" Then
            json1 = Await EnviarDadosAsync("http://localhost:8080/adicionaritemdevenda", json)
        Else
            ' Without the API, a message is shown and a fixed response is built locally instead of
            ' calling the service.
            MessageBox.Show("Direito na BD")
            json1 = Resposta.CRIAR_RESPOSTA_JSON(True, "0000")
        End If


        Dim respostaRecebida As New Resposta
        respostaRecebida = Resposta.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(json1)

        ' Called without Await; being an Async Sub, this call returns to here once the reload
        ' reaches its first Await, and the reload finishes afterwards.
        LISTAR_PRODUTOS_DO_CEXTO()


    End Sub

End Class
