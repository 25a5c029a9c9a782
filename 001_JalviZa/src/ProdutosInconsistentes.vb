' Reads product tax and withholding fields from tb03Produtos over OleDb, and rewrites each active
' product's tax category code from its tax code, both in the product row and in its sale-detail
' rows. CORRIGIR_TODO_IMPOSTOS drives the correction. It reads each product's tax code, asks
' ImpostoAGT for the matching category, then calls the product update and the sale-detail update
' in that order. LISTAR_TODAS reads every product code and loads each one through
' BUSCAR_UMA_FUNCAO_POR_CODIGO, so each listed product costs a second connection and query. Every
' method opens its own connection from the given connection string, and the nested calls run while
' the outer reader is still open.
Imports System.Data
Imports System.Data.OleDb

''' <summary>
''' Each instance holds one product row with every column kept as text.
''' </summary>
Public Class ProdutosInconsistentes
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
    ''' <summary>
    ''' Returns the product whose CodigoProduto equals the given code, or Nothing when no row
    ''' matches. Only the first matching row is read, and a Nothing code is sent as an empty string.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_FUNCAO_POR_CODIGO(StConexao50 As String, Codigo_Funcao_Funcionario50 As String) As ProdutosInconsistentes
        'Abrindo comunicação 
        Using ConexaoDoBanco As New OleDbConnection
        Dim ProgramadorSQL As New OleDb.OleDbCommand
        ConexaoDoBanco.ConnectionString = StConexao50
        ConexaoDoBanco.Open()
        Dim LídorDeDados As OleDbDataReader
        Dim IdCamposASeremListados50 = "CodigoProduto, Designacao, CodigoDoImposto, CodigoDoImpostoAGT, CodigoMotivo, TaxaDoImposto, DesignacaoDoMotivo, NomeDoImposto," _
             & "CodigoCategoriaImpostoAGT, CodigoTipoRetencao, TaxaRetencaoNaFonte, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"

        Dim comandoTexto = "SELECT " & IdCamposASeremListados50 & " FROM tb03Produtos WHERE CodigoProduto = ?"
        comandoTexto = comandoTexto
        'montando comando de SQL
        ProgramadorSQL.CommandText = comandoTexto
        ProgramadorSQL.CommandType = CommandType.Text
        ProgramadorSQL.Connection = ConexaoDoBanco
        ' OleDb binds parameters by position, so this value fills the single ? placeholder
        ' whatever name is given here.
        ProgramadorSQL.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Funcao_Funcionario50, ""))
        LídorDeDados = ProgramadorSQL.ExecuteReader
        ' Returning from inside the Using block still disposes the connection.
        If Not LídorDeDados.Read() Then Return Nothing
        'Criando objecto resultante 
        Dim ProdutoInconsistente As New ProdutosInconsistentes
        ' ToString turns a DBNull column into an empty string, so a found product never has a
        ' Nothing property.
        ProdutoInconsistente.CodigoProduto = LídorDeDados("CodigoProduto").ToString
        ProdutoInconsistente.Designacao = LídorDeDados("Designacao").ToString
        ProdutoInconsistente.CodigoDoImposto = LídorDeDados("CodigoDoImposto").ToString
        ProdutoInconsistente.CodigoDoImpostoAGT = LídorDeDados("CodigoDoImpostoAGT").ToString
        ProdutoInconsistente.CodigoMotivo = LídorDeDados("CodigoMotivo").ToString
        ProdutoInconsistente.TaxaDoImposto = LídorDeDados("TaxaDoImposto").ToString
        ProdutoInconsistente.DesignacaoDoMotivo = LídorDeDados("DesignacaoDoMotivo").ToString
        ProdutoInconsistente.NomeDoImposto = LídorDeDados("NomeDoImposto").ToString
        ProdutoInconsistente.CodigoCategoriaImpostoAGT = LídorDeDados("CodigoCategoriaImpostoAGT").ToString
        ProdutoInconsistente.CodigoTipoRetencao = LídorDeDados("CodigoTipoRetencao").ToString
        ProdutoInconsistente.TaxaRetencaoNaFonte = LídorDeDados("TaxaRetencaoNaFonte").ToString
        ProdutoInconsistente.CodigoTipoRetencaoAGT = LídorDeDados("CodigoTipoRetencaoAGT").ToString
        ProdutoInconsistente.DescricaoRetencaoAGT = LídorDeDados("DescricaoRetencaoAGT").ToString
        ConexaoDoBanco.Close()
        Return ProdutoInconsistente
        End Using
    End Function
    ''' <summary>
    ''' Builds one object per product code by re-reading each product through
    ''' BUSCAR_UMA_FUNCAO_POR_CODIGO.
    ''' </summary>
    Public Shared Function LISTAR_TODAS(StConexao50 As String) As List(Of ProdutosInconsistentes)
        'Abrindo comunicação 
        Using ConexaoDoBanco As New OleDbConnection
        Dim ProgramadorSQL As New OleDb.OleDbCommand
        ConexaoDoBanco.ConnectionString = StConexao50
        ConexaoDoBanco.Open()
        Dim LídorDeDados As OleDbDataReader

        Dim condicao = " WHERE CodigoCategoriaImpostoAGT<>''"

        Dim ComdicaoSuplementar = " AND Excluido = False"
        Dim ComdicaoSuplementar_Final = ""
        ' Only ComdicaoSuplementar_Final, which is empty, is appended. The query therefore has no
        ' WHERE clause and returns every product code, whether Excluido is set or not.
        Dim comandoTexto = "SELECT CodigoProduto FROM tb03Produtos" & ComdicaoSuplementar_Final & ""
        comandoTexto = comandoTexto
        'montando comando de SQL
        ProgramadorSQL.CommandText = comandoTexto
        ProgramadorSQL.CommandType = CommandType.Text
        ProgramadorSQL.Connection = ConexaoDoBanco
        LídorDeDados = ProgramadorSQL.ExecuteReader
        ' Criando a lista de objectos 
        Dim ListaResultante As New List(Of ProdutosInconsistentes)
        Dim Nº_campo As Integer = 0
        Dim CodigoProduto50 As String
        While LídorDeDados.Read
            ' GetString expects a text column. Column 0 is CodigoProduto, the only column
            ' selected.
            CodigoProduto50 = LídorDeDados.GetString(0)
            'criando o objecto 
            Dim ProdutoInconsistente As New ProdutosInconsistentes
            ' The lookup opens a second connection while this reader is open. If it finds no row,
            ' its Nothing result is added to the list unchanged.
            ProdutoInconsistente = ProdutosInconsistentes.BUSCAR_UMA_FUNCAO_POR_CODIGO(StConexao50, CodigoProduto50)
            'colocando o objecto na lista resultante 
            ListaResultante.Add(ProdutoInconsistente)
        End While
        ConexaoDoBanco.Close()
        Return ListaResultante
        End Using
    End Function
    ''' <summary>
    ''' Writes the new category into the product row with the given code. It returns True only when
    ''' exactly one row changed, so a missing code, or a code duplicated across two or more rows,
    ''' gives False.
    ''' </summary>
    Shared Function ACTUALIZAR_CODIGO_CATEGORIA_IMPOSTO_NO_PRODUTO(St50 As String, iDpRODUTO50 As String, NovoCodigoCategoriaIVA50 As String) As Boolean
        Using ConexaoDoBanco As New OleDbConnection
        Dim ProgramadorSQL As New OleDb.OleDbCommand
        ConexaoDoBanco.ConnectionString = St50
        ConexaoDoBanco.Open()

        Dim LídorDeDados As OleDbDataReader

        Dim IdCamposASeremListados50 = "CodigoCategoriaImpostoAGT = ?"

        Dim ComdicaoSuplementar = " WHERE CodigoProduto = ?"
        Dim comandoTexto = "UPDATE tb03Produtos SET " & IdCamposASeremListados50 & ComdicaoSuplementar & ""
        comandoTexto = comandoTexto
        ProgramadorSQL.CommandText = comandoTexto
        ProgramadorSQL.CommandType = CommandType.Text
        ProgramadorSQL.Connection = ConexaoDoBanco
        ' These two parameters must stay in this order because OleDb fills the ? placeholders by
        ' position: the new category first, then the product code.
        ProgramadorSQL.Parameters.AddWithValue("@CodigoCategoriaImpostoAGT", If(NovoCodigoCategoriaIVA50, ""))
        ProgramadorSQL.Parameters.AddWithValue("@CodigoProduto", If(iDpRODUTO50, ""))
        ' The UPDATE is run through ExecuteReader, and its RecordsAffected gives the number of
        ' changed rows, which is read before the connection closes.
        LídorDeDados = ProgramadorSQL.ExecuteReader

        ' o objecto "LídorDeDados.RecordsAffected" contem o numero de linhas actualizadas
        Dim LinharAfectadas As Integer = LídorDeDados.RecordsAffected
        ConexaoDoBanco.Close()

        If LinharAfectadas = 1 Then
            'Significa que  actualizou a linha na tabela 
            Return True
        Else
            'Significa que não actualizou nenhuma linha na tabela 
            Return False
        End If
        End Using
    End Function
    ''' <summary>
    ''' Applies the same update to the CodigoCategoriaImposto column of tb03DetalheVendaMercadorias.
    ''' A product can appear on many sale-detail rows, and all matching rows are updated, but True
    ''' comes back only when exactly one matched. For example, a product sold on three lines has all
    ''' three changed and still returns False.
    ''' </summary>
    Shared Function ACTUALIZAR_CODIGO_CATEGORIA_IMPOSTO_NO_DETALHE_VENDA(St50 As String, iDpRODUTO50 As String, NovoCodigoCategoriaIVA50 As String) As Boolean
        Using ConexaoDoBanco As New OleDbConnection
        Dim ProgramadorSQL As New OleDb.OleDbCommand
        ConexaoDoBanco.ConnectionString = St50
        ConexaoDoBanco.Open()

        Dim LídorDeDados As OleDbDataReader

        Dim IdCamposASeremListados50 = "CodigoCategoriaImposto = ?"

        Dim ComdicaoSuplementar = " WHERE CodigoProduto = ?"
        Dim comandoTexto = "UPDATE tb03DetalheVendaMercadorias SET " & IdCamposASeremListados50 & ComdicaoSuplementar & ""
        comandoTexto = comandoTexto
        ProgramadorSQL.CommandText = comandoTexto
        ProgramadorSQL.CommandType = CommandType.Text
        ProgramadorSQL.Connection = ConexaoDoBanco
        ProgramadorSQL.Parameters.AddWithValue("@CodigoCategoriaImposto", If(NovoCodigoCategoriaIVA50, ""))
        ProgramadorSQL.Parameters.AddWithValue("@CodigoProduto", If(iDpRODUTO50, ""))
        LídorDeDados = ProgramadorSQL.ExecuteReader

        ' o objecto "LídorDeDados.RecordsAffected" contem o numero de linhas actualizadas
        Dim LinharAfectadas As Integer = LídorDeDados.RecordsAffected
        ConexaoDoBanco.Close()

        If LinharAfectadas = 1 Then
            'Significa que  actualizou a linha na tabela 
            Return True
        Else
            'Significa que não actualizou nenhuma linha nas VENDAS 
            Return False
        End If
        End Using
    End Function

    ''' <summary>
    ''' Corrects every product whose Excluido is False and returns how many product rows were
    ''' updated. The sale-detail outcome does not affect the count.
    ''' </summary>
    Public Shared Function CORRIGIR_TODO_IMPOSTOS(StConexao50 As String) As Integer
        'Abrindo comunicação 
        Using ConexaoDoBanco As New OleDbConnection
        Dim ProgramadorSQL As New OleDb.OleDbCommand
        ConexaoDoBanco.ConnectionString = StConexao50
        ConexaoDoBanco.Open()
        Dim LídorDeDados As OleDbDataReader
        Dim comandoTexto = "SELECT CodigoProduto, CodigoDoImposto FROM tb03Produtos where Excluido = False"
        comandoTexto = comandoTexto
        'montando comando de SQL
        ProgramadorSQL.CommandText = comandoTexto
        ProgramadorSQL.CommandType = CommandType.Text
        ProgramadorSQL.Connection = ConexaoDoBanco
        LídorDeDados = ProgramadorSQL.ExecuteReader
        ' Criando a lista de objectos 
        Dim ListaResultante As New List(Of ProdutosInconsistentes)
        Dim Total_Produtos As Integer = 0
        Dim TotalCorrigidos As Integer = 0

        While LídorDeDados.Read
            Total_Produtos = Total_Produtos + 1
            ' Column 0 must be text for GetString. Column 1 is read with ToString, so a null tax
            ' code becomes an empty string and is skipped below.
            Dim CodigoProduto As String = LídorDeDados.GetString(0)
            Dim CodigoImposto As String = LídorDeDados(1).ToString
            ' A product with no tax code has no category to look up, so it is left as it is.
            If CodigoImposto = "" Then Continue While
            Dim CodigoCategoriaIVA50 = ImpostoAGT.BUSCAR_CODIGO_CATEGORIA_IMPOSTO_POR_CODIGO_IMPOSTO_SIGE(StConexao50, CodigoImposto)
            ' A product whose tax code has no row in the taxes table is left as it is too.
            If CodigoCategoriaIVA50 Is Nothing Then Continue While
            Dim actulizouIMPOSTO As Boolean
            ' The product row is updated first and the sale-detail rows second. Each call opens
            ' its own connection while this reader stays open.
            actulizouIMPOSTO = ACTUALIZAR_CODIGO_CATEGORIA_IMPOSTO_NO_PRODUTO(StConexao50, CodigoProduto, CodigoCategoriaIVA50)
            Dim actulizouIMPOSTO_VENDAS_DLL As Boolean
            actulizouIMPOSTO_VENDAS_DLL = ACTUALIZAR_CODIGO_CATEGORIA_IMPOSTO_NO_DETALHE_VENDA(StConexao50, CodigoProduto, CodigoCategoriaIVA50)
            ' Only a successful product update is counted. For example, with 10 active products
            ' where 2 have no tax code and 1 has an unknown code, at most 7 are counted.
            If actulizouIMPOSTO Then
                TotalCorrigidos = TotalCorrigidos + 1
            End If
        End While
        ConexaoDoBanco.Close()
        Return TotalCorrigidos
        End Using
    End Function
End Class
