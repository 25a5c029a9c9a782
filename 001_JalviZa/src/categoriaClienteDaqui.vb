' Reads customer categories from tb01CategoriaClientes over OleDb. One function maps a category
' name to its code; the other lists the names of categories not flagged Excluido, sorted by name.
' Each call opens its own connection from the given string and closes it in Finally.
Imports System.Data.OleDb

Public Class categoriaClienteDaqui


    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As String
        Dim ConexaoBD As New OleDbConnection
        Dim Selector As New OleDbCommand


        ConexaoBD.ConnectionString = String_de_Conexao50
        ConexaoBD.Open()
        Try
        Dim lerDaTabela As OleDbDataReader
        Dim SqlTexto As String
        ' OleDb binds "?" by position, so the parameter name is ignored. A Nothing name is sent as
        ' an empty string.
        SqlTexto = "SELECT CodigoCategoriaCliente FROM tb01CategoriaClientes WHERE  Designacao = ?"
        Selector.CommandText = SqlTexto
        Selector.CommandType = CommandType.Text
        Selector.Connection = ConexaoBD
        Selector.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))

        lerDaTabela = Selector.ExecuteReader
        lerDaTabela.Read()
        ' Returns the first column of the first matching row, converted to String by VB on return.
        Return lerDaTabela.Item(0)
        Finally
        ConexaoBD.Close()
        End Try

    End Function
    Public Shared Function LISTAR_NOME_DE_CATEGORIA(St50 As String) As List(Of String)
        Dim ConexaoBD As New OleDbConnection
        Dim Selector As New OleDbCommand


        ConexaoBD.ConnectionString = St50
        ConexaoBD.Open()
        Try
        Dim lerDaTabela As OleDbDataReader
        Dim SqlTexto As String
        SqlTexto = "SELECT Designacao FROM tb01CategoriaClientes WHERE Excluido = False ORDER BY Designacao"
        Selector.CommandText = SqlTexto
        Selector.CommandType = CommandType.Text
        Selector.Connection = ConexaoBD
        lerDaTabela = Selector.ExecuteReader
        Dim lista As New List(Of String)
        Dim Categoria As String
        While lerDaTabela.Read
            ' GetString expects text, so a null Designacao makes the call throw.
            Categoria = lerDaTabela.GetString(0)
            lista.Add(Categoria)
        End While
        Return lista
        Finally
        ConexaoBD.Close()
        End Try
    End Function
End Class
