Imports Xunit
Imports JalviZa

' 001: the login of FrmLOGIN (the check of user and password, then the session it loads).
' The session is the program's global state (Navegacao), so these run in one collection with the screens.
<Collection("Ecras")>
Public Class LoginTests

    <Fact>
    Public Sub SenhaCertaCarregaASessao()
        ' The company's economic activity (the company form keeps its CAE as a text preference).
        Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(BaseDaEmpresa.ABRIR_EMPRESA(), "EMPRESA_CAE", "46900")
        Assert.True(UtilizadorLocalPoras.ESTE_UTILIZADOR_EH_AUTENTICO("admin", "123"))

        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(False, "admin", "System32")

        Assert.Equal("admin", Navegacao.UsernameLogado)
        Assert.Equal("Administrador Geral", Navegacao.NomeFuncionarioLogado)
        Assert.Equal("Administrador", Navegacao.NomeCategoriaUtilizaodr)
        Assert.Equal("Loja Teste", Navegacao.NomeEmpresa)
        Assert.Equal("5000000000", Navegacao.NifDaEmpresa)
        Assert.Equal("46900", Navegacao.CodigoActividadeEconomicaAGT)
        Assert.Equal(CStr(Now.Year), Navegacao.CodigoAnoFiscal)
        Assert.Equal("Vazio", Navegacao.CodigoDiario)
        Assert.Equal("Vazio", Navegacao.CodigocaixaGaeral)
        Assert.Equal("Nenhum", Navegacao.EstadoDaMinhaCaixaPT)
        Assert.Equal("System32", Navegacao.CaminhoWindows80)
    End Sub

    <Fact>
    Public Sub SenhaErradaERecusada()
        BaseDaEmpresa.ABRIR_EMPRESA()
        Assert.False(UtilizadorLocalPoras.ESTE_UTILIZADOR_EH_AUTENTICO("admin", "321"))
        Assert.False(UtilizadorLocalPoras.ESTE_UTILIZADOR_EH_AUTENTICO("ninguem", "123"))
    End Sub
End Class
