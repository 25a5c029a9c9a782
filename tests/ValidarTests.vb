Imports Xunit

' The tests share one SQLite library, whose function registration is not thread-safe, and the
' program's session, which is global: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' 003 Validar: the NIF and e-mail checks that the company and client forms rest on.
Public Class ValidarTests
    <Fact>
    Public Sub NifPessoalEEmpresarialEEmail()
        Assert.True(Eldatix.Validar.Num_ContribuintePessoal("123456789AB123"))
        Assert.False(Eldatix.Validar.Num_ContribuintePessoal("123456789ab123"))
        Assert.True(Eldatix.Validar.Num_ContribuinteEmpresarial("5417000123"))
        Assert.False(Eldatix.Validar.Num_ContribuinteEmpresarial("5417"))
        Assert.True(Eldatix.Validar.Email("a.b@c-d.ao"))
        Assert.False(Eldatix.Validar.Email("a@b"))
    End Sub

    ' 012 Validar.SERIE_DE_DOCUMENTOS, as the sale screens call it with Navegacao.EstamosNaFE: the
    ' series of the year that the company form gives outside e-invoicing, and the one the portal grants.
    <Fact>
    Public Sub SerieDaFacturacaoElectronicaSoNaFE()
        Assert.True(Torvalor.JalviZa.Validar.SERIE_DE_DOCUMENTOS("FR", "2026", False))
        Assert.False(Torvalor.JalviZa.Validar.SERIE_DE_DOCUMENTOS("FT", "2026", True))
        Assert.True(Torvalor.JalviZa.Validar.SERIE_DE_DOCUMENTOS("FT", "FT202601N", True))
    End Sub
End Class
