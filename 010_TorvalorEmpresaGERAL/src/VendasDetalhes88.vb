Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Torvalor.JalviZa.VendasDetalhes
Public Class VendasDetalhes88
    ''' <summary>
    ''' Returns CodigoProduto of the first tb03DetalheVendaMercadorias row with that
    ''' CodigoItemVenda, or "" when none matches; St50 is the OLE DB connection string.
    ''' </summary>
    Shared Function BUSCAR_CODIGO_PRODUTO_DE_UM_ITEM(ByVal St50 As String, ByVal CodigoItem50 As String) As String
        Dim Banco As New OleDbConnection
        Dim Comando As New OleDbCommand
        Banco.ConnectionString = St50
        Banco.Open()
        Dim Leitor22 As OleDbDataReader = Nothing
        Try

        Dim Filtro50 As String
        Filtro50 = " WHERE CodigoItemVenda = ?"

        Dim SqlCaixa50 = "SELECT CodigoProduto FROM tb03DetalheVendaMercadorias" + Filtro50
        Comando.CommandText = SqlCaixa50
        Comando.CommandType = CommandType.Text
        ' OLE DB binds "?" parameters by position, not name; Nothing is sent as "".
        Comando.Parameters.AddWithValue("?", If(CodigoItem50, ""))
        Comando.Connection = Banco
        Leitor22 = Comando.ExecuteReader
        Dim CodigoProduto As String = ""
        ' GetString throws when the column holds DBNull or non-text data.
        If Leitor22.Read() Then CodigoProduto = Leitor22.GetString(0)
        Return CodigoProduto
        Finally
            ' Runs on success and on exceptions, so reader and connection are always closed.
            If Leitor22 IsNot Nothing Then Leitor22.Close()
            Banco.Close()
        End Try
    End Function
End Class
