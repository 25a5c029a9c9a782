''' <summary>
''' Holds a product's tax and withholding fields and offers shared lookups that read such data from
''' an OleDb database named by a connection string. Each lookup opens its own connection and runs
''' one parameterised SELECT with a single positional parameter. It reads at most the first row and
''' closes the connection in a Finally block, so no setup or call order is needed. The product
''' lookup copies thirteen tb03Produtos columns into a ProdutosInconsistentes object, and the tax
''' lookup returns one category code from tb100Impostos.
''' </summary>
Public Class ImpostoAGT
    Public Property CodigoProduto As String
    Public Property Designacao As String
    Public Property CodigoDoImposto As String
    Public Property CodigoDoImpostoAGT As String
    Public Property CodigoMotivo As String
    Public Property TaxaDoImposto As String
    Public Property DesignacaoDoMotivo As String
    Public Property NomeDoImposto As String

    Public Property CodigoCategoriaImpostoAGT As String

    Public Property CodigoTipoRetencao As String
    Public Property TaxaRetencaoNaFonte As String
    Public Property CodigoTipoRetencaoAGT As String
    Public Property DescricaoRetencaoAGT As String
    'PESQUISAS
    Public Shared Function BUSCAR_UMA_FUNCAO_POR_CODIGO(StConexao50 As String, Codigo_Funcao_Funcionario50 As String) As ProdutosInconsistentes
        ' Looks up the tb03Produtos row whose CodigoProduto equals the argument and returns its
        ' tax and withholding fields, or Nothing when no row matches.
        Dim ComExec_18 As New OleDb.OleDbConnection
        Dim CmdExec18 As New OleDb.OleDbCommand
        ComExec_18.ConnectionString = StConexao50
        ComExec_18.Open()
        Try

        ' The first list ends with a comma, so joining it to the second gives one valid column
        ' list; every column named here is read back by name below.
        Dim CampoUnoSql As String = "CodigoProduto, Designacao, CodigoDoImposto, CodigoDoImpostoAGT, CodigoMotivo, TaxaDoImposto, DesignacaoDoMotivo, NomeDoImposto,"
        Dim CampoDoisSql As String = "CodigoCategoriaImpostoAGT, CodigoTipoRetencao, TaxaRetencaoNaFonte, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"
        Dim CampoSql As String = CampoUnoSql & CampoDoisSql
        Dim sqlState As String = "SELECT " & CampoSql & " FROM tb03Produtos WHERE CodigoProduto = ?"

        Dim Drexec As OleDb.OleDbDataReader
        sqlState = sqlState
        CmdExec18.CommandText = sqlState
        CmdExec18.CommandType = CommandType.Text
        CmdExec18.Connection = ComExec_18
        ' OleDb binds parameters by their position against each ?, not by the name given here; the
        ' If turns a null code into an empty string so AddWithValue always gets a value.
        CmdExec18.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Funcao_Funcionario50, ""))
        Drexec = CmdExec18.ExecuteReader
        ' Returning inside Try still runs Finally, so the connection is closed on the no-match
        ' path too; only the first matching row is read and any later rows with the same code are
        ' ignored.
        If Not Drexec.Read() Then Return Nothing

        Dim ProdutoInconsistentes As New ProdutosInconsistentes
        ' ToString turns a database null into an empty string, so these fields come back empty
        ' rather than Nothing.
        ProdutoInconsistentes.CodigoProduto = Drexec.Item("CodigoProduto").ToString
        ProdutoInconsistentes.Designacao = Drexec.Item("Designacao").ToString

        ProdutoInconsistentes.CodigoDoImposto = Drexec.Item("CodigoDoImposto").ToString
        ProdutoInconsistentes.CodigoDoImpostoAGT = Drexec.Item("CodigoDoImpostoAGT").ToString
        ProdutoInconsistentes.CodigoMotivo = Drexec.Item("CodigoMotivo").ToString
        ProdutoInconsistentes.TaxaDoImposto = Drexec.Item("TaxaDoImposto").ToString
        ProdutoInconsistentes.DesignacaoDoMotivo = Drexec.Item("DesignacaoDoMotivo").ToString
        ProdutoInconsistentes.NomeDoImposto = Drexec.Item("NomeDoImposto").ToString
        ProdutoInconsistentes.CodigoCategoriaImpostoAGT = Drexec.Item("CodigoCategoriaImpostoAGT").ToString
        ProdutoInconsistentes.CodigoTipoRetencao = Drexec.Item("CodigoTipoRetencao").ToString
        ' Unlike its neighbours this field uses CStr, which needs a non-null TaxaRetencaoNaFonte;
        ' a null there raises an exception instead of giving an empty string.
        ProdutoInconsistentes.TaxaRetencaoNaFonte = CStr(Drexec.Item("TaxaRetencaoNaFonte"))
        ProdutoInconsistentes.CodigoTipoRetencaoAGT = Drexec.Item("CodigoTipoRetencaoAGT").ToString
        ProdutoInconsistentes.DescricaoRetencaoAGT = Drexec.Item("DescricaoRetencaoAGT").ToString
        ComExec_18.Close()

        Return ProdutoInconsistentes
        Finally
            ' Close can be called again on a closed connection without error, so this covers both
            ' the success path after the explicit Close and any exception thrown after Open.
            ComExec_18.Close()
            CmdExec18.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the CodigoCategoriaImposto of the tb100Impostos row whose CodigoImposto equals
    ''' IdImpostoSige50, or Nothing when no row has that code. A null argument is searched as an
    ''' empty string.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_CATEGORIA_IMPOSTO_POR_CODIGO_IMPOSTO_SIGE(StConexao50 As String, IdImpostoSige50 As String) As String
        Dim ComExec_18 As New OleDb.OleDbConnection
        Dim CmdExec18 As New OleDb.OleDbCommand
        ComExec_18.ConnectionString = StConexao50
        ComExec_18.Open()
        Try

        ' CampoDoisSql is empty, so the SELECT lists only CodigoCategoriaImposto, which becomes
        ' column 0 for GetString below.
        Dim CampoUnoSql As String = "CodigoCategoriaImposto"
        Dim CampoDoisSql As String = ""
        Dim CampoSql As String = CampoUnoSql & CampoDoisSql
        Dim sqlState As String = "SELECT " & CampoSql & " FROM tb100Impostos WHERE CodigoImposto = ?"

        Dim Drexec As OleDb.OleDbDataReader
        sqlState = sqlState
        CmdExec18.CommandText = sqlState
        CmdExec18.CommandType = CommandType.Text
        CmdExec18.Connection = ComExec_18
        CmdExec18.Parameters.AddWithValue("@CodigoImposto", If(IdImpostoSige50, ""))
        Drexec = CmdExec18.ExecuteReader
        If Not Drexec.Read() Then Return Nothing

        ' GetString reads column 0 as text, so the column must hold a non-null string value; a
        ' null raises an exception here instead of yielding Nothing.
        Dim RetornoCodigoCategoria As String = CStr(Drexec.GetString(0))
        ComExec_18.Close()

        Return RetornoCodigoCategoria
        Finally
            ComExec_18.Close()
            CmdExec18.Dispose()
        End Try
    End Function

End Class
