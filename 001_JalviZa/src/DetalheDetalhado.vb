''' <summary>
''' Builds the XML fragments of a payment document and keeps them as strings in the four public
''' properties, which are untyped and so hold whatever the builders return. CRIAR6 is the entry
''' point: it creates an instance and fills Linhas from the receipt's stored items, Formas_pagamento
''' from a payment-method text, Situacao_do_documento from the status values and Totais from tax and
''' net amounts. Each builder returns a bare sequence of elements with no enclosing root, so a
''' caller must place them inside a parent element. The four builders do not depend on each other,
''' so the order of the assignments does not change the result.
''' </summary>
Public Class DetalheDetalhado
    Public Property Linhas
    Public Property Formas_pagamento
    Public Property Situacao_do_documento
    Public Property Totais

    Private Property String_de_conexao_local80 As String
    Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Two instances are built from the same connection string: the first only serves to call the
    ''' instance method CRIAR_LINHAS_DO_PAGAMENTO, and the second is filled and returned. Every
    ''' value except the receipt code and the item list from storage is turned into XML exactly as
    ''' passed.
    ''' </summary>
    Shared Function CRIAR6(Codigo_Recibo50 As String, Forma_de_pagamento50 As String, Data_pagamento50 As Date, Estado50 As String, Data_Estado_comprina_AGT50 As String, Razao_Estado50 As String, Imposto50 As Double, Total_sem_Imposto50 As Double, UsernameEstado50 As String, Origem_Doc50 As String, TopDeVendasNoMenuProduto50 As Integer) As DetalheDetalhado

        Dim imported As New DetalheDetalhado(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim aCRIAR_PARAMETROS As New DetalheDetalhado(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        aCRIAR_PARAMETROS.Linhas = imported.CRIAR_LINHAS_DO_PAGAMENTO(Codigo_Recibo50, TopDeVendasNoMenuProduto50)

        aCRIAR_PARAMETROS.Formas_pagamento = Criar_formas_de_pagamentos(Forma_de_pagamento50, Data_pagamento50)
        aCRIAR_PARAMETROS.Situacao_do_documento = Criar_Situacao_do_documento(Estado50, Data_Estado_comprina_AGT50, Razao_Estado50, UsernameEstado50, Origem_Doc50)
        aCRIAR_PARAMETROS.Totais = Criar_totais(Imposto50, Total_sem_Imposto50)

        Return aCRIAR_PARAMETROS
    End Function
    Function CRIAR_LINHAS_DO_PAGAMENTO(Codigo_Recibo50 As String, TopDeVendasNoMenuProduto50 As Integer)
        Dim aCRIAR_PARAMETROS2A As String = ""

        'BUSCAR TODOS ITENS A AMALGAMAR
        Dim aLISTA_DE_ITENS_EMITIDOS3 As New List(Of ReciboEmitidoDetalhe)

        aLISTA_DE_ITENS_EMITIDOS3 = ReciboEmitidoDetalhe.LISTAR_ITENS1(Codigo_Recibo50)

        Dim aIndice_item5 = 0

        For Each ItemDaVEnda3 In aLISTA_DE_ITENS_EMITIDOS3

            aIndice_item5 += 1
            Dim aIndice_item = aIndice_item5
            ' Of the item's text values only the description goes through SecurityElement.Escape
            ' below, so characters such as & or < in the other fields reach the XML as they are.
            Dim HUITreceDigitos = Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(ItemDaVEnda3.Credito) 'este modulo que vai receber o valor e ira dar formal ao valor 0.00

            ' SettlementAmount comes from the financial discount and CreditAmount from the credit.
            ' The description is XML-escaped.
            Dim Amalgamar = "<Line>" &
                  "<LineNumber>" & aIndice_item & "</LineNumber>" &
                  "<SourceDocumentID><OriginatingON>" & ItemDaVEnda3.IdInvoiceDeOrigemAGT & "</OriginatingON>" &
                  "<InvoiceDate>" & Torvalor.Converter.FORMATAR_DATA_AAAA_MM_DD(ItemDaVEnda3.DataDocOrigem) & "</InvoiceDate>" &
                  "<Description>" & System.Security.SecurityElement.Escape(ItemDaVEnda3.DescricaoDaLinha) & "</Description></SourceDocumentID>" &
                  "<SettlementAmount>" & Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(ItemDaVEnda3.DescontoFinanceiro) & "</SettlementAmount>" &
                  "<CreditAmount>" & HUITreceDigitos & "</CreditAmount>" &
                  "</Line>"

            'JUNTAR TODOS NUM SO STRING
            aCRIAR_PARAMETROS2A = aCRIAR_PARAMETROS2A & Amalgamar

        Next

        Return aCRIAR_PARAMETROS2A

    End Function
    ''' <summary>
    ''' Turns the payment-method text into a list with ModoPgmtoConverter.DE_TEXTO_PARA_LISTA and
    ''' emits one PaymentMethod per entry, using its CodigoAGT and formatted Valor. Every entry gets
    ''' the same PaymentDate, taken from Data_Pagamento50. Text that yields no entries returns an
    ''' empty string.
    ''' </summary>
    Private Shared Function Criar_formas_de_pagamentos(TextoDasFormas50 As String, Data_Pagamento50 As Date)
        Dim aHOJE = Now.Date

        Dim aListadeMeiosDePagamento As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
        aListadeMeiosDePagamento = Torvalor.JalviZa.ModoPgmtoConverter.DE_TEXTO_PARA_LISTA(TextoDasFormas50)
        Dim aIndice_item5 = 0
        'Adiciona o xml de cada gorma de pagamento
        Dim aAmalgamarFormasPagamento As String = ""
        For Each FormdaaFrmPagmnto8 In aListadeMeiosDePagamento

            aIndice_item5 += 1
            Dim aIndice_item = aIndice_item5
            Dim HUITreceDigitos = Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(FormdaaFrmPagmnto8.Valor) 'este modulo que vai receber o valor e ira dar formal ao valor 0.00

            Dim xmlTEMP As String = "<PaymentMethod>" &
                "<PaymentMechanism>" & FormdaaFrmPagmnto8.CodigoAGT & "</PaymentMechanism>" &
                "<PaymentAmount>" & HUITreceDigitos & "</PaymentAmount>" &
                "<PaymentDate>" & Torvalor.Converter.FORMATAR_DATA_AAAA_MM_DD(Data_Pagamento50) & "</PaymentDate></PaymentMethod>"

            aAmalgamarFormasPagamento = aAmalgamarFormasPagamento & xmlTEMP

        Next

        Return aAmalgamarFormasPagamento
    End Function
    ''' <summary>
    ''' PaymentStatusDate is inserted as the string the caller gives, not formatted here like the
    ''' dates in the other builders. Only the reason is escaped. Any Nothing argument is joined in
    ''' as an empty string.
    ''' </summary>
    Shared Function Criar_Situacao_do_documento(Estado50 As String, Data_Estado_Comprida_AGT50 As String,
                                                Razao50 As String, Username50 As String,
                        Origem_do_Docomento50 As String)

        Dim SituacaoDoDocumento As String

        SituacaoDoDocumento =
            "<DocumentStatus><PaymentStatus>" & Estado50 & "</PaymentStatus>" &
            "<PaymentStatusDate>" & Data_Estado_Comprida_AGT50 & "</PaymentStatusDate>" &
            "<Reason>" & System.Security.SecurityElement.Escape(Razao50) & "</Reason>" &
            "<SourceID>" & Username50 & "</SourceID>" &
            "<SourcePayment>" & Origem_do_Docomento50 & "</SourcePayment>" &
        "</DocumentStatus>"



        Return SituacaoDoDocumento
    End Function
    ''' <summary>
    ''' GrossTotal is the sum of the raw Double values, and each of the three figures is formatted
    ''' on its own. For example, tax 14 and net 100 give GrossTotal from 114.
    ''' </summary>
    Private Shared Function Criar_totais(Imposto50 As Double, Total_sem_Imposto50 As Double)

        Dim aTotal_com_iMPOSTO = (Imposto50 + Total_sem_Imposto50)

        Dim Imposto = Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(Imposto50)
        Dim Total_sem_imposto = Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(Total_sem_Imposto50)
        Dim Total_com_Imposto = Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(aTotal_com_iMPOSTO)

        Dim formasEstado As String = "<DocumentTotals><TaxPayable>" & Imposto & "</TaxPayable>" &
                "<NetTotal>" & Total_sem_imposto & "</NetTotal>" &
               "<GrossTotal>" & Total_com_Imposto & "</GrossTotal></DocumentTotals>"


        Return formasEstado
    End Function
End Class
