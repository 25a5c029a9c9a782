Imports System.Data.OleDb

''' <summary>
''' Plain holder with no computed properties, so totals, tax and discounts are not kept in step with
''' Qtd or unit prices; the caller must set each one.
''' </summary>
Public Class VendaDetalheResumo00

    'CLASSE parcial de VENDA ou venda_base para juntar items do mesmo produto& DE FORMA A FAZER DESCONTO COMERCIAL PELOS ITEMS COMPRADOS EM QUANTIDADE
    Public Property Codigo_Item As String
    Public Property Nome_Prod As String
    Public Property CodigoProduto As String
    Public Property Preco_Unitario_Com_imposto As Double
    Public Property Preco_Unitario_descontado_sem_IVA As Double
    Public Property Preco_Unitario_nao_descontado_sem_IVA As Double
    Public Property Qtd As Integer
    Public Property Imposto_Unitario As Double
    Public Property Imposto_total As Double

    Public Property Total_com_imposto As Double
    Public Property Total_descontado_sem_imposto As Double
    Public Property Total_nao_descontado_sem_imposto As Double
    Public Property Desconto_comercial As Double

    Public Property Desconto_Financeiro As Double

    Public Property ValorAdiantado As Double

    ''' <summary>
    ''' Left unset, this holds Date.MinValue, the default for Date.
    ''' </summary>
    Public Property DataRegisto As Date


End Class
