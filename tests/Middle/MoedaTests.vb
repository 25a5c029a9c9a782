Imports Xunit

' 005: the currencies screen (FrmMoedas) saves a currency's name and rate, and lists them all.
<Collection("Ecras")>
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

    <Fact>
    Public Sub UmCodigoSemMoedaNaoTemTaxa()
        Assert.Equal(0, New ValteRix.Moeda(BaseDeTeste.CRIAR_BASE_DE_DADOS("")).BUSCAR_TAXA_POR_CODIGO("EUR"))
    End Sub

    <Fact>
    Public Sub OEcraPintaAsActivasDeVerdeEAsOutrasDeVermelho()
        ' The model's AOA is active, its USD not.
        Using Ecra As New ValteRix.FrmMoedas
            Ecra.rodapeConexao.Text = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
            Ecra.Show()
            Dim Tabela = CType(Ecra.Controls.Find("Tabela", True)(0), DataGridView)
            Dim Cor = Function(Codigo As String) Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(L) CStr(L.Cells(1).Value) = Codigo).Cells(2).Style.ForeColor
            Assert.Equal(System.Drawing.Color.Green, Cor("AOA"))
            Assert.Equal(System.Drawing.Color.Red, Cor("USD"))
            Ecra.Close()
        End Using
    End Sub
End Class
