''' <summary>
''' Keeps the line items of sale documents in tb03DetalheVendaMercadorias over OleDb. Each method
''' opens its own connection from BUSCAR_STRING_DE_CONEXAO and closes it at the end. ADICIONAR1 is
''' the central writer: it reads the product's current price, tax and retention data from
''' ProdutoResumo and, after a check with JA_EXISTE_ESTE_PRODUTO_NO_SEXTO, either inserts a new line
''' or adds to the existing line found by BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA. It then
''' records the given batches against that line. The two copy methods feed each source line through
''' ADICIONAR1, and the other methods change, zero, delete or re-tag single lines by
''' CodigoItemVenda. Every query binds values through ADICIONAR_PARAMETRO, so the order of those
''' calls must follow the order of the ? marks.
''' </summary>
Public Class DetalheDevenda

    ''' <summary>
    ''' Returns the CodigoItemVenda of the line that now holds the product on IdVenda50, whether
    ''' that line is new or already existed. Price, tax, discount, retention and guarantee fields
    ''' come from the product record at call time. Only quantity, CMV, date and batches come from
    ''' the arguments.
    ''' </summary>
    Public Shared Function ADICIONAR1(ByVal IdVenda50 As String, ByVal tEMrETENCAO50 As Boolean, ByVal IdProduto50 As String, ByVal Quantidade50 As Double, ByVal CMV50 As String, ByVal Data50 As Date, ByVal Lista_de_Lotes50 As List(Of Torvalor.EmpresaGERAL.ItemDetalhe)) As String
        'House Keeping

        Dim ProdutoRe As New ProdutoResumo
        ' This one lookup feeds every product-derived value written by the insert below, so a
        ' later change to the product affects only lines created after it.
        ProdutoRe = ProdutoResumo.BUSCAR_UM_PRODUTO(IdProduto50)

        Dim PrecoUnitario As Double = ProdutoRe.PrecoSemDescontoUnitarioSemIVA
        Dim NomeDoProduto As String = ProdutoRe.NomeProduto
        Dim ImpostoDeConsumo As Double = ProdutoRe.Imposto
        Dim TaxaDoImpostoDeConsumo As Double = ProdutoRe.TaxataImposto
        Dim DescontoComercial As Double = ProdutoRe.Desconto
        Dim NomeUnidadeProduto As String = ProdutoRe.NomeUnidadeProduto

        Dim MotivoDaIsensao As String = ProdutoRe.Motivo
        Dim CodigoMotivo As String = ProdutoRe.CodigoMotivo
        Dim TempoDeGarantia As Integer = ProdutoRe.Tempogarantia
        Dim CodigoDoImposto As String = ProdutoRe.CodigoImpostoAGT
        Dim NomeDoImposto As String = ProdutoRe.NomeImposto
        Dim CodigoCategoriaImposto As String = ProdutoRe.CodigoCategoriaImposto
        Dim TaxaDoDesconto As Double = ProdutoRe.TaxaDesconto
        Dim EhServico As Boolean = ProdutoRe.EhServico
        Dim TaxaRetencao As Double = ProdutoRe.TaxaRetencao
        Dim ValorUnitarioRetencao As Double = ProdutoRe.ValorRetencao
        Dim NomeRetencao As String = ProdutoRe.NomeRetencao
        ' A new line starts with no credit-note link: CodigoContraVenda and MotivoDaEmissao are
        ' both written as "Vazio", and QuantidadeContravendida as 0.
        ' ADICIONAR_TODOS_DETALHES_DA_VENDA_PARA_NC later reads QuantidadeContravendida as the
        ' quantity to copy.
        Dim MotivoDaEmissao As String = "Vazio"
        Dim QuantidadeContravendida As Double = 0.0
        Dim CodigoRetencaoAGT As String = ProdutoRe.cODIGOrETENCAOagt
        Dim NomeRetencaoAGT As String = ProdutoRe.NomeRetencaoagt

        Dim IdDetalhe As String
        ' Keeps one row per sale and product: a product already on the sale is merged into its
        ' existing line instead of getting a second row.
        If JA_EXISTE_ESTE_PRODUTO_NO_SEXTO(IdVenda50, IdProduto50) = False Then
            Dim ConStr1 As String
            ConStr1 = BUSCAR_STRING_DE_CONEXAO()
            ' The new number fills the Numeracao column and also builds the line code; for example
            ' 17 gives "AIt0017".
            Dim Numeracao1 As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(ConStr1, "tb03DetalheVendaMercadorias", "Numeracao")
            IdDetalhe = "AIt00" & Numeracao1

            Dim Connection As New System.Data.OleDb.OleDbConnection
            Dim com As New System.Data.OleDb.OleDbCommand
            Connection.ConnectionString = ConStr1
            Connection.Open()
            Try

            ' The column list holds 31 names, and the VALUES text built from Str10 to Str17 must
            ' keep the same count and order.
            Dim Str1 As String = "Numeracao, CodigoItemVenda, CodigoVenda, CodigoProduto,"
            Dim Str2 As String = "PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo,TaxaDoImpostoDeConsumo, DataRegistoDiario, "
            Dim Str4 As String = "DesignacaoDoProduto, ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, "
            Dim Str5 As String = "DescontoComercial, TempoDeGarantia, CodigoDoImposto, NomeDoImposto,"
            Dim Str6 As String = "CodigoCategoriaImposto, MarcadoParaNc, TaxaDoDesconto,"
            Dim Str7 As String = "TaxaRetencao, ValorUnitarioRetencao, NomeRetencao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT, CodigoTipoRetencao,"
            Dim Str8 As String = "CodigoContraVenda, QuantidadeContravendida, MotivoDaEmissao" '' Sugestao

            Dim Str9 As String = Str1 & Str2 & Str4 & Str5 & Str6 & Str7 & Str8
            ' The values mix text written straight into the SQL (prices, quantity, rates, date,
            ' guarantee, the False flag) with 15 ? marks bound below. ValorDesconto and
            ' DescontoComercial both receive DescontoComercial.
            Dim Str10 As String = Numeracao1 & ", ?, ?, ?,"
            Dim Str11 As String = "'" & PrecoUnitario & "', '" & Quantidade50 & "', ?, '" & ImpostoDeConsumo & "',"
            Dim Str12 As String = "'" & TaxaDoImpostoDeConsumo & "', '" & Data50 & "', ?,"
            Dim Str13 As String = "'" & DescontoComercial & "', ?, ?,"
            Dim Str14 As String = "?, '" & DescontoComercial & "', " & TempoDeGarantia & ","
            Dim Str15 As String = "?, ?, ?,"
            Dim Str16 As String = "False, '" & TaxaDoDesconto & "', '" & TaxaRetencao & "', '" & ValorUnitarioRetencao & "', ?, ?, ?, ?,"
            Dim Str17 As String = "'" & MotivoDaEmissao & "', '" & QuantidadeContravendida & "', '" & MotivoDaEmissao & "'"

            Dim Str18 As String = Str10 & Str11 & Str12 & Str13 & Str14 & Str15 & Str16 & Str17

            Dim Str19 As String = "INSERT INTO tb03DetalheVendaMercadorias (" & Str9 & ") VALUES (" & Str18 & ")"

            com.CommandText = Str19
            com.CommandType = System.Data.CommandType.Text
            com.Connection = Connection
            ' OleDb binds by position, so this sequence follows the ? marks from left to right:
            ' line code, sale, product, CMV, name, unit, exemption reason and code, tax code, name
            ' and category, retention name, retention AGT code and description, and retention
            ' type.
            ADICIONAR_PARAMETRO(com, IdDetalhe)
            ADICIONAR_PARAMETRO(com, IdVenda50)
            ADICIONAR_PARAMETRO(com, IdProduto50)
            ADICIONAR_PARAMETRO(com, CMV50)
            ADICIONAR_PARAMETRO(com, NomeDoProduto)
            ADICIONAR_PARAMETRO(com, NomeUnidadeProduto)
            ADICIONAR_PARAMETRO(com, MotivoDaIsensao)
            ADICIONAR_PARAMETRO(com, CodigoMotivo)
            ADICIONAR_PARAMETRO(com, CodigoDoImposto)
            ADICIONAR_PARAMETRO(com, NomeDoImposto)
            ADICIONAR_PARAMETRO(com, CodigoCategoriaImposto)
            ADICIONAR_PARAMETRO(com, NomeRetencao)
            ADICIONAR_PARAMETRO(com, CodigoRetencaoAGT)
            ADICIONAR_PARAMETRO(com, NomeRetencaoAGT)
            ADICIONAR_PARAMETRO(com, ProdutoRe.CodigoTipoRetencao)
            ' Runs the insert; the Finally below closes the connection whether or not this throws.
            Dim DADOS As System.Data.OleDb.OleDbDataReader = com.ExecuteReader

            Finally
                Connection.Close()
            End Try
        Else
            ' This branch runs only when the product is already on the sale, which
            ' BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA needs because it reads the first row
            ' without checking. The update below adds quantity and CMV only, so the line keeps the
            ' price and tax fields it was created with.
            IdDetalhe = DetalheDevenda.BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA(IdVenda50, IdProduto50)

            Dim ConStr3 As String = BUSCAR_STRING_DE_CONEXAO()
            Dim Connection3 As New System.Data.OleDb.OleDbConnection
            Dim com3 As New System.Data.OleDb.OleDbCommand
            Connection3.ConnectionString = ConStr3
            Connection3.Open()
            Try

            Dim Str23 As String
            ' Quantity and CMV accumulate: a line with 3 units and CMV 150, given 2 more at CMV
            ' 100, becomes 5 units with CMV 250.
            Dim Str21 As String = "Quantidade = Quantidade + '" & Quantidade50 & "', CMV = CMV + ?"
            ' Matching line code, sale and product together limits the update to the one line
            ' found above.
            Dim Str22 As String = "CodigoItemVenda = ? and CodigoVenda = ? and CodigoProduto = ?"

            Str23 = "UPDATE tb03DetalheVendaMercadorias SET " & Str21 & " WHERE " & Str22 + ""
            com3.CommandText = Str23
            com3.CommandType = System.Data.CommandType.Text
            com3.Connection = Connection3
            ADICIONAR_PARAMETRO(com3, CMV50)
            ADICIONAR_PARAMETRO(com3, IdDetalhe)
            ADICIONAR_PARAMETRO(com3, IdVenda50)
            ADICIONAR_PARAMETRO(com3, IdProduto50)
            Dim dados3 As System.Data.OleDb.OleDbDataReader = com3.ExecuteReader
            Dim Resultado3 As Integer = dados3.RecordsAffected

            Dim Resposta3 As String = "Vazio"

            ' Exactly one changed row counts as success; otherwise a message box appears. Either
            ' way ADICIONAR1 goes on to the batches and returns IdDetalhe.
            If Resultado3 = 1 Then
                Resposta3 = "Sucesso"
            Else
                Resposta3 = "Vazio"
                MessageBox.Show("Falha ao tentar Incrementar!")
            End If


            Finally
                Connection3.Close()
            End Try
        End If


        Dim Yah As Torvalor.EmpresaGERAL.ItemDetalhe
        Yah = New Torvalor.EmpresaGERAL.ItemDetalhe(BUSCAR_STRING_DE_CONEXAO())

        ' Batches attach to IdDetalhe in both branches, so on a merge they join the batches
        ' already on that line. An empty list, as the credit-note copy passes, records none.
        For Each Item9 As Torvalor.EmpresaGERAL.ItemDetalhe In Lista_de_Lotes50
            Yah.ADICIONAR(Item9.CodigoProduto, IdDetalhe, Item9.Codigo_Lote, Item9.Quantidade, Item9.Preco_Compra)

        Next

        Return IdDetalhe

    End Function


    ''' <summary>
    ''' Overwrites the quantity of one line and sets its CMV to 0 in the same statement, so the
    ''' line's cost is not recalculated here. Returns "Sucesso" when exactly one row changed;
    ''' otherwise it shows a message box and returns "Vazio".
    ''' </summary>
    Public Shared Function ACTUALIZAR_QUANTIDADE(ByVal IdDetalhe50 As String, ByVal QtdNova50 As Integer) As String

        Dim Cmv300 As Double = 0.0
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand
        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()

        Dim Str21 As String = "Quantidade = '" & QtdNova50 & "', CMV = '" & Cmv300 & "'"
        Dim Str22 As String = "CodigoItemVenda = ?"

        Dim Str23 As String
        Str23 = "UPDATE tb03DetalheVendaMercadorias SET " & Str21 & " WHERE " & Str22 + ""
        com.CommandText = Str23
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, IdDetalhe50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Resultado2 As Integer = dados.RecordsAffected

        Dim Resposta As String = "Vazio"

        If Resultado2 = 1 Then
            Resposta = "Sucesso"
        Else
            Resposta = "Vazio"
            MessageBox.Show("Falha ao tentar Incrementar!")
        End If


        Connection.Close()
        Return Resposta
    End Function


    ''' <summary>
    ''' Keeps the row but sets both Quantidade and CMV to 0, unlike EXCLUIR_IM_ITEM_DE_VENDA, which
    ''' removes the row. The "Sucesso"/"Vazio" result works as in ACTUALIZAR_QUANTIDADE.
    ''' </summary>
    Public Shared Function ZERRAR_ITEM_DE_VENDA(ByVal IdDetalhe50 As String) As String

        Dim Cmv300 As Double = 0.0
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand
        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()

        ' Cmv300 is 0.0, so both columns receive the same zero.
        Dim Str21 As String = "Quantidade = '" & Cmv300 & "', CMV = '" & Cmv300 & "'"
        Dim Str22 As String = "CodigoItemVenda = ?"

        Dim Str23 As String
        Str23 = "UPDATE tb03DetalheVendaMercadorias SET " & Str21 & " WHERE " & Str22 + ""
        com.CommandText = Str23
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, IdDetalhe50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Resultado2 As Integer = dados.RecordsAffected

        Dim Resposta As String = "Vazio"

        If Resultado2 = 1 Then
            Resposta = "Sucesso"
        Else
            Resposta = "Vazio"
            MessageBox.Show("Falha ao tentar Incrementar!")
        End If


        Connection.Close()
        Return Resposta
    End Function
    ''' <summary>
    ''' Deletes the line row by its code; this method does not touch batch rows added through
    ''' ItemDetalhe in ADICIONAR1. An unknown code deletes nothing, shows the message box and
    ''' returns "Vazio".
    ''' </summary>
    Public Shared Function EXCLUIR_IM_ITEM_DE_VENDA(ByVal IdDetalhe50 As String) As String

        Dim Cmv300 As Double = 0.0
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand
        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()


        Dim Str21 As String = "DELETE FROM tb03DetalheVendaMercadorias where CodigoItemVenda = ?"

        com.CommandText = Str21
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, IdDetalhe50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Resultado2 As Integer = dados.RecordsAffected

        Dim Resposta As String = "Vazio"

        If Resultado2 = 1 Then
            Resposta = "Sucesso"
        Else
            Resposta = "Vazio"
            MessageBox.Show("Falha ao tentar Incrementar!")
        End If


        Connection.Close()
        Return Resposta
    End Function


    ''' <summary>
    ''' Counts the lines of the sale that carry the product, and any count above zero means the
    ''' product is present. ADICIONAR1 uses this to choose between insert and merge.
    ''' </summary>
    Public Shared Function JA_EXISTE_ESTE_PRODUTO_NO_SEXTO(ByVal CodigoVenda50 As String, ByVal Codigo_Produto50 As String) As Boolean
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand
        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()
        Dim Str1 As String = "SELECT Count(CodigoProduto) FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = ? and CodigoProduto = ?"
        com.CommandText = Str1
        com.CommandType = Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, CodigoVenda50)
        ADICIONAR_PARAMETRO(com, Codigo_Produto50)
        Dim DADOS As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        ' A COUNT query yields one row even when nothing matches, so the result of Read is not
        ' needed here.
        DADOS.Read()
        Dim Resposta As Integer = DADOS.GetInt32(0)
        Connection.Close()
        If Resposta > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the line code of the first matching row. Call it only when a match exists, as
    ''' ADICIONAR1 ensures by calling JA_EXISTE_ESTE_PRODUTO_NO_SEXTO first.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA(ByVal CodigoVenda50 As String, ByVal Codigo_Produto50 As String) As String
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand
        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()
        Dim Str1 As String = "SELECT CodigoItemVenda FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = ? and CodigoProduto = ?"
        com.CommandText = Str1
        com.CommandType = Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, CodigoVenda50)
        ADICIONAR_PARAMETRO(com, Codigo_Produto50)
        Dim DADOS As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        DADOS.Read()
        Dim Resposta As String = DADOS.GetString(0)
        Connection.Close()

        Return Resposta
    End Function

    ''' <summary>
    ''' Copies every line of the proforma onto the invoice through ADICIONAR1. Each invoice line
    ''' therefore takes the current product prices and taxes, not the proforma's. Lines of the same
    ''' product merge into one invoice line with their quantities summed. A product line's quantity
    ''' is taken out of stock for the new document type, as the sale screen does, and its CMV and
    ''' batches go with it. Returns a summary built from the proforma lines read.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS_DETALHES_DA_PP_PARA_FT(ByVal CodigoProforma50 As String, ByVal CodigoVenda50 As String, ByVal TipoItem50 As String, ByVal TipoDocumento50 As String) As List(Of DetalheVendaResumo)
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand

        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()

        Dim Str1 As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario,"
        Dim Str2 As String = "Quantidade, ImpostoDeConsumo, DesignacaoDoProduto,"
        Dim Str4 As String = " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao"

        Dim Str16 As String = Str1 & Str2 & Str4
        Dim Str7 As String = " WHERE"
        Dim Str8 As String = " CodigoVenda = ?"
        Dim Str9 As String = Str7 & Str8


        Dim Str13 As String = " ORDER BY DesignacaoDoProduto ASC"
        Dim Str14 As String

        ' The loop below reads fields by index 0 to 10, so the order of the selected columns must
        ' not change.
        Str14 = "SELECT " & Str16 & " FROM tb03DetalheVendaMercadorias" & Str9 & Str13 + ""
        com.CommandText = Str14
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, CodigoProforma50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Yah As New List(Of DetalheVendaResumo)
        Dim Contador As Integer = 0

        While dados.Read()
            Dim DetalheMomento As New DetalheVendaResumo

            DetalheMomento.CodigoDetalheVenda = dados(0)
            DetalheMomento.CodigoVenda = dados(1)
            Dim Codigo_Produto As String = dados(2)
            DetalheMomento.PrecoUnitarioSemDescontoSemIva = dados(3)
            Dim Quantidade As Double = dados(4)
            DetalheMomento.Quantidade = Quantidade
            DetalheMomento.ImpostoUnitario = dados(5)
            DetalheMomento.NomeProduto = dados(6)

            DetalheMomento.NomeUnidadeProduto = dados(7)
            DetalheMomento.DescontoComercialUnitario = dados(8)
            DetalheMomento.TaxaRetencao = dados(9)
            DetalheMomento.RetencaoUnitaria = dados(10)

            ' Totals are unit values times quantity. Example: price 100, discount 10, tax 12.6 and
            ' quantity 2 give a unit price of 90 without tax and 102.6 with it; totals of 200
            ' before discount, 180 after, 205.2 with tax; tax 25.2 and discount 20.
            DetalheMomento.RetencaoTotal = DetalheMomento.RetencaoUnitaria * DetalheMomento.Quantidade
            DetalheMomento.ImpostoTotal = DetalheMomento.ImpostoUnitario * DetalheMomento.Quantidade
            DetalheMomento.DescontoComercialTotal = DetalheMomento.DescontoComercialUnitario * DetalheMomento.Quantidade
            DetalheMomento.PrecoUnitarioComDescontoSemIva = DetalheMomento.PrecoUnitarioSemDescontoSemIva - DetalheMomento.DescontoComercialUnitario
            DetalheMomento.PrecoUnitarioComDescontoComIva = DetalheMomento.PrecoUnitarioComDescontoSemIva + DetalheMomento.ImpostoUnitario
            DetalheMomento.PrecoTotalSemDescontoSemIVA = DetalheMomento.PrecoUnitarioSemDescontoSemIva * DetalheMomento.Quantidade
            DetalheMomento.PrecoTotalComDescontoSemIVA = DetalheMomento.PrecoUnitarioComDescontoSemIva * DetalheMomento.Quantidade
            DetalheMomento.PrecoTotalComDescontoComIVA = DetalheMomento.PrecoUnitarioComDescontoComIva * DetalheMomento.Quantidade

            Yah.Add(DetalheMomento)
            Dim TemRetencao As Boolean = False
            Dim Data As Date = Now.Date
            ' Stock is reduced before the invoice line exists. The quantity passes through CInt,
            ' which rounds half to even, so 2.5 units leave stock as 2 while ADICIONAR1 still
            ' records 2.5. The returned batches supply both the CMV and the batch rows.
            Dim Lotes As List(Of Torvalor.EmpresaGERAL.ItemDetalhe) = New Torvalor.EmpresaGERAL.Estoque(BUSCAR_STRING_DE_CONEXAO).REDUZIR_PRODUTOS_NO_STOCK(BUSCAR_STRING_DE_CONEXAO, TipoItem50, TipoDocumento50, Codigo_Produto, CInt(Quantidade), UsernameLogado, "Durante a venda", True, True)
            ' The CMV taken from the batches is a Double and is converted implicitly to the String
            ' CMV argument of ADICIONAR1.
            Dim CustoMercadoriaVendida As Double = New Torvalor.EmpresaGERAL.LoteamentoCALC(Lotes).CMV


            ' ADICIONAR1 opens its own connections while this reader stays open on the proforma
            ' rows.
            Dim IdDetalhe As String = ADICIONAR1(CodigoVenda50, TemRetencao, Codigo_Produto, Quantidade, CustoMercadoriaVendida, Data, Lotes)
            Contador = Contador + 1
        End While
        Connection.Close()
        Return Yah
    End Function

    ''' <summary>
    ''' Copies the lines of a sale flagged MarcadoParaNc onto the contra-sale CodigoContraVenda50,
    ''' using each line's QuantidadeContravendida as the quantity. Stock does not move here, because
    ''' CMV is 0 and the batch list is empty. The returned list uses the stored source prices, while
    ''' the new lines take current product prices through ADICIONAR1.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS_DETALHES_DA_VENDA_PARA_NC(ByVal CodigoVenda50 As String, ByVal CodigoContraVenda50 As String) As List(Of DetalheVendaResumo)
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand

        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()

        Dim Str1 As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario,"
        ' QuantidadeContravendida sits at index 4, where the proforma copy reads Quantidade, so
        ' the same index-based reading yields the contra-sold quantity.
        Dim Str2 As String = "QuantidadeContravendida, ImpostoDeConsumo, DesignacaoDoProduto,"
        Dim Str4 As String = " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao, MotivoDaEmissao"

        Dim Str16 As String = Str1 & Str2 & Str4
        Dim Str7 As String = " WHERE MarcadoParaNc = True"
        Dim Str8 As String = " AND CodigoVenda = ?"
        Dim Str9 As String = Str7 & Str8


        Dim Str13 As String = " ORDER BY DesignacaoDoProduto ASC"
        Dim Str14 As String

        Str14 = "SELECT " & Str16 & " FROM tb03DetalheVendaMercadorias" & Str9 & Str13 + ""
        com.CommandText = Str14
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, CodigoVenda50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Yah As New List(Of DetalheVendaResumo)
        Dim Contador As Integer = 0

        While dados.Read()
            Dim DetalheMomento As New DetalheVendaResumo

            DetalheMomento.CodigoDetalheVenda = dados(0)
            DetalheMomento.CodigoVenda = dados(1)
            Dim Codigo_Produto As String = dados(2)
            DetalheMomento.PrecoUnitarioSemDescontoSemIva = dados(3)
            Dim Quantidade As Double = dados(4)
            DetalheMomento.Quantidade = Quantidade
            DetalheMomento.ImpostoUnitario = dados(5)
            DetalheMomento.NomeProduto = dados(6)

            DetalheMomento.NomeUnidadeProduto = dados(7)
            DetalheMomento.DescontoComercialUnitario = dados(8)
            DetalheMomento.TaxaRetencao = dados(9)
            DetalheMomento.RetencaoUnitaria = dados(10)

            DetalheMomento.RetencaoTotal = DetalheMomento.RetencaoUnitaria * DetalheMomento.Quantidade
            DetalheMomento.ImpostoTotal = DetalheMomento.ImpostoUnitario * DetalheMomento.Quantidade
            DetalheMomento.DescontoComercialTotal = DetalheMomento.DescontoComercialUnitario * DetalheMomento.Quantidade
            DetalheMomento.PrecoUnitarioComDescontoSemIva = DetalheMomento.PrecoUnitarioSemDescontoSemIva - DetalheMomento.DescontoComercialUnitario
            DetalheMomento.PrecoUnitarioComDescontoComIva = DetalheMomento.PrecoUnitarioComDescontoSemIva + DetalheMomento.ImpostoUnitario
            DetalheMomento.PrecoTotalSemDescontoSemIVA = DetalheMomento.PrecoUnitarioSemDescontoSemIva * DetalheMomento.Quantidade
            DetalheMomento.PrecoTotalComDescontoSemIVA = DetalheMomento.PrecoUnitarioComDescontoSemIva * DetalheMomento.Quantidade
            DetalheMomento.PrecoTotalComDescontoComIVA = DetalheMomento.PrecoUnitarioComDescontoComIva * DetalheMomento.Quantidade

            Yah.Add(DetalheMomento)
            Dim TemRetencao As Boolean = False
            Dim Cmv As Double = 0
            Dim Data As Date = Now.Date
            Dim Lotes As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)


            ' Several flagged lines of the same product merge into one contra-sale line, as in the
            ' proforma copy.
            Dim IdDetalhe As String = ADICIONAR1(CodigoContraVenda50, TemRetencao, Codigo_Produto, Quantidade, Cmv, Data, Lotes)
            Contador = Contador + 1
        End While
        Connection.Close()
        Return Yah
    End Function

    ''' <summary>
    ''' Sets only CodigoCategoriaImposto on one line. Returns True when exactly one row changed;
    ''' otherwise it shows the message box and returns False.
    ''' </summary>
    Private Shared Function ACTUALIZAR_PARA_CORRECCAO_DE_IMPOSTO_MESMO(ByVal IdDetalhe50 As String, ByVal nOCAcATiMPOSTO50 As String) As Boolean

        Dim Cmv300 As Double = 0.0
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand
        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()

        Dim Str21 As String = "CodigoCategoriaImposto = ?"
        Dim Str22 As String = "CodigoItemVenda = ?"

        Dim Str23 As String
        Str23 = "UPDATE tb03DetalheVendaMercadorias SET " & Str21 & " WHERE " & Str22 + ""
        com.CommandText = Str23
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, nOCAcATiMPOSTO50)
        ADICIONAR_PARAMETRO(com, IdDetalhe50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Resultado2 As Integer = dados.RecordsAffected

        Dim Resposta As Boolean = False

        If Resultado2 = 1 Then
            Resposta = True
        Else
            Resposta = False
            MessageBox.Show("Falha ao tentar Incrementar!")
        End If


        Connection.Close()
        Return Resposta
    End Function

    ''' <summary>
    ''' Reads each line of the sale, looks up the tax record for the line's stored CodigoDoImposto
    ''' and writes that record's current category onto the line. Returns True only when every line
    ''' read was updated. A sale with no lines gives 0 = 0 and so returns True.
    ''' </summary>
    Public Shared Function ACTUALIZAR_CORIGINDO_IMPOSTO_DESTA_VENDA(ByVal CodigoVenda50 As String) As Boolean
        Dim Connection As New System.Data.OleDb.OleDbConnection
        Dim com As New System.Data.OleDb.OleDbCommand

        Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Connection.Open()

        Dim Str1 As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario,"
        Dim Str2 As String = "Quantidade, ImpostoDeConsumo, DesignacaoDoProduto,"
        Dim Str4 As String = " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao, MotivoDaEmissao, CodigoDoImposto"

        Dim Str16 As String = Str1 & Str2 & Str4
        Dim Str7 As String = " WHERE CodigoVenda <> 'Paranada'"
        Dim Str8 As String = " AND CodigoVenda = ?"
        Dim Str9 As String = Str7 & Str8


        Dim Str13 As String = " ORDER BY DesignacaoDoProduto ASC"
        Dim Str14 As String

        Str14 = "SELECT " & Str16 & " FROM tb03DetalheVendaMercadorias" & Str9 & Str13 + ""
        com.CommandText = Str14
        com.CommandType = System.Data.CommandType.Text
        com.Connection = Connection
        ADICIONAR_PARAMETRO(com, CodigoVenda50)
        Dim dados As System.Data.OleDb.OleDbDataReader = com.ExecuteReader
        Dim Yah As New List(Of DetalheVendaResumo)
        Dim Contador As Integer = 0
        Dim Contador2 As Integer = 0
        While dados.Read()
            Contador = Contador + 1
            Dim IdDetalhe As String = dados(0)

            Dim CodigoVenda As String = dados(1)
            Dim Codigo_Produto As String = dados(2)
            Dim Quantidade As Double = dados(4)
            ' The tax code is read by column name, not by index, so it does not depend on the
            ' position of CodigoDoImposto in the select list.
            Dim CodigoImposto As String = dados("CodigoDoImposto")
            Dim Imposto1 As New Imposto27(BUSCAR_STRING_DE_CONEXAO())
            ' The lookup result replaces the instance built on the line above; of the values read
            ' from it, only CodigoCategoriaImposto is written back.
            Imposto1 = Imposto27.BUSCAR_UM_IMPOSTO_POR_CODIGO(BUSCAR_STRING_DE_CONEXAO(), CodigoImposto)
            Dim TemTaxa As Boolean = Imposto1.TaxaDoImposto > 0.0
            Dim NomeDoImposto As String = Imposto1.DescricaoDoImposto
            Dim CodigoCategoriaImposto As String = Imposto1.CodigoCategoriaImposto
            Dim TaxaDoImposto As Double = Imposto1.TaxaDoImposto

            Dim tEMrETENCAO As Boolean = False
            Dim vALORrETENCAO As Double = 0.0
            Dim DATADODIA As Date = Now.Date
            Dim LISTADEeLEMENTOS As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)
            ' The Boolean result is held in a String and compared with True through implicit
            ' conversion, so "True" counts as a success.
            Dim RESPOSTA21 As String = ACTUALIZAR_PARA_CORRECCAO_DE_IMPOSTO_MESMO(IdDetalhe, CodigoCategoriaImposto)

            If RESPOSTA21 = True Then
                Contador2 = Contador2 + 1
            End If
        End While
        'House Keeping

        Connection.Close()

        Dim ESTA21 As Boolean
        If Contador2 = Contador Then
            ESTA21 = True
        Else
            ESTA21 = False
        End If

        Return ESTA21

    End Function

    ''' <summary>
    ''' Appends an OleDb parameter; the name "?" does not matter because OleDb matches parameters by
    ''' position. Nothing becomes an empty string, so a missing product field binds as "" rather
    ''' than as a null value.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETRO(ByVal Comando As System.Data.OleDb.OleDbCommand, ByVal Valor As String)
        Comando.Parameters.AddWithValue("?", If(Valor, ""))
    End Sub

End Class
