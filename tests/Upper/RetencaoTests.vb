Imports Torvalor.UniversalForms
Imports Xunit

' 014 FrmMenuRetencao: a withholding type that the screen adds is listed with the rest.
<Collection("Ecras")>
Public Class RetencaoTests
    <Fact>
    Public Sub UmTipoDeRetencaoGravadoFicaNaLista()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Using Ecra As New FrmMenuRetencao
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.Show()
            Ecra.Controls.Find("textoDesignacao", True).Single().Text = "Retencao na fonte 6,5%"
            Ecra.Controls.Find("textoTaxa", True).Single().Text = "6,5"
            Ecras.CLICAR(Ecra, "botaoGravar")
        End Using

        Assert.Equal(6.5, RetencaoNaFonte.LISTAR_TODAS(St).Single(Function(Tipo) Tipo.Designacao = "Retencao na fonte 6,5%").TaxaIPU)
    End Sub
End Class
