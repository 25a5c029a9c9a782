''' <summary>
''' For one sale, works out four amounts: the financial discount, the commercial discount, the sale
''' value and the IVA tax. For each one it gives the invoice total, the part already returned
''' through credit notes, and what remains. All the work happens in the constructor. It first asks
''' ContraVenda for the summed credit-note fields. It then reads the invoice header through
''' VendaAntiga or VendaServicoMecanico013REAL23, chosen by the activity string. Each remainder is
''' set once, as total minus returned. The properties are writable auto-properties, so changing one
''' later does not update the others.
''' </summary>
Public Class NotaCreditoEstatistica
    Property Desconto_Financeito_Total As Double
    Property Desconto_Financeito_Devolvido As Double
    Property Desconto_Financeito_Residual As Double

    Property Desconto_Comercial_Total As Double
    Property Desconto_Comercial_Devolvido As Double
    Property Desconto_Comercial_Residual As Double

    ''' <summary>
    ''' Disponivel plays the same role for sale value and IVA that Residual plays for the discounts:
    ''' the total minus the returned amount.
    ''' </summary>
    Property Valor_da_venda_Total As Double
    Property Valor_da_venda_Devolvido As Double
    Property Valor_da_venda_Disponivel As Double

    Property Valor_da_iva_Total As Double
    Property Valor_da_iva_Devolvido As Double
    Property Valor_da_iva_Disponivel As Double

    ''' <summary>
    ''' The sale code selects the credit notes to sum. Actividade_VENDA_ou_PS50 is compared to
    ''' "VENDA" exactly, so case matters.
    ''' </summary>
    Public Sub New(Codigo_da_venda50 As String, Actividade_VENDA_ou_PS50 As String)
        ' The returned amounts start at zero, so a sale with no credit notes ends with Devolvido 0
        ' and Residual or Disponivel equal to Total.
        Dim Desconto_Financeito_Devolvido50 As Double = 0
        Dim Desconto_Comercial_Devolvido50 As Double = 0
        Dim Valor_da_venda_Devolvido50 As Double = 0
        Dim Imposto_de_consumo_Devolvido50 As Double = 0


        ' --------------------------- EXISTE -1 -----------------------------
        If ContraVenda.EXISTE_ALGUMA_NOTA_DE_CREDITO_DESTA_VENDA(Codigo_da_venda50) = -1 Then

            ' These sums are fetched only when EXISTE_ALGUMA_NOTA_DE_CREDITO_DESTA_VENDA returns
            ' -1. For any other result, all four returned amounts stay 0.
            Desconto_Financeito_Devolvido50 = ContraVenda.BUSCAR_SOMA_DE_UM_CAMPO_DOUBLE(Codigo_da_venda50, "DescontoFinanceiro")
            Desconto_Comercial_Devolvido50 = ContraVenda.BUSCAR_SOMA_DE_UM_CAMPO_DOUBLE(Codigo_da_venda50, "DescontoComercial")
            Valor_da_venda_Devolvido50 = ContraVenda.BUSCAR_SOMA_DE_UM_CAMPO_DOUBLE(Codigo_da_venda50, "ValorVenda")
            Imposto_de_consumo_Devolvido50 = ContraVenda.BUSCAR_SOMA_DE_UM_CAMPO_DOUBLE(Codigo_da_venda50, "ImpostoDeConsumo")

        End If


        ' The invoice's own figures come from its header: goods sales or service sales.
        If Actividade_VENDA_ou_PS50 = "VENDA" Then
            Dim Venda1 As New VendaAntiga(BUSCAR_STRING_DE_CONEXAO())
            Desconto_Financeito_Total = Venda1.buscar_valor_double_de_uma_venda(Codigo_da_venda50, "DescontoFinanceiro")
            Desconto_Comercial_Total = Venda1.buscar_valor_double_de_uma_venda(Codigo_da_venda50, "DescontoComercial")
            Valor_da_venda_Total = Venda1.buscar_valor_double_de_uma_venda(Codigo_da_venda50, "ValorVenda")
            Valor_da_iva_Total = Venda1.buscar_valor_double_de_uma_venda(Codigo_da_venda50, "ImpostoDeConsumo")

        Else
            ' Any activity other than exactly "VENDA" comes here, including "Venda" and an empty
            ' string.
            Dim VendaPS1 As New VendaServicoMecanico013REAL23(BUSCAR_STRING_DE_CONEXAO(), False)
            Desconto_Financeito_Total = VendaPS1.buscar_valor_double_de_uma_venda23(Codigo_da_venda50, "DescontoFinanceiro")
            Desconto_Comercial_Total = VendaPS1.buscar_valor_double_de_uma_venda23(Codigo_da_venda50, "DescontoComercial")
            Valor_da_venda_Total = VendaPS1.buscar_valor_double_de_uma_venda23(Codigo_da_venda50, "ValorVenda")
            Valor_da_iva_Total = VendaPS1.buscar_valor_double_de_uma_venda23(Codigo_da_venda50, "ImpostoDeConsumo")
        End If

        Desconto_Financeito_Devolvido = Desconto_Financeito_Devolvido50
        ' Example: a total of 500 with 120 returned gives a residual of 380. The subtraction has
        ' no lower bound, so returns larger than the total give a negative value.
        Desconto_Financeito_Residual = Desconto_Financeito_Total - Desconto_Financeito_Devolvido50

        Desconto_Comercial_Devolvido = Desconto_Comercial_Devolvido50
        Desconto_Comercial_Residual = Desconto_Comercial_Total - Desconto_Comercial_Devolvido50

        Valor_da_venda_Devolvido = Valor_da_venda_Devolvido50
        Valor_da_venda_Disponivel = Valor_da_venda_Total - Valor_da_venda_Devolvido50

        ' The IVA properties are filled from the ImpostoDeConsumo field, which is read both from
        ' the credit notes and from the invoice header.
        Valor_da_iva_Devolvido = Imposto_de_consumo_Devolvido50
        Valor_da_iva_Disponivel = Valor_da_iva_Total - Imposto_de_consumo_Devolvido50


    End Sub


End Class
