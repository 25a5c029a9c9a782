' Turns one stored receipt into a flat list of report rows, one row for each detail item of the
' receipt loaded by sale id. Each row carries that item's invoice values together with
' receipt-wide data: company, client, dates, codes, totals, QR and logo paths, operator and
' payment method. The receipt-wide values are repeated on every row, so a report bound to the list
' can read them from any row. The QR path is looked up once before the loop and shared by all
' rows.
Imports JalviZa.AjudaRelatorioDepreciado
''' <summary>
''' One instance is one report row; every value, amounts included, is held as a String.
''' </summary>
Public Class ImprimirReciboDepreciado

    Public Property EmpresaNome As String
    Public Property EmpresaCabecalho As String
    Public Property DocumentoTitulo As String
    Public Property DocumentoPublicidadeAG As String
    Public Property DocumentoInfoCertificadoAGT As String
    Public Property RelatorioCaminhoLogoEmpresa As String
    Public Property RelatorioCaminhoLogoQR As String
    Public Property DocumentoNomeOperador As String
    Public Property CodigoReciboJalnevan As String
    Public Property CodigoReciboAGT As String
    Public Property DataEmissaoRecibo As String
    Public Property DataHoraEmissaoRecibo As String
    Public Property RecidoInfoOriginalidade As String
    Public Property ClienteNome As String
    Public Property ClienteCabecalho As String
    Public Property FacturasNumeroOrdem As String
    Public Property FacturaNumeroJalnevan As String
    Public Property FacturaNumeroAGT As String
    Public Property FacturaValorTotal As String
    Public Property FacturaValorTotalTexto As String
    Public Property FacturaValorDesconto As String
    Public Property FacturaValorDescontoTexto As String
    Public Property FacturaValorPago As String
    Public Property FacturaValorPagoTexto As String
    Public Property FacturaValorResidual As String
    Public Property FacturaValorResidualTexto As String
    Public Property FacturaDataEmissao As String
    Public Property ValorTotalDaFacturas As String = "777777777777"
    Public Property Valor As String = "777777777777"
    Public Property FacturaNomeMoeda As String = "777777777777"
    Public Property FacturaCodigoMoeda As String = "777777777777"
    Public Property FacturaCambioMoeda As String = "777777777777"
    Public Property FacturaRegimeIVA As String = "777777777777"
    Public Property FacturaNarracaoEntrega As String = "777777777777"
    Public Property GlobalValorLiquidoExtensao As String = "777777777777"
    Public Property GlobalValorBruto As String
    Public Property GlobalValorDesconto As String
    Public Property GlobalValorLiquido As String
    Public Property ReciboInfoGeralTitulos As String
    Public Property ReciboInfoGeralValores As String
    Public Property ReciboInfoGeralTudo As String
    Public Property FormaDePagamentoNumero As String = "0"
    Public Property FormaDePagamentoCodigo As String = "F1"
    Public Property FormaDePagamentoNome As String = "Forma de pagamento 1"
    Public Property FormaDePagamentoValor As String = "7.700,00"

    ''' <summary>
    ''' Loads the receipt for IdVenda50 and returns one row per entry in its Lista_de_Itens, in
    ''' enumeration order; an empty item list gives an empty list, not Nothing.
    ''' </summary>
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(IdVenda50 As String, Via50 As String, Numero_da_via50 As Integer) As List(Of ImprimirReciboDepreciado)
        ''''''''''aqui vem o recibo que quero
        Dim EU_COM_RECIBO_DA_VENDA As New MeuReciboDepreciado(IdVenda50)
        Dim LISTA_DE_FACTURA_VENDIDA_EM_DETALHE_RECIBO_PARA_RELATORIO As New List(Of DetalheReciboParaRelatorio)
        ' Rows are built from this list, and its Count also goes into the ReciboInfoGeralTudo text
        ' of each row.
        LISTA_DE_FACTURA_VENDIDA_EM_DETALHE_RECIBO_PARA_RELATORIO = EU_COM_RECIBO_DA_VENDA.Lista_de_Itens

        ' Depends only on the receipt's emission type and code, so it is computed once here and
        ' not once per item.
        Dim QR_IMAGEM_CAMINHO = BUSCAR_CAMINHO_DO_CODIGO_QR(EU_COM_RECIBO_DA_VENDA.TipoDeEmissao, EU_COM_RECIBO_DA_VENDA.CodigoRecibo)
        Dim LISTA_FINAL_PARA_RELATORIO As List(Of ImprimirReciboDepreciado)
        LISTA_FINAL_PARA_RELATORIO = New List(Of ImprimirReciboDepreciado)
        ' Starts at 0 and is raised before use, so the first row's order number is built from 1,
        ' the second from 2, and so on, each through a helper called with length 3.
        Dim Numero_De_itens = 0
        For Each dl As DetalheReciboParaRelatorio In LISTA_DE_FACTURA_VENDIDA_EM_DETALHE_RECIBO_PARA_RELATORIO
            Numero_De_itens = Numero_De_itens + 1
            ' A new object for each item keeps rows from sharing field values.
            Dim EU_QUERO_IMPRIMIR_AS_FACTURAS As New ImprimirReciboDepreciado
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturasNumeroOrdem = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numero_De_itens, 3)

            ' Company name is upper-cased with UCase and is the same on every row.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.EmpresaNome = UCase(NomeEmpresa)
            EU_QUERO_IMPRIMIR_AS_FACTURAS.EmpresaCabecalho = CRIAR_CABECALHO_PARA_A4_HORIZONTAL()
            ' The plain date comes from DataRegistoDiario, while the date-time further down comes
            ' from DataHoraEmissao, so the two may differ.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.DataEmissaoRecibo = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(EU_COM_RECIBO_DA_VENDA.DataRegistoDiario)
            EU_QUERO_IMPRIMIR_AS_FACTURAS.DataHoraEmissaoRecibo = Torvalor.Converter.DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(EU_COM_RECIBO_DA_VENDA.DataHoraEmissao)

            ' Apart from FacturasNumeroOrdem, only the fields filled from dl here and in the next
            ' lines differ between rows.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaNumeroJalnevan = dl.CodigoDaVendaOuPS
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaNumeroAGT = dl.IdInvoiceDeOrigemAGT
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorTotal = dl.ValorDaDivida
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorDesconto = dl.DescontoFinanceiro
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorPago = dl.ValorPagoDestaVez
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorResidual = EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorTotal - EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorPago
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaDataEmissao = dl.DataFacturaOrigem

            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorTotalTexto = dl.ValorDaDividaTexto
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorDescontoTexto = dl.DescontoFinanceiroTexto
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorPagoTexto = dl.ValorPagoDestaVezTexto
            ' Because this runs after the earlier assignment to FacturaValorResidual, the row ends
            ' up holding dl.ValorResidual.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorResidual = dl.ValorResidual
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FacturaValorResidualTexto = dl.ValorResidualTexto


            ''''''''''''''''''''''''''''Rodape
            EU_QUERO_IMPRIMIR_AS_FACTURAS.GlobalValorBruto = EU_COM_RECIBO_DA_VENDA.GlobalTotalBruto
            ' Follows the line above, so GlobalValorBruto ends up holding the text form of the
            ' gross total.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.GlobalValorBruto = EU_COM_RECIBO_DA_VENDA.GlobalTotalBrutoTexto
            EU_QUERO_IMPRIMIR_AS_FACTURAS.GlobalValorDesconto = EU_COM_RECIBO_DA_VENDA.GlobalTotalDescontoTexto
            EU_QUERO_IMPRIMIR_AS_FACTURAS.GlobalValorLiquido = EU_COM_RECIBO_DA_VENDA.GlobalTotalLiquidoTexto

            EU_QUERO_IMPRIMIR_AS_FACTURAS.GlobalValorLiquidoExtensao = "extenso extenso extenso extenso extenso extenso "

            ' Both receipt codes come from the loaded receipt and are identical on every row.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.CodigoReciboJalnevan = EU_COM_RECIBO_DA_VENDA.CodigoRecibo
            EU_QUERO_IMPRIMIR_AS_FACTURAS.CodigoReciboAGT = EU_COM_RECIBO_DA_VENDA.CodigoReciboAGT

            ' ClienteNome is filled from the receipt's CodigoCliente.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.ClienteNome = EU_COM_RECIBO_DA_VENDA.CodigoCliente
            EU_QUERO_IMPRIMIR_AS_FACTURAS.ClienteCabecalho = EU_COM_RECIBO_DA_VENDA.ClienteCabecalho
            ' Fixed text, set the same way on every row.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.RecidoInfoOriginalidade = "ORIGINAL"

            ' Footer and certificate text come from helper calls made again for each row.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.DocumentoPublicidadeAG = CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO
            EU_QUERO_IMPRIMIR_AS_FACTURAS.DocumentoInfoCertificadoAGT = CRIAR_INFORMACAO_DO_CERTIFICADO()

            ' Logo path comes from CaminhoCompletoDoLogotipo80; the QR path is the value computed
            ' before the loop.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.RelatorioCaminhoLogoEmpresa = CaminhoCompletoDoLogotipo80
            EU_QUERO_IMPRIMIR_AS_FACTURAS.RelatorioCaminhoLogoQR = QR_IMAGEM_CAMINHO


            EU_QUERO_IMPRIMIR_AS_FACTURAS.ReciboInfoGeralTitulos = "xxxxxxxx: xx"
            EU_QUERO_IMPRIMIR_AS_FACTURAS.ReciboInfoGeralValores = "xxxxxxxx: xx"
            ' Uses the size of the detail list, so every row shows the total number of settled
            ' documents.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.ReciboInfoGeralTudo = "Data: " & EU_QUERO_IMPRIMIR_AS_FACTURAS.DataEmissaoRecibo & vbNewLine & "Nº/Doc Liquidados: " & LISTA_DE_FACTURA_VENDIDA_EM_DETALHE_RECIBO_PARA_RELATORIO.Count


            ''''''''''''''Rodape 2
            EU_QUERO_IMPRIMIR_AS_FACTURAS.DocumentoNomeOperador = NomeFuncionarioLogado

            '''''''''''''''''''''''''''''''''aqui estao as formas de pagamento 
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FormaDePagamentoNumero = EU_COM_RECIBO_DA_VENDA.QuadroFormaPagamentoNumero
            ' These receipt values replace the defaults the properties start with ("0", "F1", and
            ' so on), giving every row the same single payment-method entry.
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FormaDePagamentoCodigo = EU_COM_RECIBO_DA_VENDA.QuadroFormaPagamentoCodigo
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FormaDePagamentoNome = EU_COM_RECIBO_DA_VENDA.QuadroFormaPagamentoNome
            EU_QUERO_IMPRIMIR_AS_FACTURAS.FormaDePagamentoValor = EU_COM_RECIBO_DA_VENDA.QuadroFormaPagamentoValor

            ' Rows are appended in item order, so the returned list keeps the order of
            ' Lista_de_Itens.
            LISTA_FINAL_PARA_RELATORIO.Add(EU_QUERO_IMPRIMIR_AS_FACTURAS)
        Next
        ' The list has exactly as many rows as the receipt has items.
        Return LISTA_FINAL_PARA_RELATORIO
    End Function


End Class
