' Loads sellable items from the tb03Produtos table through OLE DB and turns each row into a
' ProdutodatelaDeVenda with its code, name, stock, service flag and a final unit price including
' tax. The shared listing function builds a WHERE clause from an item-type code and an optional
' name filter, and opens a connection using the string from Navegacao.BUSCAR_STRING_DE_CONEXAO. It
' then reads the rows in designation order and closes the connection in a Finally block.
Imports System.Data.OleDb

Public Class ProdutodatelaDeVenda

    Public Property NomeProduto As String
    Public Property Codigoproduto As String
    Public Property PrecoUnitarioComIVA As Double
    Public Property Estoque As Integer
    Public Property EhServico As Boolean

    Public Shared Function LISTAR_TODOS_PRODUTOS(TipoDeItem50 As String, nOME50 As String) As List(Of ProdutodatelaDeVenda)

        Dim CriterioPrincipal As String = " where Excluido = False"
        ' The default matches the product branch. An unrecognised type shows a message and clears
        ' the category filter, so every non-excluded item is listed.
        Dim CriterioCategoria As String = " AND P.EstoqueActual>0 AND P.EhServico=False"
        If TipoDeItem50 = "P" Or TipoDeItem50 = "PRODUTO" Then
            CriterioCategoria = " AND P.EstoqueActual>0 AND P.EhServico=False"
        ElseIf TipoDeItem50 = "S" Or TipoDeItem50 = "SERVIÇO" Or TipoDeItem50 = "SERVICO" Then
            CriterioCategoria = " AND P.EhServico=True"
        Else
            CriterioCategoria = ""
            MessageBox.Show("Tipo de Item Incorrecto. Deve ser: P ou S ou Produto ou Srviço ou Servico")
        End If

        Dim criterioProduto As String = ""
        ' A blank name adds no LIKE clause. Any other name adds one positional placeholder, which
        ' is bound further down.
        If nOME50 = "" Or nOME50 = String.Empty Then
        Else
            criterioProduto = " AND P.Designacao Like ?"
        End If
        Dim CriterioPesquisaSQL As String = CriterioPrincipal & CriterioCategoria & criterioProduto

        Dim StriConnection As OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim CommandDB As New OleDbCommand
        StriConnection.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        StriConnection.Open()
        Try
        Dim Leitor As OleDbDataReader

        Dim Ordem As String = " ORDER BY P.Designacao"

        Dim Campos1 As String = "P.CodigoProduto, P.Designacao, P.QuantidadeGrossista,"
        Dim Campos2 As String = " P.PrecoDeVenda, P.ValeIVA, P.DescontoDePromocao, P.DescontoDePromocaoUnidade,"
        Dim Campos3 As String = " P.TaxaDoImposto, P.EstoqueActual, P.EhServico, PrecoFixoDeCompra, TaxaDeLucro"

        Dim CamposS As String = Campos1 & Campos2 & Campos3
        Dim Tabelas As String = " tb03Produtos as P"

        Dim Strinsql As String = "SELECT " & CamposS & " FROM" & Tabelas & CriterioPesquisaSQL & Ordem & ""

        CommandDB.CommandText = Strinsql
        ' OLE DB binds parameters by position, not by name. Adding the parameter only when the
        ' LIKE clause exists keeps the count equal to the placeholders, and the surrounding % lets
        ' the name match anywhere in the designation.
        If criterioProduto <> "" Then CommandDB.Parameters.AddWithValue("@Designacao", "%" & nOME50 & "%")
        CommandDB.CommandType = CommandType.Text
        CommandDB.Connection = StriConnection
        Leitor = CommandDB.ExecuteReader

        Dim LISTADEPRODUTOS As New List(Of ProdutodatelaDeVenda)

        Dim conta01 As Integer = 0

        While (Leitor.Read())
            Dim D As New ProdutodatelaDeVenda
            D.Codigoproduto = Leitor.GetString(0)
            D.NomeProduto = Leitor.GetString(1)
            Dim QuantidadeDeUnidades As Integer = Leitor.Item(2)
            Dim PrecoVenda As Double = Leitor.Item(3)
            Dim AplicarIVA As Boolean = Leitor.Item(4)
            Dim TaxaDeDesconto As Double = Leitor.Item(5)
            Dim TipoDeDesconto As String = UCase(Leitor.Item(6))
            Dim txIVA As Double = Leitor.Item(7)
            D.Estoque = Leitor.Item(8)
            D.EhServico = Leitor.Item(9)

            ' A DBNull purchase cost or margin becomes 0, so an item with neither gets a fallback
            ' price of 0.
            Dim CustoFixo As Double = IIf(IsDBNull(Leitor.Item("PrecoFixoDeCompra")), 0, Leitor.Item("PrecoFixoDeCompra").ToString)
            Dim TaxaDeLucro As Double = IIf(IsDBNull(Leitor.Item("TaxaDeLucro")), 0, Leitor.Item("TaxaDeLucro").ToString)

            ' Builds a fallback net price from cost plus margin, for example cost 1000 at 20
            ' percent gives 1000 + 200 = 1200. It is used when the stored sale price is 0.
            Dim RetaDoLucro As Double = ((CustoFixo * TaxaDeLucro) / 100)
            Dim PrecoSemIVA As Double = CustoFixo + RetaDoLucro
            Dim ImpostoIVA As Double = ((PrecoSemIVA * txIVA) / 100)
            Dim PrecoComIVA As Double = PrecoSemIVA + ImpostoIVA

            If PrecoVenda = 0 Then PrecoVenda = PrecoSemIVA

            Dim ValorDeDesconto As Double = 0

            ' An AOA or KZ discount is a fixed amount; anything else is a percentage. For example,
            ' price 1200 with a 10 percent discount gives 120 off, so the net price is 1080.
            If TipoDeDesconto = "AOA" Or TipoDeDesconto = "KZ" Then
                ValorDeDesconto = TaxaDeDesconto
            Else
                ValorDeDesconto = (PrecoVenda * TaxaDeDesconto) / 100
            End If

            Dim PrecoSemIVA_1 As Double = PrecoVenda - ValorDeDesconto

            ' Tax is computed on the discounted price. For example, 1080 at 14 percent adds 151.2,
            ' giving 1231.2.
            Dim ValorDoIVA As Double = (PrecoSemIVA_1 * txIVA) / 100
            Dim RESULTADOFINAL As Double = PrecoSemIVA_1 + ValorDoIVA

            D.PrecoUnitarioComIVA = RESULTADOFINAL

            LISTADEPRODUTOS.Add(D)
        End While

        Return LISTADEPRODUTOS
        Finally
            StriConnection.Close()
        End Try


    End Function

End Class
