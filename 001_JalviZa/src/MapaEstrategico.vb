' Loads strategic-map values and sample products from an OLE DB database, using the connection
' string from Navegacao.BUSCAR_STRING_DE_CONEXAO. Each listing function opens one connection and
' reads the codes of rows whose Excluido is False, in name order. For every code it calls the
' matching single-row lookup, which opens a second connection while the listing reader is still
' open, so listing N rows opens N+1 connections. The single-row lookups copy four columns into a
' new object and close their connection in a Finally block.
Imports System.Data.OleDb
Imports Torvalor
Imports Torvalor.ACCESS

Public Class MapaEstrategico

    Public Property Missao As String
    Public Property Visao As String
    ''' <summary>
    ''' The shared functions below never fill these lists, Missao or Visao; a caller assigns them,
    ''' for example from LISTAR_TODOS_VALORES and LISTAR_TODOS_PRODUTOS.
    ''' </summary>
    Public Property ListaDeValores As List(Of ValorMapaEstrategico)
    Public Property ListaDeProdutos As List(Of ProdutoMapaEstrategico)


    ''' <summary>
    ''' Returns the value row whose CodigoValor equals the argument; LISTAR_TODOS_VALORES calls it
    ''' once per listed code.
    ''' </summary>
    Public Shared Function BUSCAR_UM_VALOR(Codigo_Banco50 As String) As ValorMapaEstrategico

        Dim conex As New OleDbConnection
        Dim comand As New OleDbCommand

        conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        conex.Open()

        Dim ler As OleDbDataReader
        Dim sql As String = "SELECT CodigoValor, NomeValor, Descricao, Excluido" _
            + " FROM tb00EstaticaValores" _
            + " WHERE CodigoValor = ?"

        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conex
        ' OLE DB binds ? placeholders by position, so the parameter name is not matched against
        ' the SQL; only the order in which parameters are added counts.
        comand.Parameters.AddWithValue("@CodigoValor", Codigo_Banco50)

        ler = comand.ExecuteReader

        Try
        ' The result of Read is not checked, so when no row matches, the GetString calls below
        ' throw and the Finally still closes the connection; a NULL in any of the four columns
        ' also makes its Get call throw.
        ler.Read()

        Dim Valor As New ValorMapaEstrategico

        Valor.CodigoValor = ler.GetString(0)
        Valor.NomeValor = ler.GetString(1)
        Valor.Descricao = ler.GetString(2)
        ' Excluido is a String property, so the Boolean read here is stored in its text form, e.g.
        ' "False".
        Valor.Excluido = ler.GetBoolean(3)


        Return Valor
        Finally
            conex.Close()
        End Try
    End Function

    Public Shared Function LISTAR_TODOS_VALORES() As List(Of ValorMapaEstrategico)
        Dim conex As New OleDbConnection
        Dim comand As New OleDbCommand

        conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        conex.Open()

        ' Only codes are selected here and the full rows come from BUSCAR_UM_VALOR; ORDER BY
        ' NomeValor sets the order of the returned list.
        comand.CommandText = "SELECT CodigoValor" _
            & " FROM tb00EstaticaValores" _
            & " wHERE Excluido = False ORDER BY NomeValor"

        comand.CommandType = CommandType.Text
        comand.Connection = conex

        Dim ler As OleDbDataReader

        ler = comand.ExecuteReader

        Dim Lista As List(Of ValorMapaEstrategico)
        Lista = New List(Of ValorMapaEstrategico)

        Dim valor As New ValorMapaEstrategico
        Dim q As Integer = 1

        While ler.Read

            ' Each iteration opens and closes its own connection inside BUSCAR_UM_VALOR; if that
            ' call throws, the exception leaves this function before the Close below runs.
            valor = BUSCAR_UM_VALOR(ler.GetString(0))
            Lista.Add(valor)
        End While



        conex.Close()

        Return Lista

    End Function


    ''' <summary>
    ''' Follows the same pattern as BUSCAR_UM_VALOR against tb00EstaticaProdutosAmostra, and the
    ''' DescricaoProduto column lands in the Descricao property.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PRODUTO(Codigo_Banco50 As String) As ProdutoMapaEstrategico

        Dim conex As New OleDbConnection
        Dim comand As New OleDbCommand

        conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        conex.Open()

        Dim ler As OleDbDataReader
        Dim sql As String = "SELECT CodigoProduto, NomeProduto, DescricaoProduto, Excluido" _
            + " FROM tb00EstaticaProdutosAmostra" _
            + " WHERE CodigoProduto = ?"

        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conex
        comand.Parameters.AddWithValue("@CodigoProduto", Codigo_Banco50)

        ler = comand.ExecuteReader

        Try
        ' Read is unchecked here too, so an unknown code throws at the first GetString.
        ler.Read()

        Dim Produto As New ProdutoMapaEstrategico

        Produto.CodigoProduto = ler.GetString(0)
        Produto.NomeProduto = ler.GetString(1)
        Produto.Descricao = ler.GetString(2)
        Produto.Excluido = ler.GetBoolean(3)

        Return Produto
        Finally
            conex.Close()
        End Try
    End Function

    Public Shared Function LISTAR_TODOS_PRODUTOS() As List(Of ProdutoMapaEstrategico)
        Dim conex As New OleDbConnection
        Dim comand As New OleDbCommand

        conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        conex.Open()

        comand.CommandText = "SELECT CodigoProduto" _
            & " FROM tb00EstaticaProdutosAmostra" _
            & " wHERE Excluido = False ORDER BY NomeProduto"

        comand.CommandType = CommandType.Text
        comand.Connection = conex

        Dim ler As OleDbDataReader

        ler = comand.ExecuteReader

        Dim Lista As List(Of ProdutoMapaEstrategico)
        Lista = New List(Of ProdutoMapaEstrategico)

        Dim valor As New ProdutoMapaEstrategico
        Dim q As Integer = 1

        While ler.Read

            ' Opens one extra connection per product code, as in LISTAR_TODOS_VALORES.
            valor = BUSCAR_UM_PRODUTO(ler.GetString(0))
            Lista.Add(valor)
        End While



        conex.Close()

        Return Lista

    End Function


    ''' <summary>
    ''' Runs the same tb00EstaticaValores query as BUSCAR_UM_VALOR and fills the
    ''' ValorMapaEstrategico the same way.
    ''' </summary>
    Public Shared Function BUSCAR_MISSÃO(Codigo_Banco50 As String) As ValorMapaEstrategico

        Dim conex As New OleDbConnection
        Dim comand As New OleDbCommand

        conex.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        conex.Open()

        Dim ler As OleDbDataReader
        Dim sql As String = "SELECT CodigoValor, NomeValor, Descricao, Excluido" _
            + " FROM tb00EstaticaValores" _
            + " WHERE CodigoValor = ?"

        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conex
        comand.Parameters.AddWithValue("@CodigoValor", Codigo_Banco50)

        ler = comand.ExecuteReader

        Try
        ler.Read()

        Dim Valor As New ValorMapaEstrategico

        Valor.CodigoValor = ler.GetString(0)
        Valor.NomeValor = ler.GetString(1)
        Valor.Descricao = ler.GetString(2)
        Valor.Excluido = ler.GetBoolean(3)


        Return Valor
        Finally
            conex.Close()
        End Try
    End Function


End Class

''' <summary>
''' Data holder filled by BUSCAR_UM_VALOR and BUSCAR_MISSÃO; Excluido holds the text of a Boolean
''' column.
''' </summary>
Public Class ValorMapaEstrategico

    Public Property NomeValor As String
    Public Property CodigoValor As String
    Public Property Descricao As String
    Public Property Excluido As String


End Class

Public Class ProdutoMapaEstrategico

    Public Property NomeProduto As String
    Public Property CodigoProduto As String
    Public Property Descricao As String
    Public Property Excluido As String

End Class
