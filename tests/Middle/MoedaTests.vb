Imports Xunit

' 005: the currencies screen (FrmMoedas) saves a currency's name and rate, and lists them all.
Public Class MoedaTests
    <Fact>
    Public Sub GravaUmaMoedaEListaTodas()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Dim Moedas As New ValteRix.Moeda(St)

        Assert.True(Moedas.ACTUALIZAR("USD", "Dólar americano", 912.5))
        ' An unknown code changes no row, and the save reports it.
        Assert.False(Moedas.ACTUALIZAR("EUR", "Euro", 1000))

        Dim Lista = Moedas.LISTAR_TODOS
        Assert.Equal(2, Lista.Count)
        Dim Dolar = Lista.Single(Function(M) M.CodigoMoeda = "USD")
        Assert.Equal("Dólar americano", Dolar.NomeMoeda)
        Assert.Equal(912.5, Dolar.TaxaDeCambio)
        Assert.False(Dolar.EstaActivo)
        Assert.True(Lista.Single(Function(M) M.CodigoMoeda = "AOA").EhPadrao)
    End Sub
End Class
