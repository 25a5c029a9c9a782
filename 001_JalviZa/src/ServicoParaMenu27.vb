' Loads catalogue items from the tb03Produtos table over OLE DB and turns each one into an object
' that holds raw fields plus display text. The lookup by code reads one row, works out the
' promotion discount as both a percentage and an amount, adds tax on the discounted price, and
' formats the rates and prices. The listing builds a filtered query from an item-type code, a name
' text box and a category combo box, fetches only the codes, then calls the lookup once per code.
' Items start labelled "Serviço" by the constructor, and the listing relabels them when the type
' code is not a service code.
Imports System.Data.OleDb
Public Class ServicoParaMenu27

    Public Sub New()
        TipoDeItem = "Serviço"
    End Sub
    Public Property TipoDeItem As String
    Public Property NomeDaCategoria As String
    Public Property CodigoProduto As String
    Public Property Designacao As String
    Public Property PrecoDeVenda As Double
    Public Property TaxaDoImpostoTexto As String
    Public Property Excluido As String
    Public Property NomeRetencaoNaFonte As String
    Public Property TempoDeGarantia As String
    Public Property TaxaRetencaoTexto As String
    Public Property PrecoDeVendaTexto As String
    Public Property TaxaDescontoTexto As String
    Public Property EstoqueActual As Integer
    Public Property PrecoLiquidoTexto As String
    ''' <summary>
    ''' Opens its own connection, and the Finally block closes it on return or exception. The row is
    ''' read by column position, so the SELECT list must keep this order: code, name, price,
    ''' discount, discount unit, tax, warranty, category, retention name, retention rate, stock
    ''' (indices 0 to 10).
    ''' </summary>
    Public Shared Function BUSCAR_UM_PRODUTO_POR_CODIGO(StPrincipal50 As String, CodigoProduto50 As String) As ServicoParaMenu27
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        Cn.ConnectionString = StPrincipal50
        Cn.Open()
        Try
        Dim Dr As OleDbDataReader

        Dim SQL, comando1, criterio As String

        comando1 = "E.CodigoProduto, E.Designacao, E.PrecoDeVenda,"
        Dim comando2 = "DescontoDePromocao, E.DescontoDePromocaoUnidade, TaxaDoImposto,"
        Dim comando3 = "E.TempoDeGarantia, E.NomeDaCategoria, E.NomeRetencaoNaFonte,"
        Dim comando4 = "TaxaRetencaoNaFonte, EstoqueActual"
        Dim comando5 As String = ""
        Dim comando6 As String = ""
        Dim comando7 = comando1 & comando2 & comando3 & comando4 & comando5 & comando6

        criterio = " WHERE E.CodigoProduto = ?"

        SQL = "SELECT " & comando7 & " FROM tb03Produtos as E" & criterio
        Cm.CommandText = SQL
        Cm.CommandType = CommandType.Text
        Cm.Connection = Cn
        Cm.Parameters.AddWithValue("@CodigoProduto", CodigoProduto50)
        Dr = Cm.ExecuteReader

        ' The first matching row is used.
        Dr.Read()

        Dim Produto As New ServicoParaMenu27

        ' Only the two retention columns are checked for DBNull; every other column is assigned
        ' directly, so it must hold a value of a convertible type.
        Produto.CodigoProduto = Dr(0)
        Produto.Designacao = Dr(1)
        Produto.PrecoDeVenda = Dr(2)
        Dim Desconto As Double = Dr(3)
        Dim TipoDeDesconto As String = Dr(4)
        Dim DescontoUnidade As Double = Dr(5)
        Produto.TempoDeGarantia = Dr(6)
        Produto.NomeDaCategoria = Dr(7)
        ' An empty retention name becomes the fixed label "Não Sujeito à RF".
        Produto.NomeRetencaoNaFonte = If(IsDBNull(Dr("NomeRetencaoNaFonte")), "Não Sujeito à RF", Dr("NomeRetencaoNaFonte").ToString)
        ' An empty retention rate counts as 0; otherwise its text is converted back to Double.
        Dim PercentagemDaRetencao As Double = If(IsDBNull(Dr("TaxaRetencaoNaFonte")), 0, Dr("TaxaRetencaoNaFonte").ToString)
        Produto.EstoqueActual = Dr(10)

        'Verificando se o Desconto é Monetário ou Percentual para calcular o Preço Líquido de Venda
        Dim PercentagemDesconto As Double, ValorMonetarioDesconto As Double
        If Desconto > 0 Then
            ' Any unit other than "%" is a fixed amount. The ratio is then in percent: 50 off 1000
            ' gives 5.
            If TipoDeDesconto <> "%" Then
                PercentagemDesconto = Desconto / Produto.PrecoDeVenda * 100
                ValorMonetarioDesconto = Desconto
            Else
                ' In the percent case the stored value is already the rate, and the amount follows
                ' from it: 10 on a price of 1000 gives 100.
                PercentagemDesconto = Desconto
                ValorMonetarioDesconto = (Produto.PrecoDeVenda * Desconto) / 100
            End If
        Else
            ' A discount of zero or less is treated as no discount at all.
            PercentagemDesconto = 0
            ValorMonetarioDesconto = 0
        End If
        ' DescontoUnidade holds column 5, the tax rate, so tax is added on the discounted price, as
        ' the product form does. For example, 1000 with 10% off and 14% tax gives 900 + 126 = 1026.
        Dim PrecoLiquidoDeVenda = Produto.PrecoDeVenda - ValorMonetarioDesconto + (((Produto.PrecoDeVenda - ValorMonetarioDesconto) * DescontoUnidade) / 100)
        ' The three rates get a "%" suffix and the two prices get "AOA", all with the same last
        ' argument of 4.
        Produto.TaxaDescontoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(PercentagemDesconto, True, "%", 4)
        Produto.TaxaDoImpostoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(DescontoUnidade, True, "%", 4)
        Produto.TaxaRetencaoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(PercentagemDaRetencao, True, "%", 4)
        Produto.PrecoDeVendaTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Produto.PrecoDeVenda, False, "AOA", 4)
        Produto.PrecoLiquidoTexto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(PrecoLiquidoDeVenda, False, "AOA", 4)

        Return Produto
        Finally
            Cn.Close()
        End Try
    End Function

    Public Shared Function LISTAR_TODOS_PRODUTOS(StPrincipal50 As String, TipoItem50 As String, Nome50 As TextBox, Categoria50 As ComboBox) As List(Of ServicoParaMenu27)
        ' Only "S" or "PS", in any letter case, selects services. The Boolean is joined into the
        ' SQL as text, while the other filters use parameters.
        Dim EhServico = If(UCase(TipoItem50) = "S" Or UCase(TipoItem50) = "PS", True, False)
        Dim criteroPrincipal = " WHERE Excluido = False AND EhServico = " & EhServico & ""
        Dim Criterio_nome = ""
        Dim Criterio_categoria = ""
        If Nome50.Text.Trim <> "" Then Criterio_nome = " AND Designacao LIKE ?"
        ' The category filter applies only when an entry is selected and its text is neither blank
        ' nor "Todas".
        If Categoria50.SelectedIndex <> -1 AndAlso (Categoria50.Text.Trim <> "" And Categoria50.Text.Trim <> "Todas") Then Criterio_categoria = " AND NomeDaCategoria = ?"
        Dim SQL, criterio As String
        criterio = criteroPrincipal & Criterio_nome & Criterio_categoria

        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        Cn.ConnectionString = StPrincipal50
        Cn.Open()
        Try

        SQL = "SELECT CodigoProduto FROM tb03Produtos" & criterio
        Cm.CommandText = SQL
        Cm.CommandType = CommandType.Text
        Cm.Connection = Cn
        ' OLE DB binds "?" placeholders by position, so the parameters are added in the same order
        ' as the criteria were appended.
        If Criterio_nome <> "" Then Cm.Parameters.AddWithValue("@Designacao", "%" & Nome50.Text.Trim & "%")
        If Criterio_categoria <> "" Then Cm.Parameters.AddWithValue("@NomeDaCategoria", Categoria50.Text.Trim)
        Dim Dr = Cm.ExecuteReader
        Dim Lista As New List(Of ServicoParaMenu27)
        While Dr.Read
            Dim CodigoProduto = Dr(0).ToString
            ' Each code gets a full lookup on its own connection, while this reader stays open on
            ' the outer one.
            Dim Produto = BUSCAR_UM_PRODUTO_POR_CODIGO(StPrincipal50, CodigoProduto)
            ' The label changes only in the listing. A direct lookup always returns "Serviço".
            If Not EhServico Then Produto.TipoDeItem = "Produto"
            Lista.Add(Produto)
        End While
        Return Lista
        Finally
            Cn.Close()
        End Try
    End Function


End Class
