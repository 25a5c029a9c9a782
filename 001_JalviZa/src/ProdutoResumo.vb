' Loads one product row from tb03Produtos through OLE DB and turns it into a ProdutoResumo with
' its prices, discount, tax and withholding already worked out. BUSCAR_UM_PRODUTO builds a SELECT
' from string fragments, binds the product code as the only parameter, reads one row and maps its
' columns partly by position and partly by name. When the stored sale price is zero, purchase
' price plus profit margin is used instead. Discount, tax and withholding are then all derived
' from that pre-tax base, and the reader and connection are closed in Finally.
Imports System.Data.OleDb

''' <summary>
''' Plain holder for one product's sale data, filled by BUSCAR_UM_PRODUTO; TaxaRetencao and
''' ValorRetencao are text properties that hold numbers.
''' </summary>
Public Class ProdutoResumo
    Public Property NomeProduto As String
    Public Property Codigoproduto As String
    Public Property PrecoUnitarioComIVA As Double
    Public Property PrecoSemDescontoUnitarioSemIVA As Double
    Public Property Estoque As Integer
    Public Property Imposto As Double
    Public Property TaxataImposto As Double
    Public Property CMV As Double
    Public Property CodigoMotivo As String
    Public Property Motivo As String
    Public Property NomeImposto As String
    Public Property CodigoImposto As String
    Public Property CodigoImpostoAGT As String
    Public Property CodigoCategoriaImposto As String
    Public Property Desconto As Double
    Public Property NomeUnidadeProduto As String
    Public Property EhServico As Boolean
    Public Property Tempogarantia As Integer
    Public Property TaxaDesconto As Double
    Public Property cODIGOuNIDADEPRODUTO As String
    Public Property qUANTIDADEgROSSISTA As Integer
    Public Property MetodoCusteio As String
    Public Property ValeIva As Boolean
    Public Property ApelidoUnidade As String
    Public Property TaxaRetencao As String
    Public Property ValorRetencao As String
    Public Property NomeRetencao As String
    Public Property NomeRetencaoagt As String
    Public Property cODIGOrETENCAOagt As String
    Public Property CodigoTipoRetencao As String
    ''' <summary>
    ''' Returns a filled ProdutoResumo for the given code; a Nothing code is bound as an empty
    ''' string.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PRODUTO(IdProduto50 As String) As ProdutoResumo
        Dim Conexao_de_memoria As New OleDbConnection
        Dim Comando_de_memoria As New OleDbCommand
        ' The connection is opened before the Try, so the Finally closes it only once the Try has
        ' been entered.
        Conexao_de_memoria.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao_de_memoria.Open()
        Dim SQL As String
        Dim Tabelas_a_juntar As String
        Dim O_que_buscar As String
        Dim Campos_em_Comum As String
        Dim Texto_ordem As String
        Dim Queries_O_que_buscar As String
        Dim Queries_Tabelas_a_juntar As String
        Dim Queries_Campos_em_Comum As String
        Dim Queries_Texto_ordem As String
        Dim Queries_SQL As String
        Dim RESULTADO As OleDbDataReader = Nothing
        Try

        ' Despite their names, these two hold the ORDER BY and WHERE clauses, and the seven
        ' fragments below are consecutive slices of the column list.
        Queries_O_que_buscar = " ORDER BY P.Designacao"
        Queries_Campos_em_Comum = " WHERE P.CodigoProduto = ?"

        ' The column order fixes the indexes read below: 0 code, 1 name, 6 purchase price, 7
        ' discount, 8 discount unit, 12 tax rate, 17 stock, 20 service flag; adding a column
        ' earlier shifts every positional read.
        O_que_buscar = "P.CodigoProduto, P.Designacao,"
        Campos_em_Comum = " P.QuantidadeGrossista, P.PrecoDeVenda, P.MetodoCusteio, P.ValeIVA,"
        Tabelas_a_juntar = " P.PrecoFixoDeCompra, P.DescontoDePromocao, P.DescontoDePromocaoUnidade,"
        Texto_ordem = " P.CodigoDoImposto, P.CodigoDoImpostoAGT, P.CodigoMotivo,"
        Queries_Tabelas_a_juntar = " P.TaxaDoImposto, P.DesignacaoDoMotivo, P.TempoDeGarantia,"
        Queries_Texto_ordem = " P.NomeDoImposto, P.CodigoCategoriaImpostoAGT, P.EstoqueActual,"
        Queries_SQL = " P.NomeDaUnidade, P.ApelidoDaUnidade, P.EhServico, P.TaxaRetencaoNaFonte, P.NomeRetencaoNaFonte, P.CodigoTipoRetencaoAGT, P.DescricaoRetencaoAGT, P.CodigoTipoRetencao, P.TaxaDeLucro"


        SQL = "SELECT " & O_que_buscar & Campos_em_Comum & Tabelas_a_juntar & Texto_ordem & Queries_Tabelas_a_juntar & Queries_Texto_ordem & Queries_SQL & " FROM" _
            & " tb03Produtos as P" & Queries_Campos_em_Comum & Queries_O_que_buscar

        Comando_de_memoria.CommandText = SQL
        Comando_de_memoria.CommandType = CommandType.Text
        Comando_de_memoria.Connection = Conexao_de_memoria
        ' OLE DB parameters are positional, so the "?" name is ignored and this value binds to the
        ' single placeholder in the WHERE clause.
        Comando_de_memoria.Parameters.AddWithValue("?", If(IdProduto50, ""))
        RESULTADO = Comando_de_memoria.ExecuteReader
        ' The result of Read is not checked: with no matching row, GetString on the next line
        ' throws, and the Finally still closes the reader and connection.
        RESULTADO.Read()

        Dim rESULTADO2 As New ProdutoResumo
        rESULTADO2.Codigoproduto = RESULTADO.GetString(0)
        rESULTADO2.NomeProduto = RESULTADO.GetString(1)
        ' These indexed reads rely on implicit conversion, so a DBNull in any of columns 2 to 20
        ' throws an InvalidCastException.
        rESULTADO2.qUANTIDADEgROSSISTA = RESULTADO(2)
        rESULTADO2.PrecoSemDescontoUnitarioSemIVA = RESULTADO(3)
        rESULTADO2.MetodoCusteio = RESULTADO(4)
        rESULTADO2.ValeIva = RESULTADO(5)
        rESULTADO2.CMV = UCase(RESULTADO(6))
        ' Desconto is the raw promotion value and TipoDesconto its unit; together they decide
        ' below whether the value is an amount or a percentage.
        Dim Desconto As Double = RESULTADO(7)
        Dim TipoDesconto As String = RESULTADO(8)
        rESULTADO2.CodigoImposto = RESULTADO(9)
        rESULTADO2.CodigoImpostoAGT = RESULTADO(10)
        rESULTADO2.CodigoMotivo = RESULTADO(11)
        rESULTADO2.TaxataImposto = RESULTADO(12)
        rESULTADO2.Motivo = RESULTADO(13)
        rESULTADO2.Tempogarantia = RESULTADO(14)
        rESULTADO2.NomeImposto = RESULTADO(15)
        rESULTADO2.CodigoCategoriaImposto = RESULTADO(16)
        rESULTADO2.Estoque = RESULTADO(17)
        rESULTADO2.NomeUnidadeProduto = RESULTADO(18)
        rESULTADO2.ApelidoUnidade = RESULTADO(19)
        rESULTADO2.EhServico = RESULTADO(20)

        'Aqui é como se a taxa de lucro fosse acrescida ao preço de custo do produto, caso seja o manual
        Dim PrecoFixoDeCompra As Double = If(IsDBNull(RESULTADO("PrecoFixoDeCompra")) = True, (0), (RESULTADO("PrecoFixoDeCompra").ToString))
        Dim TaxaDeLucro As Double = If(IsDBNull(RESULTADO("TaxaDeLucro")) = True, (0), (RESULTADO("TaxaDeLucro").ToString))
        Dim PrecoComTaxaDeLucro As Double
        'Carregamos os detalhes da taxa de lucro
        Dim TaxaDeLucroAplicada As Double = PrecoFixoDeCompra * TaxaDeLucro / 100
        PrecoComTaxaDeLucro = PrecoFixoDeCompra + TaxaDeLucroAplicada
        'Agora chegou a hora de calcular o preço final, acrescentando a taxa
        Dim ValorDaTaxaDeIVA As Double = PrecoComTaxaDeLucro * rESULTADO2.TaxataImposto / 100
        'supondo que este custo é o Preço final sem imposto que queremos vender
        Dim PrecoFinalComIva As Double = PrecoComTaxaDeLucro + +ValorDaTaxaDeIVA

        'Se o preço fo fixo não deve ser calculado
        If rESULTADO2.PrecoSemDescontoUnitarioSemIVA = 0 Then
            ' Only a zero sale price is replaced, so with the figures above the pre-tax base
            ' becomes 1200; a non-zero PrecoDeVenda is kept as it is.
            rESULTADO2.PrecoSemDescontoUnitarioSemIVA = PrecoComTaxaDeLucro
        End If

        'vamos buscar as retenções se houver
        rESULTADO2.TaxaRetencao = If(IsDBNull(RESULTADO("TaxaRetencaoNaFonte")) = True, (0), (RESULTADO("TaxaRetencaoNaFonte").ToString))
        rESULTADO2.NomeRetencao = If(IsDBNull(RESULTADO("NomeRetencaoNaFonte")) = True, ("Não Sujeito à retenção"), (RESULTADO("NomeRetencaoNaFonte").ToString))
        rESULTADO2.cODIGOrETENCAOagt = If(IsDBNull(RESULTADO("CodigoTipoRetencaoAGT")) = True, ("NS"), (RESULTADO("CodigoTipoRetencaoAGT").ToString))
        rESULTADO2.NomeRetencaoagt = If(IsDBNull(RESULTADO("DescricaoRetencaoAGT")) = True, ("Não Sujeito à retenção"), (RESULTADO("DescricaoRetencaoAGT").ToString))
        rESULTADO2.CodigoTipoRetencao = If(IsDBNull(RESULTADO("CodigoTipoRetencao")) = True, ("Padrao"), (RESULTADO("CodigoTipoRetencao").ToString))


        ' "AOA" or "KZ" mark a fixed amount per unit; any other unit treats Desconto as a
        ' percentage of the pre-tax price, so 10 on 1200 gives 120.
        If TipoDesconto = "AOA" Or TipoDesconto = "KZ" Then
            rESULTADO2.Desconto = Desconto
        Else
            'Aqui dá para fazendo uma conta de divisão para sabermos a taxa de desconto em percentagem
            rESULTADO2.Desconto = rESULTADO2.PrecoSemDescontoUnitarioSemIVA * Desconto / 100
        End If

        ' Continuing the example: 1200 - 120 = 1080; a 14 tax rate gives 151.2 of tax and 1231.2
        ' with tax; a 6.5 withholding rate gives 70.2, always taken on the discounted pre-tax
        ' price.
        Dim PrecoMenosDesconto As Double = rESULTADO2.PrecoSemDescontoUnitarioSemIVA - rESULTADO2.Desconto
        rESULTADO2.Imposto = PrecoMenosDesconto * rESULTADO2.TaxataImposto / 100
        rESULTADO2.PrecoUnitarioComIVA = PrecoMenosDesconto + rESULTADO2.Imposto
        rESULTADO2.ValorRetencao = PrecoMenosDesconto * rESULTADO2.TaxaRetencao / 100
        ' The Finally runs after this value is built and before the caller receives it; the
        ' returned object holds copies and no longer needs the reader.
        Return rESULTADO2
        Finally
            ' RESULTADO is checked because ExecuteReader may have thrown and left it Nothing; the
            ' reader is closed before its connection.
            If RESULTADO IsNot Nothing Then RESULTADO.Close()
            Conexao_de_memoria.Close()
        End Try
    End Function
End Class
