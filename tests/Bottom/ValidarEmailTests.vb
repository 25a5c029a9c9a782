Imports Xunit

' 003 and 012 Validar: the e-mail check of the company form (003) and of the user form (012).
Public Class ValidarEmailTests
    <Fact>
    Public Sub EmailNasDuasCopias()
        Assert.True(Eldatix.Validar.Email("a.b@c-d.ao"))
        Assert.False(Eldatix.Validar.Email("a@b"))
        Assert.True(Torvalor.JalviZa.Validar.Email("suporte@empresa.co.ao"))
        Assert.False(Torvalor.JalviZa.Validar.Email("suporte@empresa."))
        Assert.True(Torvalor.JalviZa.Validar.Num_ContribuinteEmpresarial("5417000123"))
        Assert.False(Torvalor.JalviZa.Validar.Num_ContribuintePessoal("123456789ab123"))
    End Sub
End Class
