' Reads product data from tb03Produtos through OleDb for inventory use. Each method opens its own
' connection, runs one fixed query, and closes the connection before returning. The filters
' differ: the code list leaves out deleted products and services, the name list, count and product
' list leave out only deleted ones, and the single-product lookup has no filter. Instances
' returned by BUSCAR_UM_PRODUTO and LISTAR_PRODUTOS carry the same connection string, so they can
' run these queries too.
Imports System.Data.OleDb

Public Class ProdutoParaInventario
    Public Property CodigoProduto As String
    Public Property Designacao As String
    Public Property Estoque As Integer
    Public Property PrecoCompra As Double
    Public Property DataExpiracao As String
    ''' <summary>
    ''' Set by the constructor and copied into every instance these methods create.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    Public Function LISTA_DE_CODIGOS_DE_TODOS_PRODUTOS() As List(Of String)
        Dim Caixa As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Linha As OleDbDataReader
        Caixa.ConnectionString = Me.String_de_conexao_local80
        Caixa.Open()
        ' Services are left out here but counted in QUANTOS_PRODUTOS_EXISTEM_NO_SISTEMA and listed
        ' by LISTA_DE_NOMES_DE_TODOS_PRODUTOS.
        Dim Where As String = " WHERE Excluido = False AND EhServico = False"
        Dim Sql As String = "SELECT CodigoProduto FROM tb03Produtos" & Where & " ORDER BY Designacao"
        Comando.CommandText() = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Caixa
        Linha = Comando.ExecuteReader()

        Dim ListaDeCodigosDeProdutos As New List(Of String)
        Do While Linha.Read()
            ' Codes follow name order, but because services are excluded only here, positions in
            ' this list and in the names list do not line up when services exist. GetString needs
            ' a non-null text value.
            ListaDeCodigosDeProdutos.Add(Linha.GetString(0))
        Loop
        Caixa.Close()
        Return ListaDeCodigosDeProdutos
    End Function
    Public Function BUSCAR_UM_PRODUTO(ByVal CodigoProduto50 As String) As ProdutoParaInventario
        Dim Caixa As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Linha As OleDbDataReader
        Caixa.ConnectionString = String_de_conexao_local80
        Caixa.Open()
        Try
        ' There is no Excluido filter, so a deleted product is still found by its code.
        Dim Where As String = " where CodigoProduto = ? ORDER BY Designacao"
        Dim Coluna As String = "CodigoProduto, Designacao, PrecoFixoDeCompra, EstoqueActual, DataExpiracao"
        Dim Sql As String = "SELECT " & Coluna & " FROM tb03Produtos" & Where & ""
        Comando.CommandText() = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Caixa
        ' The parameter is bound by position to the "?". A Nothing code becomes "".
        Comando.Parameters.AddWithValue("@CodigoProduto", If(CodigoProduto50, ""))
        Linha = Comando.ExecuteReader()
        ' The result of Read is not checked, so only the first row is used. With no match, reading
        ' Item throws, and the Finally still closes the connection.
        Linha.Read()
        Dim Produto As New ProdutoParaInventario(String_de_conexao_local80)
        Produto.CodigoProduto = Linha.Item(0)
        Produto.Designacao = Linha.Item(1)
        ' A DBNull purchase price becomes 0.0. EstoqueActual on the next line is converted with no
        ' DBNull check.
        Produto.PrecoCompra = If(IsDBNull(Linha.Item(2)), 0.0, CDbl(Linha.Item(2)))
        Produto.Estoque = Linha.Item(3)
        ' A DBNull expiry date leaves DataExpiracao as Nothing.
        Produto.DataExpiracao = If(IsDBNull(Linha.Item(4)), Nothing, CStr(Linha.Item(4)))
        Return Produto
        Finally
            Caixa.Close()
        End Try
    End Function
    Public Function LISTAR_PRODUTOS() As List(Of ProdutoParaInventario)
        Dim Caixa As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Linha As OleDbDataReader
        Caixa.ConnectionString = String_de_conexao_local80
        Caixa.Open()
        Try
        ' The ORDER BY is carried inside the Where string, so the final SQL still ends with it.
        Dim Where As String = " where Excluido = False ORDER BY Designacao"
        ' EstoqueActual is not selected, so Estoque stays 0 on every instance from this list.
        Dim Coluna As String = "CodigoProduto, Designacao, PrecoFixoDeCompra, DataExpiracao"
        Dim Sql As String = "SELECT " & Coluna & " FROM tb03Produtos" & Where & ""
        Comando.CommandText() = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Caixa
        Linha = Comando.ExecuteReader()
        Dim ListaDeProdutos As New List(Of ProdutoParaInventario)
        Do While Linha.Read()
            Dim Produto As New ProdutoParaInventario(String_de_conexao_local80)
            Produto.CodigoProduto = Linha.Item(0)
            Produto.Designacao = Linha.Item(1)
            Produto.PrecoCompra = If(IsDBNull(Linha.Item(2)), 0.0, CDbl(Linha.Item(2)))
            Produto.DataExpiracao = If(IsDBNull(Linha.Item(3)), Nothing, CStr(Linha.Item(3)))
            ListaDeProdutos.Add(Produto)
        Loop
        Return ListaDeProdutos
        Finally
            Caixa.Close()
        End Try
    End Function
    Public Function QUANTOS_PRODUTOS_EXISTEM_NO_SISTEMA() As Integer
        Dim Caixa As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Linha As OleDbDataReader
        Caixa.ConnectionString = String_de_conexao_local80
        Caixa.Open()
        Dim Where As String = " where Excluido = False"
        ' COUNT includes services, since only deleted products are excluded.
        Dim Sql As String = "SELECT COUNT(CodigoProduto) FROM tb03Produtos" & Where & ""
        Comando.CommandText() = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Caixa
        Linha = Comando.ExecuteReader()
        Linha.Read()
        ' COUNT always returns one row, so the single Read finds a value, converted implicitly to
        ' Integer.
        Dim QuantidadeDeProdutos As Integer = Linha.Item(0)
        Caixa.Close()
        Return QuantidadeDeProdutos
    End Function
    Public Function LISTA_DE_NOMES_DE_TODOS_PRODUTOS() As List(Of String)
        Dim Caixa As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Linha As OleDbDataReader
        Caixa.ConnectionString = String_de_conexao_local80
        Caixa.Open()
        Dim Where As String = " where Excluido = False"
        ' Services are included here, unlike in LISTA_DE_CODIGOS_DE_TODOS_PRODUTOS.
        Dim Sql As String = "SELECT Designacao FROM tb03Produtos" & Where & " ORDER BY Designacao"
        Comando.CommandText() = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Caixa
        Linha = Comando.ExecuteReader()
        Dim ListaDeNomesDeProdutos As New List(Of String)
        Do While Linha.Read()
            ListaDeNomesDeProdutos.Add(Linha.GetString(0))
        Loop
        Caixa.Close()
        Return ListaDeNomesDeProdutos
    End Function
End Class
