''' <summary>
''' Builds fixed sample data for electronic invoicing tests, with each shared function returning a
''' new one-item list filled from AgoraLocal settings. LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA combines
''' them: it takes the list from CRIA_LISTA_de_IMPOSTOS, turns it into JSON through ConverterFE and
''' attaches it to a single document line. The origin document, withholding and payment builders
''' work independently and share nothing beyond AgoraLocal.
''' </summary>
Public Class DadosFEParaTestes
    ''' <summary>
    ''' Cria uma lista de impostos apenas para teste da funcionalidade. 
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function CRIA_LISTA_de_IMPOSTOS() As List(Of TaxaDoProduto)
        'cria  lista de impostos sobre o produto  
        Dim Imposto1 As New TaxaDoProduto
        Imposto1.taxType_Codigo_Categoria_do_Imposto = AgoraLocal.CodigoCategoriaImposto80
        Imposto1.taxCountryRegion_Codigo_Pais_do_Imposto = AgoraLocal.CodigoPaisDoImposto80
        Imposto1.taxCode_Codigo_do_Imposto = AgoraLocal.CodigoImposto80

        'taxPercentage Percentagem do Imposto
        Dim QuantidadeDeProduto As Double = AgoraLocal.QuantidaProduto

        Imposto1.taxPercentage_Percentagem_do_Imposto = AgoraLocal.Taxa_do_Imposto_de_Teste
        Dim PrecoPorUnidade As Double = AgoraLocal.Preco_do_Produto_de_Teste
        ' Tax per unit is the unit price times the percentage divided by 100, so a price of 100 at
        ' 14 gives 14.
        Dim ValorDoImposto As Double = PrecoPorUnidade * Imposto1.taxPercentage_Percentagem_do_Imposto / 100
        ' The tax contribution covers the whole quantity, so with a quantity of 2 the earlier
        ' example gives 28.
        Dim ValorDoImpostoTotal As Double = ValorDoImposto * QuantidadeDeProduto

        Imposto1.taxExemptionCod_Codigo_Motivo_de_Isencao = AgoraLocal.CodigoMotivoDeIsencao80
        Imposto1.taxContribution_Valor_do_Imposto = ValorDoImpostoTotal

        Dim ListaDeImpostos As New List(Of TaxaDoProduto)
        ListaDeImpostos.Add(Imposto1)

        Return ListaDeImpostos

    End Function

    Shared Function CRIAR_UM_DOCUMENTO_DE_ORIGEM() As List(Of DocumentoDeOrigemDeUmProduto)
        Dim DocOrigemDeUmProduto As New DocumentoDeOrigemDeUmProduto
        ' The same origin number fills all three document code fields.
        DocOrigemDeUmProduto.NumeroOrdemDoproduto = AgoraLocal.NumeroLinhaOrigemDoProduto
        DocOrigemDeUmProduto.CodigoDocumentoSige = AgoraLocal.NumeroDocumentoOrigem
        DocOrigemDeUmProduto.CodigoDocumentoAGT = AgoraLocal.NumeroDocumentoOrigem
        DocOrigemDeUmProduto.CodigoDocumentoFE = AgoraLocal.NumeroDocumentoOrigem
        Dim OrigemList As New List(Of DocumentoDeOrigemDeUmProduto)
        OrigemList.Add(DocOrigemDeUmProduto)
        Return OrigemList
    End Function

    Shared Function CRIA_LISTA_DE_RETENCOES() As List(Of RetencoesNaFonteDoDocumento)
        Dim Retencao As New RetencoesNaFonteDoDocumento
        Retencao.withholdingTaxType = AgoraLocal.CodigoRetencao80
        Retencao.withholdingTaxDescription = AgoraLocal.NomeRetencao80
        Retencao.withholdingTaxAmount = AgoraLocal.ValorRetencao80

        Dim Lista As New List(Of RetencoesNaFonteDoDocumento)
        Lista.Add(Retencao)
        Return Lista
    End Function

    Shared Function CRIA_LISTA_DE_PAGAMENTOS() As List(Of FacturaParaRecebidoFE)
        Dim PagarUmaDivida = New FacturaParaRecebidoFE()
        'factura de origem
        PagarUmaDivida.originatingON = AgoraLocal.NumeroDocumentoOrigem

        ' Date part only, five days before today, with no time of day kept.
        PagarUmaDivida.documentDate = Now.Date.AddDays(-5) ' o dataDocumentoCRE da factura de menos 5 dias 
        Dim Listapagamentos = New List(Of FacturaParaRecebidoFE)
        Listapagamentos.Add(PagarUmaDivida)

        Return Listapagamentos
    End Function

    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(IdVenda50 As String, IdTipoDoc50 As String) As List(Of LinhaDoDocumentoFE)

        Dim ListaDeLinhasDeUmDocumentoFE As New List(Of LinhaDoDocumentoFE)

        Dim ListaDeImpostos As New List(Of TaxaDoProduto)

        ' The tax list is built first because its JSON is attached to the line further down.
        ListaDeImpostos = DadosFEParaTestes.CRIA_LISTA_de_IMPOSTOS()


        Dim Produto As New LinhaDoDocumentoFE

        Produto.lineNumber = 1
        Produto.productCode = AgoraLocal.CodigoProduto80
        Produto.productDescription = AgoraLocal.Nomeproduto80
        Produto.quantity = AgoraLocal.QuantidaProduto
        Produto.unitOfMeasure = AgoraLocal.NomeUnidadeProduto80
        Produto.unitPrice = AgoraLocal.Preco_do_Produto_de_Teste
        Produto.Jalnevan_TaxaImposto = AgoraLocal.Taxa_do_Imposto_de_Teste
        Produto.Desconto = 0
        ' The base price is the unit price less the per-unit discount, so a price of 100 with no
        ' discount gives 100.
        Produto.unitPriceBase = Produto.unitPrice - Produto.Desconto

        Dim ValorDestaLinha As Double = (Produto.unitPriceBase * Produto.quantity)
        ' A document type of "NC" puts the line value on the debit side, and any other type puts
        ' it on the credit side; for example, a base of 100 with a quantity of 3 gives 300.
        If IdTipoDoc50 = "NC" Then
            Produto.debitAmount = ValorDestaLinha
            Produto.creditAmount = 0
        Else
            Produto.debitAmount = 0
            Produto.creditAmount = ValorDestaLinha
        End If


        Produto.referenceInfoREFERENCE = "Titulo"
        Produto.reason = "Rectificação"
        Produto.referenceItemLineNo = 1
        ' The tax list is stored on the line as JSON text, not as objects.
        Produto.taxesNSON = ConverterFE.DE_LISTA_DE_IMPOSTOS_PARA_JSON(ListaDeImpostos)

        ' The settlement is the per-unit discount times the quantity, which is 0 here because the
        ' discount is set to 0 above.
        Dim Desc As Double = Produto.Desconto * Produto.quantity
        Produto.settlementAmount = Desc
        ListaDeLinhasDeUmDocumentoFE.Add(Produto)

        Return ListaDeLinhasDeUmDocumentoFE
    End Function
    Public Shared Function CRIAR_UM_DOCUMENTO(IdVenda50 As String, IdTipoDoc50 As String, NifEmpresa50 As String, ChavePrivadaDaEmpresaEmissora50 As String) As Documento
        System.Windows.MessageBox.Show("Está comentado!")
    End Function

End Class
