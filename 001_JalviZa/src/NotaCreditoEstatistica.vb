Public Class NotaCreditoEstatistica
    Property Desconto_Financeito_Total As Double
    Property Desconto_Financeito_Devolvido As Double
    Property Desconto_Financeito_Residual As Double

    Property Desconto_Comercial_Total As Double
    Property Desconto_Comercial_Devolvido As Double
    Property Desconto_Comercial_Residual As Double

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


        If Actividade_VENDA_ou_PS50 = "VENDA" Then


        Else

        End If


    End Sub


End Class
