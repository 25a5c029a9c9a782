Imports System.Data.OleDb

''' <summary>
''' One customer with the names of its province and country, for the headers of the customer
''' reports.
''' </summary>
Public Class ClienteResumo

    Public Property Codigo_Cliente As String
    Public Property Nome_Cliente As String
    Public Property NIF As String
    Public Property Endereco As String
    Public Property Telefone1 As String
    Public Property Email As String
    Public Property NomeProvincia As String
    Public Property NomePais As String

    Public Shared Function BUSCAR_UM_CLIENTE(St50 As String, CodigoCliente50 As String) As ClienteResumo
        Dim Conexao As New OleDbConnection
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Comando As New OleDbCommand
        Comando.Connection = Conexao
        Comando.CommandText = "SELECT E.CodigoCliente, E.Designacao, E.Contribuinte, E.Endereco, E.Telefone1, E.Email, V.Designacao, P.Designacao" &
                                        " FROM (tb01Clientes AS E LEFT JOIN Tb00Provincias AS V ON E.CodigoProvincia = V.CodigoProvincia)" &
                                        " LEFT JOIN Tb00Paises AS P ON E.CodigoPais = P.CodigoPais WHERE E.CodigoCliente = ?"
        Comando.Parameters.AddWithValue("?", If(CodigoCliente50, ""))
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader
        Dim Cliente As New ClienteResumo
        If Leitor.Read Then
            Cliente.Codigo_Cliente = Leitor.Item(0) & ""
            Cliente.Nome_Cliente = Leitor.Item(1) & ""
            Cliente.NIF = Leitor.Item(2) & ""
            Cliente.Endereco = Leitor.Item(3) & ""
            Cliente.Telefone1 = Leitor.Item(4) & ""
            Cliente.Email = Leitor.Item(5) & ""
            Cliente.NomeProvincia = Leitor.Item(6) & ""
            Cliente.NomePais = Leitor.Item(7) & ""
        End If
        Conexao.Close()
        Return Cliente
    End Function

End Class
