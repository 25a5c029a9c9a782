Imports Xunit

' 001 EstatisticaClientes: the first n provinces by clients, with Access's SELECT TOP n, on the company
' database of the program's session.
<Collection("Sessao001")>
Public Class EstatisticaTests
    <Fact>
    Public Sub PrimeirasProvinciasPorClientes()
        Dim conexao = INICIAR("")
        For Each provincia In {"LDA", "LDA", "BGO", "HUI"}
            Executar(conexao, "INSERT INTO tb01Clientes (CodigoCliente, CodigoProvincia) VALUES (?, ?)", "C" & provincia, provincia)
        Next
        Assert.Equal(2, JalviZa.EstatisticaClientes.LISTAR(Date.Today, Date.Today, 2).Count)
    End Sub
End Class
