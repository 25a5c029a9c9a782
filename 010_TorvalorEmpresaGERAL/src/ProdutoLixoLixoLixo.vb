' Holds one product row from tb03Produtos with the names of its category, unit, tax and exemption
' reason, and loads, lists and updates products through OleDb. BUSCAR_UM_PRODUTO_POR_CODIGO does
' the main work: it joins five tables and copies 53 columns by position into the properties. It
' then derives the discounted and taxed prices, the item type and an expiry state.
' LISTAR_TODOS_PRODUTOS reads every product code and calls that lookup once per code, so it shares
' the lookup's column and null rules. BUSCAR_METODO_DE_CUSTEIO and
' ACTUALIZAR_DATA_DE_EXPIRACAO_E_STOCK read or write single columns, and every method that uses
' the database opens its own connection from the connection string passed in.
Imports System.Data.OleDb
Imports Torvalor.JalviZa.Tempo

Public Class ProdutoLixoLixoLixo

    ''' <summary>
    ''' Not read from the database: it is set to "Serviço" or "Produto" from EhServico when a
    ''' product is loaded.
    ''' </summary>
    Public Property TipoDeItem As String
    Public Property Codigocategoria As String
    Public Property CodigoProduto As String
    Public Property Designacao As String
    Public Property CodigoUnidadeProduto As String
    Public Property QuantidadeGrossista As String
    Public Property StockMinimo As String
    Public Property StockMaximo As String
    Public Property Comentario As String
    ''' <summary>
    ''' Filled from E.PrecoDeVenda; the two discounted prices and ValorIVA below are computed from
    ''' it, not stored.
    ''' </summary>
    Public Property PrecoDeVendaSemDesconto As Double
    Public Property PrecoDeVendaComDescontoSemIVA As Double
    Public Property PrecoDeVendaComDescontoComIVA As Double
    Public Property LimitePreventivo As String
    Public Property CodigoDeBarras As String
    Public Property MetodoCusteio As String
    Public Property CriterioDoPreco As String
    Public Property CodigoCriterioDoPreco As String
    Public Property ValeIVA As String
    Public Property Excluido As String
    Public Property AutoActualizarPrecoCoEstoque As String
    Public Property TaxaDeLucro As String
    Public Property CaracterizacaoAduaneira As String
    Public Property NumeroOnu As String
    Public Property PrecoFixoDeCompra As String
    Public Property DataRegisto As String
    Public Property EmPromocao As String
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
    Public Property EssaCategoriaExpira As String
    Public Property DataExpiracao As String
    Public Property EhServico As String
    Public Property CodigoModulo As String
    ' NOVAS PROPRIEDADES 
    Public Property NomeCategoria As String
    Public Property NomeUnidade As String
    Public Property ApelidoUnidade As String
    Public Property NomeImposto As String

    ''' <summary>
    ''' These three are always set together from EssaCategoriaExpira and the days left until
    ''' DataExpiracao, so the Boolean and the two texts agree.
    ''' </summary>
    Public Property EstaExpiradoEN As Boolean
    Public Property EstaExpiradoPT As String
    Public Property EstadoFormatado As String
    Public Property ObservacaoEstoque As String
    Public Property DataUltimaEntrada As String
    Public Property DataUltimaSaida As String
    ''' <summary>
    ''' Filled from E.CodigoProdutoExterno, the second code that BUSCAR_UM_PRODUTO_POR_CODIGO
    ''' matches against.
    ''' </summary>
    Public Property CodigoManual As String
    Public Property CodigoTipoRetencao As String
    Public Property NomeRetencao As String
    Public Property PossuiRetencao As Boolean
    Public Property TaxaRetencao As Double
    Public Property ValorIVA As Double
    Public Property CodigoRetencaoAGT As String
    Public Property DescricaoRetencaoAGT As String

    ' LISTAR TODOS OS PRODUTOS BASE ERRADO QUE ESTA A SER USANDO
    Public Shared Function LISTAR_TODOS_PRODUTOS(St50 As String) As List(Of ProdutoLixoLixoLixo)
        ' Reads every code in tb03Produtos with no filter, so excluded products are included, and
        ' loads each one in full. The list follows the reader's order and is empty for an empty
        ' table.
        Dim ConexaoServidor As New OleDbConnection
        Dim Comando As New OleDbCommand
        ConexaoServidor.ConnectionString = St50
        ConexaoServidor.Open()
        Try

        Dim Coluna As String = ""

        Dim Query As String
        Query = "SELECT CodigoProduto FROM tb03Produtos" & Coluna & ""

        Comando.CommandText = Query
        Comando.CommandType = CommandType.Text
        Comando.Connection = ConexaoServidor

        Dim Leitor As OleDbDataReader
        Leitor = Comando.ExecuteReader()

        Dim Lista As New List(Of ProdutoLixoLixoLixo)
        Dim obj As ProdutoLixoLixoLixo

        While Leitor.Read()
            ' Leitor(0) is assigned to a String, so a NULL code throws and ends the whole listing.
            Dim CodigoProduto50 As String = Leitor(0)
            obj = New ProdutoLixoLixoLixo
            ' Each product is loaded through its own connection and query while this reader stays
            ' open, so two connections are open at once. A product whose joins find no row is
            ' skipped; one whose columns fail the lookup stops the whole list.
            obj = BUSCAR_UM_PRODUTO_POR_CODIGO(St50, CodigoProduto50)
            If obj IsNot Nothing Then Lista.Add(obj)
        End While
        Return Lista
        Finally
            ' Runs even when a nested lookup throws, so this outer connection is closed before the
            ' exception leaves.
            ConexaoServidor.Close()
        End Try
    End Function

    'METODO PARA CONSULTAR TUDO SOBRE UM PRODUTO CASO A CONDIÇÃO SEJA SATISFEITA
    Public Shared Function BUSCAR_UM_PRODUTO_POR_CODIGO(St50 As String, CodigoProduto50 As String) As ProdutoLixoLixoLixo
        'Abrindo a conexão com a base de dados
        Dim ConexaoServidor As New OleDbConnection
        ' Returns Nothing when no row meets both the joins and the code condition; otherwise it
        ' returns one fully filled product with its derived prices and state.
        Dim Comando As New OleDbCommand
        ConexaoServidor.ConnectionString = St50
        ConexaoServidor.Open()
        Try

        ' Columns are read back by position, not by name, so the order of CN1 to CN14 fixes every
        ' Leitor index below. The 53 columns give indices 0 to 52, and inserting one shifts every
        ' later read.
        Dim CN1 = "E.CodigoMicroCategoriaProduto, E.CodigoProduto, E.Designacao,"
        Dim CN2 = " E.CodigoUnidadeProduto, E.QuantidadeGrossista, E.StockMinimo, E.StockMaximo,"
        Dim CN3 = " E.Comentario, E.PrecoDeVenda, E.LimitePreventivo, E.CodigoDeBarras,"
        Dim CN4 = " E.MetodoCusteio, E.CriterioDoPreco, E.CodigoCriterioDoPreco, E.ValeIVA,"
        Dim CN5 = ""
        Dim CN6 = " E.Excluido, E.AutoActualizarPrecoCoEstoque, E.TaxaDeLucro, E.CaracterizacaoAduaneira,"
        Dim CN7 = " E.NumeroOnu, E.PrecoFixoDeCompra, E.DataRegisto, E.EmPromocao,"
        Dim CN8 = " E.DescontoDePromocao, E.DescontoDePromocaoUnidade, E.CodigoDoImposto, E.CodigoDoImpostoAGT,"
        Dim CN9 = " E.CodigoMotivo, E.TaxaDoImposto, E.DesignacaoDoMotivo, E.TempoDeGarantia, E.NomeDoImposto,"
        Dim CN10 = "E.CodigoCategoriaImpostoAGT, E.CodigoProdutoExterno, E.EstoqueActual,"
        Dim CN11 = "E.EssaCategoriaExpira, E.NomeDaCategoria, E.NomeDaUnidade,"
        Dim CN12 = "E.ApelidoDaUnidade, E.DataExpiracao, E.EhServico, E.CodigoModulo, E.CodigoTipoRetencao, E.PossuiRetencaoNaFonte, E.TaxaRetencaoNaFonte, E.NomeRetencaoNaFonte,"
        Dim CN13 = "E.CodigoTipoRetencaoAGT, E.DescricaoRetencaoAGT, C.Designacao, U.Designacao, U.Abreviatura,"
        ' The reason by its AGT description, the text that the product forms list and select.
        Dim CN14 = "I.DescricaoDoImposto, M.DescricaoAGT"
        Dim Colunas As String = CN1 & CN2 & CN3 & CN4 & CN5 & CN6 & CN7 & CN8 & CN9 & CN10 & CN11 & CN12 & CN13 & CN14

        'JUNCAO DAS TABELAS COMCONDICAO ON
        Dim Cj1 = "E.CodigoMicroCategoriaProduto = C.CodigoMicroCategoriaProduto"
        Dim Cj2 = " AND E.CodigoUnidadeProduto = U.CodigoUnidadeProduto"
        Dim Cj3 = " AND E.CodigoDoImposto = I.CodigoImposto"
        Dim Cj4 = " AND E.CodigoMotivo = M.CodigoMotivo"
        Dim Juncao As String = Cj1 & Cj2 & Cj3 & Cj4

        ' The same code is tested against both the internal and the external code. If one
        ' product's external code equals another product's internal code, both rows match and only
        ' the first one read is returned.
        Dim Condicao = " and (E.CodigoProduto = ? or E.CodigoProdutoExterno = ?)"

        Dim WHERE = " WHERE " & Juncao & Condicao & ""

        Dim Tbl1 = "tb03Produtos as E, tb03MicroCategoriaProdutos as C, tb03UnidadeProdutos as U, tb100Impostos as I, tb100MotivosDeIsencao as M"
        Dim Sql As String = "SELECT " & Colunas & " FROM " & Tbl1 & WHERE & ""
        'PASSANDO A QUERY AO COMANDO
        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = ConexaoServidor
        ' OleDb binds ? markers by position, so the code is added twice, once for each marker. A
        ' Nothing code is sent as an empty string.
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        'EXECUTAR A QUERY
        Dim Leitor As OleDbDataReader
        Leitor = Comando.ExecuteReader()

        'LENDO A INFORMAÇÃO
        If Not Leitor.Read() Then
            Return Nothing
        End If
        'Então instanciar automáticamente o produto por meio da constructora
        Dim ProdutoEncontrado As New ProdutoLixoLixoLixo

        ' Each Leitor(n) goes through VB's implicit conversion, so a NULL in any of these columns
        ' throws InvalidCastException and no product is returned.
        ProdutoEncontrado.Codigocategoria = Leitor(0)
        ProdutoEncontrado.CodigoProduto = Leitor(1)
        ProdutoEncontrado.Designacao = Leitor(2)
        ProdutoEncontrado.CodigoUnidadeProduto = Leitor(3)
        ProdutoEncontrado.QuantidadeGrossista = Leitor(4)
        ProdutoEncontrado.StockMinimo = Leitor(5)
        ProdutoEncontrado.StockMaximo = Leitor(6)
        ProdutoEncontrado.Comentario = Leitor(7)
        ProdutoEncontrado.PrecoDeVendaSemDesconto = Leitor(8)
        ProdutoEncontrado.LimitePreventivo = Leitor(9)
        ProdutoEncontrado.CodigoDeBarras = Leitor(10)
        ProdutoEncontrado.MetodoCusteio = Leitor(11)
        ProdutoEncontrado.CriterioDoPreco = Leitor(12)
        ProdutoEncontrado.CodigoCriterioDoPreco = Leitor(13)
        ProdutoEncontrado.ValeIVA = Leitor(14)
        ProdutoEncontrado.Excluido = Leitor(15)
        ProdutoEncontrado.AutoActualizarPrecoCoEstoque = Leitor(16)
        ProdutoEncontrado.TaxaDeLucro = Leitor(17)
        ProdutoEncontrado.CaracterizacaoAduaneira = Leitor(18)
        ProdutoEncontrado.NumeroOnu = Leitor(19)
        ProdutoEncontrado.PrecoFixoDeCompra = Leitor(20)
        ProdutoEncontrado.DataRegisto = Leitor(21)
        ProdutoEncontrado.EmPromocao = Leitor(22)
        ProdutoEncontrado.DescontoDePromocao = Leitor(23)
        ProdutoEncontrado.DescontoDePromocaoUnidade = Leitor(24)
        ProdutoEncontrado.CodigoDoImposto = Leitor(25)
        ProdutoEncontrado.CodigoDoImpostoAGT = Leitor(26)
        ProdutoEncontrado.CodigoMotivo = Leitor(27)
        ProdutoEncontrado.TaxaDoImposto = Leitor(28)
        ProdutoEncontrado.ApeidoDoMotivo = Leitor(29)
        ProdutoEncontrado.TempoDeGarantia = Leitor(30)
        Dim NomeDoImposto As String = Leitor(31)
        ProdutoEncontrado.CodigoCategoriaImpostoAGT = Leitor(32)
        ProdutoEncontrado.CodigoManual = Leitor(33)
        ProdutoEncontrado.EstoqueActual = Leitor(34)
        ProdutoEncontrado.EssaCategoriaExpira = Leitor(35)

        Dim NomeDaCategoria As String = Leitor(36)
        Dim NomeDaUnidade As String = Leitor(37)
        ProdutoEncontrado.ApelidoUnidade = Leitor(38)
        ProdutoEncontrado.DataExpiracao = Leitor(39)
        ProdutoEncontrado.EhServico = Leitor(40)
        ProdutoEncontrado.CodigoModulo = Leitor(41)
        ProdutoEncontrado.CodigoTipoRetencao = Leitor(42)
        ProdutoEncontrado.PossuiRetencao = Leitor(43)
        ProdutoEncontrado.TaxaRetencao = Leitor(44)
        ProdutoEncontrado.NomeRetencao = Leitor(45)
        ProdutoEncontrado.CodigoRetencaoAGT = Leitor(46)
        ProdutoEncontrado.DescricaoRetencaoAGT = Leitor(47)

        ' These names come from the joined tables C, U and I, and DesignacaoDoMotivo takes
        ' M.DescricaoAGT.
        ProdutoEncontrado.NomeCategoria = Leitor(48)
        ProdutoEncontrado.NomeUnidade = Leitor(49)
        ProdutoEncontrado.ApelidoUnidade = Leitor(50)
        ProdutoEncontrado.NomeImposto = Leitor(51)
        ProdutoEncontrado.DesignacaoDoMotivo = Leitor(52)

        ' Calcular o verdadeiro preco
        Dim DescontoDePromocao = CDbl(ProdutoEncontrado.DescontoDePromocao)
        If UCase(ProdutoEncontrado.DescontoDePromocaoUnidade) = "%" Then
            DescontoDePromocao = (ProdutoEncontrado.PrecoDeVendaSemDesconto * CDbl(ProdutoEncontrado.DescontoDePromocao)) / 100
        End If


        ' Tax is charged on the discounted price. For example, 900 at TaxaDoImposto "14" gives
        ' ValorIVA 126 and a final price of 1026.
        ProdutoEncontrado.PrecoDeVendaComDescontoSemIVA = ProdutoEncontrado.PrecoDeVendaSemDesconto - DescontoDePromocao
        ProdutoEncontrado.ValorIVA = ProdutoEncontrado.PrecoDeVendaComDescontoSemIVA * CDbl(ProdutoEncontrado.TaxaDoImposto) / 100
        ProdutoEncontrado.PrecoDeVendaComDescontoComIVA = ProdutoEncontrado.PrecoDeVendaComDescontoSemIVA + ProdutoEncontrado.ValorIVA

        ProdutoEncontrado.ObservacaoEstoque = "Normal"

        ' EhServico is text converted to Boolean, so it must read "True", "False" or a number; any
        ' other text throws.
        If ProdutoEncontrado.EhServico Then
            ProdutoEncontrado.TipoDeItem = "Serviço"
        Else
            ProdutoEncontrado.TipoDeItem = "Produto"
        End If

        ' OBTER O ESTADO LEGIVEL DO PRODUTO
        Dim DataDeHoje As Date = Now.Date
        ' The expiry date is converted before EssaCategoriaExpira is checked, so every product,
        ' whether it expires or not, needs a DataExpiracao that CDate can parse.
        Dim Restante As Integer = Dias_Restantes_desta_data_para_aquela_data(CDate(ProdutoEncontrado.DataExpiracao), DataDeHoje)

        If ProdutoEncontrado.EssaCategoriaExpira = False Then
            ProdutoEncontrado.EstaExpiradoEN = False
            ProdutoEncontrado.EstaExpiradoPT = "Não"
            ProdutoEncontrado.EstadoFormatado = "Normal"
        Else
            ' More than 30 days left is Normal, 1 to 30 is near expiry, and 0 or fewer is expired.
            ' For example, 31 gives Normal, 30 gives Quase a Expirar, and 0 gives Expirado.
            If Restante > 30 Then
                ProdutoEncontrado.EstaExpiradoEN = False
                ProdutoEncontrado.EstaExpiradoPT = "Não"
                ProdutoEncontrado.EstadoFormatado = "Normal"
            ElseIf Restante > 0 Then
                ProdutoEncontrado.EstaExpiradoEN = False
                ProdutoEncontrado.EstaExpiradoPT = "Não"
                ProdutoEncontrado.EstadoFormatado = "Quase a Expirar"
            Else
                ProdutoEncontrado.EstaExpiradoEN = True
                ProdutoEncontrado.EstaExpiradoPT = "Sim"
                ProdutoEncontrado.EstadoFormatado = "Expirado"
            End If
        End If

        ' Both fields hold today's date converted to text; no stock movement is read here.
        ProdutoEncontrado.DataUltimaEntrada = Now.Date
        ProdutoEncontrado.DataUltimaSaida = Now.Date

        Return ProdutoEncontrado
        Finally
            ConexaoServidor.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored MetodoCusteio text of the product whose internal code matches; external
    ''' codes are not searched here.
    ''' </summary>
    Public Shared Function BUSCAR_METODO_DE_CUSTEIO(st50 As String, Codigo_Produto50 As String) As String
        Dim ConexaoServidor As New OleDbConnection
        Dim Comando As New OleDbCommand

        ConexaoServidor.ConnectionString = st50
        ConexaoServidor.Open()

        Comando.CommandText = "SELECT MetodoCusteio FROM tb03Produtos WHERE CodigoProduto = ?"
        Comando.CommandType = CommandType.Text
        Comando.Connection = ConexaoServidor
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()

        ' The result of Read is not checked, so an unknown code makes GetString throw, as does a
        ' NULL or non-text column.
        Leitor.Read()
        Dim ms As String = Leitor.GetString(0)
        ConexaoServidor.Close()
        Return ms
    End Function

    Public Shared Function ACTUALIZAR_SO_PRECOS_DE_COMPRA_E_DE_VENDA_e_a_taxa(CodigoProduto50 As String, Preco_de_Compra50 As Double, CustosGerais50 As Double, CustosDeArmazem50 As Double, Preco_de_Venda50 As Double, Taxa50 As Double, DescontoDeJustes50 As Double) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Writes a new expiry date and current stock for one product. It returns True only when
    ''' exactly one row changed, so an unknown code gives False.
    ''' </summary>
    Public Shared Function ACTUALIZAR_DATA_DE_EXPIRACAO_E_STOCK(st50 As String, CodigoProduto50 As String, Data50 As Date, sTOCK50 As Integer) As Boolean
        Dim ConexaoServidor As New OleDbConnection
        Dim Comando As New OleDbCommand
        ConexaoServidor.ConnectionString = st50
        ConexaoServidor.Open()

        'SERVIRA DE SET
        Dim CN1 = "DataExpiracao = ?,"
        ' The stock is written into the SQL as digits while the date and the code are parameters,
        ' so the command has only two ? markers, with the date first.
        Dim CN2 = "EstoqueActual = " & sTOCK50 & ""
        Dim SET1 As String = CN1 & CN2

        'ISTO SERVIRA DE CONDICAO WHERE
        Dim WHERE = " WHERE CodigoProduto = ?"

        Dim Tbl1 As String = "UPDATE tb03Produtos SET " & SET1 & ""
        Dim Sql As String = "" & Tbl1 & WHERE & ""

        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = ConexaoServidor
        ' The date is sent as text from CStr, formatted by the current culture, which matches
        ' DataExpiracao being a String in this class.
        Comando.Parameters.AddWithValue("?", CStr(Data50))
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        Dim Leitor As OleDbDataReader
        ' An UPDATE run through ExecuteReader returns no rows, but RecordsAffected still reports
        ' how many rows changed.
        Leitor = Comando.ExecuteReader()

        Dim CUD = Leitor.RecordsAffected
        ConexaoServidor.Close()

        If CUD = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
