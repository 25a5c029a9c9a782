' Turns the detail rows of one stored sale or receipt into lists for an electronic-invoice JSON
' document. For most document types it reads sale lines from tb03DetalheVendaMercadorias and fills
' ListaDeProdutos, ListaDeImpostos and ListaDeRetencoes. For AR, RC and RG it reads
' tb100RecibosDePagamentoDetalhes, fills only ListaDeFormasDePagamento and sets the other lists to
' Nothing. In both branches the credit or debit side of each amount comes from
' ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO, and its text form comes from
' Converter.COLOCAR_NO_FORMATO_AGT. Each property is assigned at the end of its branch, after the
' reader is closed.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Public Class GeralFE2

    Public Property ListaDeImpostos As List(Of Tax)
    Public Property ListaDeRetencoes As List(Of WithholdingTax)
    Public Property ListaDeFormasDePagamento As List(Of SourceDocument)
    Public Property ListaDeProdutos As List(Of LinhaDoDocumentoFE)

    ''' <summary>
    ''' CodigoVenda50 is the sale code in the sale branch and the receipt code in the receipt
    ''' branch. IdTipo80 is the document type code: it picks the branch and is passed on to the
    ''' credit/debit calculation.
    ''' </summary>
    Public Sub New(St50 As String, CodigoVenda50 As String, IdTipo80 As String)
        ' These locals shadow the properties of the same names, which is why the results are
        ' copied with Me. after the reader loop.
        Dim ListaDeImpostos As New List(Of Tax)
        Dim ListaDeRetencoes As New List(Of WithholdingTax)
        Dim ListaDeFormasDePagamento As New List(Of SourceDocument)
        Dim ListaDeProdutos As New List(Of LinhaDoDocumentoFE)

        If IdTipo80 <> "AR" And IdTipo80 <> "RC" And IdTipo80 <> "RG" Then
            Dim Con50 As New OleDbConnection(St50)
            Dim cmd50 As New OleDbCommand
            Con50.Open()
            Dim Dr50 As OleDbDataReader

            Dim SQL50 As String
            Dim amp As String

            Dim a33 As String = "CodigoProduto, PrecoUnitario, Quantidade, CMV,"
            Dim b33 As String = "ImpostoDeConsumo, TaxaDoImpostoDeConsumo, DesignacaoDoProduto, ValorDesconto,"
            Dim c33 As String = "NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial,"
            Dim d33 As String = "CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, TaxaDoDesconto,"
            Dim e33 As String = "TaxaRetencao, ValorUnitarioRetencao,"
            Dim f33 As String = "NomeRetencao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"

            amp = a33 & b33 & c33 & d33 & e33 & f33

            SQL50 = "SELECT " & amp & " FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = ?"

            cmd50.CommandText = SQL50
            cmd50.CommandType = CommandType.Text
            cmd50.Connection = Con50
            cmd50.Parameters.AddWithValue("@CodigoVenda", CodigoVenda50)
            Dr50 = cmd50.ExecuteReader

            Dim h As Integer = 0
            With Dr50
                ' Fields are read by ordinal, so the order of the column list above must match the
                ' indexes used below.
                Do While Dr50.Read = True
                    h = h + 1

                    ' Each field goes into a String through implicit conversion, and the
                    ' arithmetic further down converts those strings back to numbers.
                    Dim CodigoProdutoAGT As String = Dr50(0)
                    Dim PrecoUnitarioSemImposto As String = Dr50(1)
                    Dim Quantidade As String = Dr50(2)
                    Dim ValorSemImposto As String = Dr50(3)
                    Dim ImpostoDeConsumo As String = Dr50(4)
                    Dim TaxaDoImpostoDeConsumo As String = Dr50(5)
                    Dim NomeDoProduto As String = Dr50(6)
                    Dim ValorDesconto As String = Dr50(7)
                    Dim DescricaoUnidade As String = Dr50(8)
                    Dim MotivoDaIsencao As String = Dr50(9)
                    Dim CodigoDaIsencao As String = Dr50(10)
                    Dim DescontoComercial As String = Dr50(11)
                    Dim CodigoDoImposto As String = Dr50(12)
                    Dim NomeDoImposto As String = Dr50(13)
                    Dim CodigoCategoriaImposto As String = Dr50(14)
                    Dim TaxaDoDesconto As String = Dr50(15)
                    Dim TaxaRetencao As String = Dr50(16)
                    Dim ValorUnitarioRetencao As String = Dr50(17)
                    Dim NomeRetencao As String = Dr50(18)
                    Dim CodigoRetencaoAGT As String = Dr50(19)
                    Dim DescricaoRetencaoAGT As String = Dr50(20)

                    Dim Moeda As String = "AOA"
                    ' The commercial discount applies per unit. For example, with a price of 1000,
                    ' a discount of 100 and a quantity of 3, the unit price is 900 and the line
                    ' value is 2700.
                    Dim PrecoUnitarioAOA As Double = (PrecoUnitarioSemImposto - DescontoComercial)
                    Dim ValorUnitarioAOA As Double = PrecoUnitarioAOA * Quantidade
                    ' The withholding amount is the per-unit amount times the quantity, for
                    ' example 50 × 3 = 150, kept as text.
                    Dim ValorDaRetencao As String = ValorUnitarioRetencao * Quantidade

                    'Informação para o ficheiro Json:
                    Dim L As New LinhaDoDocumentoFE
                    ' The line value is asked for twice, once for the credit side and once for the
                    ' debit side; a valid line gets a positive value on exactly one side.
                    Dim Credito As Double = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO(IdTipo80, ValorUnitarioAOA, "C")
                    Dim Debito As Double = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO(IdTipo80, ValorUnitarioAOA, "D")
                    ' The side that comes back as zero is left as Nothing, so only one amount is
                    ' written for the line.
                    If Credito > 0 And Debito = 0 Then
                        L.creditAmount = Converter.COLOCAR_NO_FORMATO_AGT(Credito)
                        L.debitAmount = Nothing
                    ElseIf Credito = 0 And Debito > 0 Then
                        L.creditAmount = Nothing
                        L.debitAmount = Converter.COLOCAR_NO_FORMATO_AGT(Debito)
                    Else
                        Dim Xls50 = "Débito: " & Debito & vbCrLf & "Credito: " & Credito
                        System.Windows.MessageBox.Show("Entre Crédito e débito, um deles deve ser maior que zero e o outro, zero." & vbCrLf & vbCrLf & Xls50)
                        L.creditAmount = Converter.COLOCAR_NO_FORMATO_AGT(Credito)
                        L.debitAmount = Converter.COLOCAR_NO_FORMATO_AGT(Debito)
                    End If

                    'Lista Dos Impostos:
                    Dim Lista As New List(Of Tax)
                    ' The same Tax object goes into this line's one-item tax list and into the
                    ' document-wide ListaDeImpostos. The document-wide list therefore holds one
                    ' entry per line, not one per tax code.
                    Dim TS As New Tax
                    TS.taxCode = CodigoDoImposto
                    TS.taxContribution = ImpostoDeConsumo
                    TS.taxCountryRegion = Moeda
                    TS.taxPercentage = TaxaDoImpostoDeConsumo
                    TS.taxType = CodigoCategoriaImposto
                    Lista.Add(TS)

                    ListaDeImpostos.Add(TS)

                    ' lineNumber counts rows in reader order, starting at 1.
                    L.lineNumber = h
                    L.productCode = CodigoProdutoAGT
                    L.productDescription = NomeDoProduto
                    L.quantity = Quantidade
                    L.settlementAmount = Converter.COLOCAR_NO_FORMATO_AGT(DescontoComercial)
                    L.unitOfMeasure = DescricaoUnidade
                    L.unitPrice = Converter.COLOCAR_NO_FORMATO_AGT(PrecoUnitarioAOA)

                    ' Only type NC gets a ReferenceInfo, created empty; every other type sends
                    ' none.
                    If IdTipo80 <> "NC" Then
                        L.referenceInfo = Nothing
                    Else
                        L.referenceInfo = New ReferenceInfo
                    End If

                    L.taxes = Lista
                    L.unitPriceBase = Converter.COLOCAR_NO_FORMATO_AGT(PrecoUnitarioSemImposto)

                    ListaDeProdutos.Add(L)

                    'Retenções
                    If UCase(CodigoRetencaoAGT) <> "NS" And UCase(CodigoRetencaoAGT) <> "PADRAO" And CDbl(TaxaRetencao) > 0 Then
                        Dim RT As New WithholdingTax
                        RT.withholdingTaxType = CodigoRetencaoAGT
                        RT.withholdingTaxDescription = DescricaoRetencaoAGT
                        RT.withholdingTaxAmount = ValorDaRetencao
                        ListaDeRetencoes.Add(RT)
                    End If

                    'SourceDocument
                    Dim SDs As New SourceDocument
                    SDs.creditAmount = "Vazio"
                    SDs.debitAmount = "Vazio"
                    SDs.lineNo = "Vazio"
                    Dim SDID As New SourceDocumentID
                    SDID.documentDate = Now.Date
                    SDID.originatingON = Now.Date
                    SDs.sourceDocumentID = SDID
                    ListaDeFormasDePagamento.Add(SDs)

                Loop
            End With
            Dr50.Close()
            Con50.Close()
            Me.ListaDeImpostos = ListaDeImpostos
            Me.ListaDeRetencoes = ListaDeRetencoes
            Me.ListaDeFormasDePagamento = Nothing
            Me.ListaDeProdutos = ListaDeProdutos
        Else
            'Há Linhas De Recibos para adicionar:
            Dim Con50 As New OleDbConnection(St50)
            Dim cmd50 As New OleDbCommand
            Con50.Open()
            Dim Dr50 As OleDbDataReader

            Dim SQL50 As String
            Dim amp As String

            ' Of the twelve receipt-detail columns, only the origin invoice id, the origin date
            ' and the amount paid this time feed the output.
            Dim a33 As String = "CodigoReciboDetalhe, IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha,"
            Dim b33 As String = "DescontoFinanceiro, ValorDaDivida, ValorPagoDestaVez, Debito,"
            Dim c33 As String = "Credito, DataRegistoDiario,"
            Dim d33 As String = "CodigoDaVendaOuPS, CodigoTipoDocumento"

            amp = a33 & b33 & c33 & d33

            SQL50 = "SELECT " & amp & " FROM tb100RecibosDePagamentoDetalhes WHERE CodigoRecibo = ?"

            cmd50.CommandText = SQL50
            cmd50.CommandType = CommandType.Text
            cmd50.Connection = Con50
            cmd50.Parameters.AddWithValue("@CodigoRecibo", CodigoVenda50)
            Dr50 = cmd50.ExecuteReader

            Dim h As Integer = 0
            With Dr50
                Do While Dr50.Read = True
                    h = h + 1

                    Dim CodigoReciboDetalhe As String = Dr50(0)
                    Dim IdInvoiqueAGT As String = Dr50(1)
                    Dim DataDaVendaOrigem As Date = Dr50(2)
                    Dim DescricaoDaLinha As String = Dr50(3)
                    Dim DescontoFinanceiro As String = Dr50(4)
                    Dim ValorDaDivida As String = Dr50(5)
                    Dim ValorPagoDestaVez As String = Dr50(6)
                    Dim Debito As String = Dr50(7)
                    Dim Credito As String = Dr50(8)
                    Dim DataRegistodiario As Date = Dr50(9)
                    Dim CodigoDaVendaOuPS As String = Dr50(10)
                    Dim CodigoTipoDocumento As String = Dr50(11)


                    Dim Valor_Pago_Destanez As String = Converter.COLOCAR_NO_FORMATO_AGT(ValorPagoDestaVez)
                    ' The origin date is turned into text by the converter before it goes into the
                    ' source document ID.
                    Dim DataDaVendaOrigemFormatada As String = Converter.FORMATAR_DATA_AAAA_MM_DD(DataDaVendaOrigem)


                    'SourceDocument
                    Dim SDs As New SourceDocument
                    ' lineNo numbers the receipt lines from 1, in reader order.
                    SDs.lineNo = h
                    ' The amount paid this time, not the outstanding debt, decides the credit or
                    ' debit side of the receipt line.
                    Dim Credito2 As Double = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO(IdTipo80, ValorPagoDestaVez, "C")
                    Dim Debito2 As Double = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO(IdTipo80, ValorPagoDestaVez, "D")

                    If Credito2 > 0 And Debito2 = 0 Then
                        SDs.creditAmount = Converter.COLOCAR_NO_FORMATO_AGT(Credito2)
                        SDs.debitAmount = Nothing
                    ElseIf Credito2 = 0 And Debito2 > 0 Then
                        SDs.creditAmount = Nothing
                        SDs.debitAmount = Converter.COLOCAR_NO_FORMATO_AGT(Debito2)
                    Else
                        ' As in the sale branch, an ambiguous result is shown to the user and both
                        ' amounts are written.
                        System.Windows.MessageBox.Show("Entre Crédito e débito, um deles deve ser maior que zero e o outro, zero.")
                        SDs.creditAmount = Converter.COLOCAR_NO_FORMATO_AGT(Credito2)
                        SDs.debitAmount = Converter.COLOCAR_NO_FORMATO_AGT(Debito2)
                    End If

                    Dim SDID As New SourceDocumentID
                    SDID.documentDate = DataDaVendaOrigemFormatada
                    ' The origin invoice id read from the receipt detail goes into originatingON,
                    ' tying the payment line to its origin document.
                    SDID.originatingON = IdInvoiqueAGT
                    SDs.sourceDocumentID = SDID
                    ListaDeFormasDePagamento.Add(SDs)


                Loop
            End With
            Dr50.Close()
            Con50.Close()
            ' After the receipt loop only ListaDeFormasDePagamento carries data, so callers must
            ' handle the other three lists as Nothing.
            Me.ListaDeImpostos = Nothing
            Me.ListaDeRetencoes = Nothing
            Me.ListaDeFormasDePagamento = ListaDeFormasDePagamento
            Me.ListaDeProdutos = Nothing
        End If

    End Sub

End Class
