' Looks up one product by barcode or external product code in an OleDb database and returns it as
' a ProdutoComLeitor. The lookup runs one SELECT that joins the product table with its category,
' unit, tax and exemption-reason tables. It copies the first row into the properties, mostly by
' column position. It then works out the discounted prices, the VAT and the expiry flag from the
' loaded values, and closes the connection before it returns or throws.
Imports Eldatix

Public Class ProdutoComLeitor
#Region "Class do Produto"
    Public Property CodigoProduto As String
    Public Property NomeProduto As String
    Public Property PrecoDeVenda As String
    Public Property Designacao As String
    Public Property CodigoUnidadeProduto As String
    Public Property QuantidadeGrossista As String
    Public Property PrecoDeVendaSemDesconto As Double
    Public Property PrecoDeVendaComDescontoSemIVA As Double
    Public Property PrecoDeVendaComDescontoComIVA As Double
    Public Property CodigoDeBarras As String
    Public Property TaxaDeLucro As String
    Public Property PrecoFixoDeCompra As String
    Public Property DataRegisto As String
    Public Property DescontoDePromocao As String
    Public Property DescontoDePromocaoUnidade As String
    Public Property CodigoDoImposto As String
    Public Property CodigoDoImpostoAGT As String
    Public Property CodigoMotivo As String
    Public Property TaxaDoImposto As String
    Public Property DesignacaoDoMotivo As String
    Public Property ApeidoDoMotivo As String
    Public Property TempoDeGarantia As String
    Public Property CodigoCategoriaImpostoAGT As String
    Public Property EstoqueActual As String
    Public Property EssaCategoriaExpira As Boolean
    Public Property DataExpiracao As String
    Public Property EhServico As String
    Public Property NomeCategoria As String
    Public Property NomeUnidade As String
    Public Property ApelidoUnidade As String
    Public Property NomeImposto As String
    ''' <summary>
    ''' Set at the end of the lookup: True only when the category expires and no days are left.
    ''' </summary>
    Public Property EstaExpiradoEN As Boolean
    Public Property CodigoTipoRetencao As String
    Public Property NomeRetencao As String
    Public Property PossuiRetencao As Boolean
    Public Property TaxaRetencao As Double
    Public Property ValorIVA As Double
    Public Property CodigoRetencaoAGT As String
    Public Property DescricaoRetencaoAGT As String


#End Region
    ''' <summary>
    ''' StPrincipal50 is an OleDb connection string. The connection opens before the Try, so a
    ''' failed Open leaves nothing for the Finally to close.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PRODUTO_POR_CODIGO(StPrincipal50 As String, CodigoDeBarras50 As String) As ProdutoComLeitor
        Dim Conexao50 As New OleDb.OleDbConnection
        Dim Comando50 As New OleDb.OleDbCommand
        Conexao50.ConnectionString = StPrincipal50
        Conexao50.Open()
        Try
        Dim Leitor50 As OleDb.OleDbDataReader
        Dim CAMPOS50, CAMPOS51, _
            CAMPOS52, CAMPOS53, _
            CAMPOS54, CAMPOS55, _
            CAMPOS56, FROM1, _
            CAMPOS57, CAMPOS58, _
            CAMPOS59, CAMPOS60, _
            CAMPOS61, CAMPOS62, _
            WHERE0, WHERE1, WHERE2, WHERE3, WHERE4, WHERE5, WHERE0PORPRO As String
        CAMPOS50 = "E.CodigoMicroCategoriaProduto, E.CodigoProduto, E.Designacao,"
        CAMPOS51 = " E.CodigoUnidadeProduto, E.QuantidadeGrossista, E.StockMinimo, E.StockMaximo,"
        CAMPOS52 = " E.Comentario, E.PrecoDeVenda, E.LimitePreventivo, E.CodigoDeBarras,"
        CAMPOS53 = " E.MetodoCusteio, E.CriterioDoPreco, E.CodigoCriterioDoPreco, E.ValeIVA,"
        CAMPOS54 = ""
        CAMPOS55 = " E.Excluido, E.AutoActualizarPrecoCoEstoque, E.TaxaDeLucro, E.CaracterizacaoAduaneira,"
        CAMPOS56 = " E.NumeroOnu, E.PrecoFixoDeCompra, E.DataRegisto, E.EmPromocao,"
        CAMPOS57 = " E.DescontoDePromocao, E.DescontoDePromocaoUnidade, E.CodigoDoImposto, E.CodigoDoImpostoAGT,"
        CAMPOS58 = " E.CodigoMotivo, E.TaxaDoImposto, E.DesignacaoDoMotivo, E.TempoDeGarantia, E.NomeDoImposto,"
        CAMPOS59 = "E.CodigoCategoriaImpostoAGT, E.CodigoProdutoExterno, E.EstoqueActual,"
        CAMPOS60 = "E.EssaCategoriaExpira, E.NomeDaCategoria, E.NomeDaUnidade,"
        CAMPOS61 = "E.ApelidoDaUnidade, E.DataExpiracao, E.EhServico, E.CodigoModulo, E.CodigoTipoRetencao, E.PossuiRetencaoNaFonte, E.TaxaRetencaoNaFonte, E.NomeRetencaoNaFonte,"
        CAMPOS62 = "E.CodigoTipoRetencaoAGT, E.DescricaoRetencaoAGT, C.Designacao, U.Designacao, U.Abreviatura,"
        Dim CAMPO63 = "I.DescricaoDoImposto, M.DescricaoAGT"
        ' The joins are WHERE conditions over a comma-separated FROM list. A product with no
        ' matching category, unit, tax or reason row is therefore not returned.
        WHERE0 = "E.CodigoMicroCategoriaProduto = C.CodigoMicroCategoriaProduto"
        WHERE1 = " AND E.CodigoUnidadeProduto = U.CodigoUnidadeProduto"
        WHERE2 = " AND E.CodigoDoImposto = I.CodigoImposto"
        WHERE3 = " AND E.CodigoMotivo = M.CodigoMotivo"

        WHERE0PORPRO = WHERE0 & WHERE1 & WHERE2 & WHERE3

        WHERE4 = " and (E.CodigoDeBarras = ? or E.CodigoProdutoExterno = ?)"

        WHERE5 = " WHERE " & WHERE0PORPRO & WHERE4 & ""
        FROM1 = "tb03Produtos as E, tb03MicroCategoriaProdutos as C, tb03UnidadeProdutos as U, tb100Impostos as I, tb100MotivosDeIsencao as M"
        Dim SQL As String
        ' The order of these fragments fixes the ordinals used below. Ordinals 0 to 47 come from
        ' E, 48 and 49 are the category and unit designations, 50 is the unit abbreviation, 51 the
        ' tax description and 52 the reason's AGT description. Adding or removing a field shifts
        ' every later index.
        SQL = "SELECT " & CAMPOS50 & CAMPOS51 & CAMPOS52 & CAMPOS53 + CAMPOS54 & CAMPOS55 & CAMPOS56 & CAMPOS57 & CAMPOS58 & CAMPOS59 & CAMPOS60 & CAMPOS61 & CAMPOS62 + CAMPO63
        SQL = SQL & " FROM " & FROM1 & WHERE5 & ""

        Comando50.CommandText = SQL
        Comando50.CommandType = CommandType.Text
        Comando50.Connection = Conexao50
        ' OleDb binds ? placeholders by position, so the same code fills both the barcode test and
        ' the external-code test. A Nothing code is sent as an empty string.
        Comando50.Parameters.AddWithValue("@CodigoDeBarras", If(CodigoDeBarras50, ""))
        Comando50.Parameters.AddWithValue("@CodigoProdutoExterno", If(CodigoDeBarras50, ""))
        Leitor50 = Comando50.ExecuteReader

        ' Only the first matching row is used. If nothing matches, Read returns False and the
        ' first column access throws, and the Finally still closes the connection.
        Leitor50.Read()
        Dim prod As New ProdutoComLeitor
        ' These ordinal reads have no DBNull check, so a NULL in any of these columns makes the
        ' implicit conversion throw.
        prod.CodigoProduto = Leitor50(1)
        prod.Designacao = Leitor50(2)
        prod.CodigoUnidadeProduto = Leitor50(3)
        prod.QuantidadeGrossista = Leitor50(4)
        prod.PrecoDeVendaSemDesconto = Leitor50(8)
        prod.CodigoDeBarras = Leitor50(10)
        prod.TaxaDeLucro = Leitor50(17)
        prod.PrecoFixoDeCompra = Leitor50(20)
        prod.DataRegisto = Leitor50(21)
        prod.DescontoDePromocao = Leitor50(23)
        prod.DescontoDePromocaoUnidade = Leitor50(24)
        prod.CodigoDoImposto = Leitor50(25)
        prod.CodigoDoImpostoAGT = Leitor50(26)
        prod.CodigoMotivo = Leitor50(27)
        prod.TaxaDoImposto = Leitor50(28)

        prod.ApeidoDoMotivo = Leitor50(29)
        prod.TempoDeGarantia = Leitor50(30)
        Dim EhServico As String = Leitor50(31)
        prod.CodigoCategoriaImpostoAGT = Leitor50(32)
        prod.EstoqueActual = Leitor50(34)
        prod.EssaCategoriaExpira = Leitor50(35)
        Dim NOMEDACATEGORIA As String = Leitor50(36)
        Dim NOMEDAUNIDADE As String = Leitor50(37)
        prod.ApelidoUnidade = Leitor50(38)
        prod.DataExpiracao = Leitor50(39)
        prod.EhServico = Leitor50(40)
        ' The withholding columns are read by name and take defaults when NULL: type Padrao, no
        ' withholding, rate 0, the not-subject descriptions and AGT code NS.
        prod.CodigoTipoRetencao = If(IsDBNull(Leitor50("CodigoTipoRetencao")), "Padrao", Leitor50("CodigoTipoRetencao").ToString)
        prod.PossuiRetencao = If(IsDBNull(Leitor50("PossuiRetencaoNaFonte")), False, Leitor50("PossuiRetencaoNaFonte").ToString)
        prod.TaxaRetencao = If(IsDBNull(Leitor50("TaxaRetencaoNaFonte")), 0, Leitor50("TaxaRetencaoNaFonte").ToString)
        prod.NomeRetencao = If(IsDBNull(Leitor50("NomeRetencaoNaFonte")), "Não Sujeito à retenção", Leitor50("NomeRetencaoNaFonte").ToString)
        prod.CodigoRetencaoAGT = If(IsDBNull(Leitor50("CodigoTipoRetencaoAGT")), "NS", Leitor50("CodigoTipoRetencaoAGT").ToString)
        prod.DescricaoRetencaoAGT = If(IsDBNull(Leitor50("DescricaoRetencaoAGT")), "Não Sujeito à retenção", Leitor50("DescricaoRetencaoAGT").ToString)
        prod.NomeCategoria = Leitor50(48)
        prod.NomeUnidade = Leitor50(49)
        prod.ApelidoUnidade = Leitor50(50)
        prod.NomeImposto = Leitor50(51)
        prod.DesignacaoDoMotivo = Leitor50(52)
        ' A "%" unit makes the discount a percentage of the price, and any other unit makes it a
        ' fixed amount. Example: price 1000 with discount 10 % gives 900 before VAT, and a 14 tax
        ' rate adds 126 for 1026. A non-% unit gives 990 instead.
        Dim StValorDescFIxo As Double = prod.DescontoDePromocao
        If UCase(prod.DescontoDePromocaoUnidade) = "%" Then
            StValorDescFIxo = prod.PrecoDeVendaSemDesconto * prod.DescontoDePromocao / 100
        End If
        prod.PrecoDeVendaComDescontoSemIVA = prod.PrecoDeVendaSemDesconto - StValorDescFIxo
        prod.ValorIVA = prod.PrecoDeVendaComDescontoSemIVA * prod.TaxaDoImposto / 100
        prod.PrecoDeVendaComDescontoComIVA = prod.PrecoDeVendaComDescontoSemIVA + prod.ValorIVA
        Dim datedehoje As Date = Now.Date
        Dim DiasRestantes As Integer = Tempo.Dias_Restantes_desta_data_para_aquela_data(prod.DataExpiracao, datedehoje)

        ' A category that does not expire is never flagged. Both branches above zero days leave
        ' the flag False, so only zero or fewer days sets it True, and 0 and 1 convert to False
        ' and True.
        If prod.EssaCategoriaExpira = False Then
            prod.EstaExpiradoEN = 0
        Else
            If DiasRestantes > 30 Then
                prod.EstaExpiradoEN = 0
            Else
                If DiasRestantes > 0 Then
                    prod.EstaExpiradoEN = 0
                Else
                    prod.EstaExpiradoEN = 1
                End If

            End If
        End If
        Return prod
        Finally
        Conexao50.Close()
        End Try
    End Function
End Class
