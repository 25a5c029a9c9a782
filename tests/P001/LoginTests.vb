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

    <Fact>
    Public Sub UtilizadorExcluidoERecusado()
        ' "Excluir" on the users' screen (014 Utilizador.EXCLUIR) marks the user deleted; his password no longer logs him in.
        Assert.True(Torvalor.UniversalForms.Utilizador.EXCLUIR(BaseDaEmpresa.ABRIR_EMPRESA(), "admin"))
        Assert.False(UtilizadorLocalPoras.ESTE_UTILIZADOR_EH_AUTENTICO("admin", "123"))
    End Sub

    <Fact>
    Public Sub ARecuperacaoDaSenhaLeUmUtilizadorSemEmail()
        ' FrmRecuperacaoSenha shows the user's email and name; "rui" was saved with no email or phone.
        Base001.INICIAR(BaseDaEmpresa.DADOS & vbLf &
                        "INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate) " &
                        "VALUES ('ADMIN', 'rui', '456', 'Rui Costa', 'M', 'Normal', '2026-03-04 10:00:00', 4, '2026-05-01 00:00:00');")
        Dim Rui = UtilizadorLocalPoras.BUSCAR_UM_UTILIZADOR("rui")
        Assert.Equal("Rui Costa", Rui.NomeCompleto)
        Assert.Equal("", Rui.Email)
        Assert.Equal(New Date(2026, 3, 4, 10, 0, 0), Rui.UltimoLogin)
    End Sub
End Class
