' Reads sale line items from the tb03DetalheVendaMercadorias table over OleDb and turns each row
' into an object holding both the stored unit values and derived totals. One shared function
' fetches a single line by its code, and the other lists every line of a sale sorted by product
' name. Each opens its own connection from BUSCAR_STRING_DE_CONEXAO, runs a parameterized SELECT
' of the same eleven columns and maps them by position. It then derives discounted and
' tax-inclusive prices and multiplies the unit figures by quantity. Finally closes the reader and
' connection whether the function returns or throws.
Imports System.Data.OleDb

Public Class DetalheVendaResumo

    Public Property CodigoDetalheVenda As String
    Public Property CodigoVenda As String
    Public Property CodigoProduto As String
    Public Property PrecoUnitarioSemDescontoSemIva As Double
    ''' <summary>
    ''' This property, the unit price with discount and tax, and every Total property are not read
    ''' from the table; the functions below compute them after loading a row.
    ''' </summary>
    Public Property PrecoUnitarioComDescontoSemIva As Double
    Public Property PrecoUnitarioComDescontoComIva As Double
    Public Property Quantidade As Double
    Public Property DescontoComercialUnitario As Double
    Public Property DescontoComercialTotal As Double
    Public Property PrecoTotalSemDescontoSemIVA As Double
    Public Property PrecoTotalComDescontoSemIVA As Double
    Public Property PrecoTotalComDescontoComIVA As Double
    Public Property ImpostoUnitario As Double
    Public Property ImpostoTotal As Double
    Public Property TaxaRetencao As Double
    Public Property RetencaoUnitaria As Double
    Public Property RetencaoTotal As Double

    Public Property NomeProduto As String
    Public Property NomeUnidadeProduto As String

    Public Shared Function BUSCAR_UM_DETALHE_DE_VENDA_POR_CODIGO11(CodigoDetalheVenda50 As String) As DetalheVendaResumo


        Dim Conecta As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conecta.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conecta.Open()
        Dim Leitor As OleDb.OleDbDataReader = Nothing
        Try

        ' The order of these columns must match the Leitor.Item(0) to Item(10) positions used when
        ' the object is built.
        Dim Colunas = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," _
                         & "Quantidade, ImpostoDeConsumo, DesignacaoDoProduto," _
                         & " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao"

        Dim Condicao = " WHERE" & " CodigoItemVenda = ?"

        Comando.CommandText = "SELECT " & Colunas & " FROM tb03DetalheVendaMercadorias" & Condicao & ""
        ' OleDb binds each ? by position, so the parameter name is ignored; a Nothing code is sent
        ' as an empty string so the parameter always has a value.
        Comando.Parameters.AddWithValue("?", If(CodigoDetalheVenda50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conecta

        Leitor = Comando.ExecuteReader
        ' A code that matches no row gives Nothing.
        If Not Leitor.Read() Then Return Nothing

        Dim DV As New DetalheVendaResumo With {.CodigoDetalheVenda = Leitor.Item(0), .CodigoVenda = Leitor.Item(1), .CodigoProduto = Leitor.Item(2), .PrecoUnitarioSemDescontoSemIva = Leitor.Item(3),
                .Quantidade = Leitor.Item(4), .ImpostoUnitario = Leitor.Item(5), .NomeProduto = Leitor.Item(6), .NomeUnidadeProduto = Leitor.Item(7), .DescontoComercialUnitario = Leitor.Item(8),
                .TaxaRetencao = Leitor.Item(9), .RetencaoUnitaria = Leitor.Item(10)
                }


        ' Each total is its unit figure times Quantidade, e.g. RetencaoUnitaria 2 with Quantidade
        ' 3 gives RetencaoTotal 6.
        DV.RetencaoTotal = DV.RetencaoUnitaria * DV.Quantidade
        DV.ImpostoTotal = DV.ImpostoUnitario * DV.Quantidade

        DV.DescontoComercialTotal = DV.DescontoComercialUnitario * DV.Quantidade

        ' The discounted unit price must be set before the tax-inclusive price and the totals that
        ' use it. E.g. price 100, discount 10, tax 12.6 and quantity 3 give 90 and 102.6 per unit,
        ' and totals of 300, 270 and 307.8.
        DV.PrecoUnitarioComDescontoSemIva = DV.PrecoUnitarioSemDescontoSemIva - DV.DescontoComercialUnitario
        DV.PrecoUnitarioComDescontoComIva = DV.PrecoUnitarioComDescontoSemIva + DV.ImpostoUnitario

        DV.PrecoTotalSemDescontoSemIVA = DV.PrecoUnitarioSemDescontoSemIva * DV.Quantidade
        DV.PrecoTotalComDescontoSemIVA = DV.PrecoUnitarioComDescontoSemIva * DV.Quantidade
        DV.PrecoTotalComDescontoComIVA = DV.PrecoUnitarioComDescontoComIva * DV.Quantidade



        Return DV
        Finally
            ' This also runs on the early Return Nothing, so a missing row still releases the
            ' reader and connection.
            If Leitor IsNot Nothing Then Leitor.Close()
            Conecta.Close()
        End Try

    End Function


    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CodigoVenda50 As String) As List(Of DetalheVendaResumo)


        Dim Conecta As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conecta.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conecta.Open()
        Dim Leitor As OleDb.OleDbDataReader = Nothing
        Try

        Dim Colunas = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," _
                         & "Quantidade, ImpostoDeConsumo, DesignacaoDoProduto," _
                         & " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao"

        Dim Condicao = " WHERE" & " CodigoVenda = ?"

        ' Lines come back alphabetically by product name rather than in insertion order.
        Dim Ordem = " ORDER BY DesignacaoDoProduto ASC"

        Comando.CommandText = "SELECT " & Colunas & " FROM tb03DetalheVendaMercadorias" & Condicao & Ordem & ""
        Comando.Parameters.AddWithValue("?", If(CodigoVenda50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conecta

        Leitor = Comando.ExecuteReader

        ' A sale with no matching rows yields an empty list, not Nothing.
        Dim ListaVendas As New List(Of DetalheVendaResumo)
        Dim Contador As Integer = 0
        Do While Leitor.Read

            Dim DV As New DetalheVendaResumo With {.CodigoDetalheVenda = Leitor.Item(0), .CodigoVenda = Leitor.Item(1), .CodigoProduto = Leitor.Item(2), .PrecoUnitarioSemDescontoSemIva = Leitor.Item(3),
                .Quantidade = Leitor.Item(4), .ImpostoUnitario = Leitor.Item(5), .NomeProduto = Leitor.Item(6), .NomeUnidadeProduto = Leitor.Item(7), .DescontoComercialUnitario = Leitor.Item(8),
                .TaxaRetencao = Leitor.Item(9), .RetencaoUnitaria = Leitor.Item(10)
                }


            ' This repeats the single-line derivation step for step, so a change to one formula
            ' must be made in both functions to keep their results equal.
            DV.RetencaoTotal = DV.RetencaoUnitaria * DV.Quantidade
            DV.ImpostoTotal = DV.ImpostoUnitario * DV.Quantidade

            DV.DescontoComercialTotal = DV.DescontoComercialUnitario * DV.Quantidade

            DV.PrecoUnitarioComDescontoSemIva = DV.PrecoUnitarioSemDescontoSemIva - DV.DescontoComercialUnitario
            DV.PrecoUnitarioComDescontoComIva = DV.PrecoUnitarioComDescontoSemIva + DV.ImpostoUnitario

            DV.PrecoTotalSemDescontoSemIVA = DV.PrecoUnitarioSemDescontoSemIva * DV.Quantidade
            DV.PrecoTotalComDescontoSemIVA = DV.PrecoUnitarioComDescontoSemIva * DV.Quantidade
            DV.PrecoTotalComDescontoComIVA = DV.PrecoUnitarioComDescontoComIva * DV.Quantidade


            ListaVendas.Add(DV)

            Contador = Contador + 1

        Loop

        Return ListaVendas
        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Conecta.Close()
        End Try

    End Function


End Class
