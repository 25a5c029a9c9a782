' Reads items from the tb03Produtos table over OLE DB and turns each into a menu row. Each row
' holds numeric price data plus rate and price text made by Converter.COLOCAR_NO_FORMATO_CLIENTE.
' LISTAR_TODOS_PRODUTOS builds a filtered query from a TextBox and a ComboBox to fetch matching
' codes. It passes each code to BUSCAR_UM_PRODUTO_POR_CODIGO, which loads the full row, derives
' the discount and net price and formats them. Each method opens its own connection from the given
' string and closes it in a Finally block.
Imports System.Data.OleDb
Imports Eldatix

Public Class ServicoParaMenu
    Public Sub New()
        ' New instances default to "Serviço"; the product listing relabels products.
        TipoDeItem = "Serviço"
    End Sub

    Public Property TipoDeItem() As String
    Public Property NomeDaCategoria() As String
    Public Property CodigoProduto() As String
    Public Property Designacao() As String
    Public Property PrecoDeVenda() As Double
    Public Property TaxaDoImpostoTexto() As String
    Public Property Excluido() As String
    Public Property NomeRetencaoNaFonte() As String
    Public Property TempoDeGarantia() As String
    Public Property TaxaRetencaoTexto() As String
    Public Property PrecoDeVendaTexto() As String
    Public Property TaxaDescontoTexto() As String
    Public Property EstoqueActual() As Integer
    Public Property PrecoLiquidoTexto() As String

    ''' <summary>
    ''' Loads the row for one code with a parameterised SELECT and maps it into a new instance; a
    ''' Nothing code is sent as an empty string.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PRODUTO_POR_CODIGO(StPrincipal50 As String, CodigoProduto50 As String) As ServicoParaMenu
        Dim DtCon50 As New OleDbConnection
        Dim DtCmd50 As New OleDbCommand

        DtCon50.ConnectionString = StPrincipal50
        DtCon50.Open()
        Try
        Dim Reader As OleDbDataReader

        'SELECT
        Dim SelectCampo As String = "E.CodigoProduto, E.Designacao, E.PrecoDeVenda,"
        Dim SelectCampo5 As String = "DescontoDePromocao, E.DescontoDePromocaoUnidade, TaxaDoImposto,"
        Dim SelectCampo6 As String = "E.TempoDeGarantia, E.NomeDaCategoria, E.NomeRetencaoNaFonte,"
        Dim SelectCampo7 As String = "TaxaRetencaoNaFonte, EstoqueActual"
        Dim SelectCampo8 As String = ""
        Dim SelectCampo9 As String = ""
        ' The pieces are joined with no separator, so each non-empty piece except the last must
        ' end with a comma. The reader indexes below follow this column order, so adding or moving
        ' a field means renumbering them.
        Dim Allselect1 = SelectCampo & SelectCampo5 & SelectCampo6 & SelectCampo7 & SelectCampo8 & SelectCampo9

        'WHERE
        Dim WhereCampo As String

        Dim SqlQuery As String
        WhereCampo = " WHERE E.CodigoProduto = ?"
        SqlQuery = "SELECT " & Allselect1 & " FROM " & "tb03Produtos as E" & WhereCampo & ""

        DtCmd50.CommandText = SqlQuery
        DtCmd50.CommandType = CommandType.Text
        DtCmd50.Connection = DtCon50
        DtCmd50.Parameters.AddWithValue("@CodigoProduto", If(CodigoProduto50, ""))

        Reader = DtCmd50.ExecuteReader()
        ' A code with no row gives Nothing.
        If Not Reader.Read() Then Return Nothing

        Dim algo As New ServicoParaMenu

        algo.CodigoProduto = Reader(0)
        algo.Designacao = Reader(1)
        algo.PrecoDeVenda = Reader(2)

        Dim DescontoDePromocao As Double = Reader(3)
        Dim DescontoDePromocaoUnidade As String = Reader(4)
        Dim TaxaDoImposto As Double = Reader(5)
        algo.TempoDeGarantia = Reader(6)
        algo.NomeDaCategoria = Reader(7)
        algo.NomeRetencaoNaFonte = Reader(8)
        Dim TaxaRetencaoNaFonte As Double = Reader(9)
        algo.EstoqueActual = Reader(10)

        ' A unit of "%" means a percentage of the price; any other unit is an amount. Example:
        ' price 1000 with a 50 amount gives a rate of 5 and a discount of 50. With 10 "%" it
        ' gives a rate of 10 and a discount of 100.
        Dim TaxaDoDesconto As Double = DescontoDePromocao
        Dim ValorDoDesconto As Double = DescontoDePromocao
        ' A discount of zero or less gives a rate and an amount of 0. An amount-type discount on a
        ' zero price divides by zero in Double arithmetic, so the rate is not a finite number.
        If DescontoDePromocao > 0 Then
            If DescontoDePromocaoUnidade <> "%" Then
                TaxaDoDesconto = DescontoDePromocao / algo.PrecoDeVenda * 100
                ValorDoDesconto = DescontoDePromocao
            Else
                TaxaDoDesconto = DescontoDePromocao
                ValorDoDesconto = algo.PrecoDeVenda * DescontoDePromocao / 100
            End If
        Else
            TaxaDoDesconto = 0
            ValorDoDesconto = 0
        End If

        ' Tax is taken on the full price, not the discounted one, and withholding is not applied.
        ' For example, price 1000, discount 50 and tax 14 give 1000 − 50 + 140 = 1090.
        Dim PrecoLiquido As Double = algo.PrecoDeVenda - ValorDoDesconto + ((algo.PrecoDeVenda * TaxaDoImposto) / 100)

        ' Rates are formatted with a "%" suffix and prices with "AOA", all through the same
        ' formatter with the same last argument.
        algo.TaxaDescontoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TaxaDoDesconto, True, "%", 4)
        algo.TaxaDoImpostoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TaxaDoImposto, True, "%", 4)
        algo.TaxaRetencaoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(TaxaRetencaoNaFonte, True, "%", 4)
        algo.PrecoDeVendaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(algo.PrecoDeVenda, False, "AOA", 4)
        algo.PrecoLiquidoTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(PrecoLiquido, False, "AOA", 4)

        Return algo
        Finally
            ' Runs on every exit after Open, including the early Nothing return and any exception.
            DtCon50.Close()
        End Try
    End Function

    Public Shared Function LISTAR_TODOS_PRODUTOS(StPrincipal50 As String, TipoItem50 As String, Nome50 As TextBox, Categoria50 As ComboBox) As List(Of ServicoParaMenu)
        ' The comparison ignores case: "s" or "ps" lists services, and any other value lists
        ' products.
        Dim EhServico As Boolean = UCase(TipoItem50) = "S" Or UCase(TipoItem50) = "PS"
        Dim Codigo As String
        Dim produto As ServicoParaMenu

        ' The Boolean is concatenated as the text True or False, which Access SQL reads as a
        ' boolean literal.
        Dim Campo2 As String = " WHERE Excluido = False AND EhServico = " & EhServico & ""
        Dim Campo3 As String = ""
        Dim Campo4 As String = ""

        If Nome50.Text.Trim <> "" Then Campo3 = " AND Designacao LIKE ?"
        ' The category filter applies only when an entry is selected and its text is neither blank
        ' nor "Todas".
        If Categoria50.SelectedIndex <> -1 AndAlso (Categoria50.Text.Trim <> "" And Categoria50.Text.Trim <> "Todas") Then Campo4 = " AND NomeDaCategoria = ?"


        Dim WhereCampo As String = Campo2 & Campo3 & Campo4
        Dim SqlQuery As String


        Dim DtCon50 As New OleDbConnection
        Dim DtCmd50 As New OleDbCommand

        DtCon50.ConnectionString = StPrincipal50
        DtCon50.Open()
        Try

        SqlQuery = "SELECT CodigoProduto FROM " & "tb03Produtos" & WhereCampo & ""

        DtCmd50.CommandText = SqlQuery
        DtCmd50.CommandType = CommandType.Text
        DtCmd50.Connection = DtCon50
        ' Parameters are added in the same order as their placeholders, because OLE DB binds them
        ' by position. The name is wrapped in % so that LIKE matches it anywhere in Designacao.
        If Campo3 <> "" Then DtCmd50.Parameters.AddWithValue("@Designacao", "%" & Nome50.Text.Trim & "%")
        If Campo4 <> "" Then DtCmd50.Parameters.AddWithValue("@NomeDaCategoria", Categoria50.Text.Trim)
        Dim Reader As OleDbDataReader

        Reader = DtCmd50.ExecuteReader()

        Dim finallist As New List(Of ServicoParaMenu)

        While Reader.Read = True
            Codigo = Reader(0).ToString
            ' Each code gets its own lookup on a second connection while this reader stays open,
            ' so n items take n + 1 queries.
            produto = BUSCAR_UM_PRODUTO_POR_CODIGO(StPrincipal50, Codigo)
            ' The lookup labels every item "Serviço" through the constructor, so only products
            ' need relabelling here.
            If Not EhServico Then produto.TipoDeItem = "Produto"
            finallist.Add(produto)
        End While
        Return finallist
        Finally
            DtCon50.Close()
        End Try
    End Function
End Class
