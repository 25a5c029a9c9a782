' Computes the totals of one sale when constructed. It reads every item line of the sale from
' tb03DetalheVendaMercadorias through OleDb and accumulates gross value, commercial discount,
' consumption tax and retention per line. It then derives the net sale value and the amount to pay
' into the public properties. All work happens in the constructor, so a failed query or conversion
' throws out of it and no object is produced.
Imports System.Data.OleDb
Imports Torvalor

Public Class DetalheVendaResumo27
    Public Property Total_Bruto77 As String
    Public Property Total_Desconto_Comercial77 As String
    Public Property Total_com_desconto_comericial77 As String
    Public Property Total_Imposto77 As Double

    Public Property Total_Liquido_da_Venda As Double
    Public Property Total_retencao As Double
    Public Property Total_Adiantamento As Double
    Public Property Total_Desconto_Financeiro As Double
    Public Property Total_Liquido_a_Pagar As Double

    Public Property TotalItens77 As Double

    Public Property RetencaoExtra As Double
    Public Property RetencaoTotal As Double

    Public Property TotalImpostoExtra77 As Double
    Public Property DescontoTotal As Double


    ''' <summary>
    ''' The financial discount is taken as given and subtracted whole from the amount to pay.
    ''' </summary>
    Sub New(CodigoVenda50 As String, DescontoFinanceiro50 As Double)

        Dim conex8 As New OleDbConnection
        Dim comando8 As New OleDbCommand
        Dim dr8 As OleDbDataReader
        conex8.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        conex8.Open()
        Dim sql8 = "SELECT " &
               "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," &
               "Quantidade, ImpostoDeConsumo, DesignacaoDoProduto," &
               " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao" &
               " FROM tb03DetalheVendaMercadorias" &
               " WHERE" &
               " CodigoVenda = ?" &
               " ORDER BY DesignacaoDoProduto ASC" & ""
        comando8.CommandText = sql8
        ' OleDb binds positional ? markers in order, so the parameter name plays no part in
        ' matching.
        comando8.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        comando8.CommandType = CommandType.Text
        comando8.Connection = conex8
        dr8 = comando8.ExecuteReader
        Dim Total_preco_igual_quantidade_sem_imposto_do_Consumo As Double = 0
        Dim Total_imposto_do_consumo As Double = 0
        Dim TotalComercial As Double = 0
        Dim SomaRetencao As Double = 0
        Dim TotalItens As Double = 0
        Try
        While dr8.Read()
            TotalItens = TotalItens + 1
            ' Columns are read by ordinal, so these indexes must follow the SELECT column order. A
            ' null value in any of them fails the Double conversion.
            Dim PrecoUnitario As Double = dr8.Item(3)
            Dim Quantidade As Double = dr8.Item(4)
            Dim ImpostoDeConsumo As Double = dr8.Item(5)
            Dim DescontoComercial As Double = dr8.Item(8)
            Dim TaxaRetencao As Double = dr8.Item(9)
            Dim ValorUnitarioRetencao As Double = dr8.Item(10)

            ' Per-line amounts are unit values times quantity; for example, 3 units with a unit
            ' retention of 10 give 30.
            Dim Total_Retencao_uni = ValorUnitarioRetencao * Quantidade
            Dim Total_imposto_do_consumo_uni = ImpostoDeConsumo * Quantidade
            Dim desconto_comercial_uni = (DescontoComercial) * Quantidade

            Dim PrecoSemImpostoDeConsumoUnitario = PrecoUnitario - DescontoComercial
            Dim PrecoComImpostoDeConsumoUnitario = PrecoSemImpostoDeConsumoUnitario + ImpostoDeConsumo
            Dim Total_preco_igual_quantidade_uni = PrecoUnitario * Quantidade
            Dim Total_preco_igual_quantidade_sem_imposto_do_Consumo_uni = PrecoSemImpostoDeConsumoUnitario * Quantidade
            Dim Total_preco_igual_quantidade_com_imposto_do_Consumo_uni = PrecoComImpostoDeConsumoUnitario * Quantidade
            Total_preco_igual_quantidade_sem_imposto_do_Consumo = Total_preco_igual_quantidade_sem_imposto_do_Consumo + Total_preco_igual_quantidade_uni
            Total_imposto_do_consumo = Total_imposto_do_consumo + Total_imposto_do_consumo_uni
            TotalComercial = TotalComercial + desconto_comercial_uni
            SomaRetencao = SomaRetencao + Total_Retencao_uni

        End While
        Finally
            ' Runs even when a conversion throws, so the connection is released before the error
            ' leaves the constructor.
            conex8.Close()
        End Try

        TotalItens77 = TotalItens

        Total_Bruto77 = Total_preco_igual_quantidade_sem_imposto_do_Consumo

        Total_Desconto_Comercial77 = TotalComercial

        Total_com_desconto_comericial77 = Total_Bruto77 - Total_Desconto_Comercial77

        Total_Imposto77 = Total_imposto_do_consumo

        ' Net sale value is gross minus commercial discount plus consumption tax.
        Total_Liquido_da_Venda = Total_com_desconto_comericial77 + Total_Imposto77

        Total_retencao = 0
        ' Retention applies only above 20000. A net of 25000 with line retentions summing 500
        ' keeps 500, while a net of exactly 20000 keeps 0.
        If Total_Liquido_da_Venda > 20000 Then
            Total_retencao = SomaRetencao
        End If

        RetencaoExtra = 0
        RetencaoTotal = Total_retencao + RetencaoExtra

        Total_Adiantamento = 0
        Total_Desconto_Financeiro = DescontoFinanceiro50
        ' Continuing that example with a financial discount of 100, the amount to pay is 25000 -
        ' 500 - 0 - 100 = 24400.
        Total_Liquido_a_Pagar = Total_Liquido_da_Venda - Total_retencao - Total_Adiantamento - Total_Desconto_Financeiro

        TotalImpostoExtra77 = 0

        ' Sums the per-line commercial discount and the financial discount passed to the
        ' constructor.
        DescontoTotal = Total_Desconto_Comercial77 + Total_Desconto_Financeiro


    End Sub


End Class
