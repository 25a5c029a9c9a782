Imports Torvalor.JalviZa
Imports Xunit

' 009: the e-invoicing join wizard's first step (FrmConfigChavePRODUTOR) stores the producer's key pair
' it holds and finds it in conformity; its last step (FrmAdrirFE) keeps the company's key pair and
' marks the company as joined.
<Collection("Ecras")>
Public Class AderirFETests
    <Fact>
    Public Sub OProdutorEstaEmConformidade()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("")
        Using Tela As New Torvalor.AGT.FrmConfigChavePRODUTOR
            Tela.rodapeConexao.Text = St
            Tela.Show()
            Assert.Equal("OS DADOS DO PRODUTOR ESTÃO EM CONFORMIDADE!", Tela.Controls.Find("Label3", True)(0).Text)
        End Using
        Assert.StartsWith("-----BEGIN RSA PRIVATE KEY-----", CStr(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(St, "MinhaFE")))
    End Sub

    <Fact>
    Public Sub GravarGuardaAsChavesEAdere()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("UPDATE tb100TiposDocAGT SET CodigoSerieAplicacao = 'ANTIGA' WHERE CodigoTipoDocumento = 'FR';")
        Dim Par = BaseDeTeste.NOVO_PAR_DE_CHAVES()
        Dim Privada = BaseDeTeste.EM_PEM(Par.Private)
        Dim Tela As New Torvalor.AGT.FrmAdrirFE
        Tela.rodapeConexao.Text = St
        Tela.Show()
        Tela.Controls.Find("textoChavePrivada", True)(0).Text = Privada
        Tela.Controls.Find("textoChavePublica", True)(0).Text = BaseDeTeste.EM_PEM(Par.Public)
        ' The message that the save shows is closed, so that its modal loop returns.
        Ecras.CLICAR(Tela, "botaoGravar")

        Assert.True(Tela.IsDisposed)
        Assert.Equal(Privada, CStr(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(St, "ClientePrivFE")))
        Assert.True(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(St, "AderiuNaFE"))
    End Sub

    <Fact>
    Public Sub SemTiposDeDocumentoAAdesaoNaoSeDaPorFeita()
        ' No document type takes the new series, so the save is not reported done and the screen stays.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS("DELETE FROM tb100TiposDocAGT;")
        Dim Tela As New Torvalor.AGT.FrmAdrirFE
        Tela.rodapeConexao.Text = St
        Tela.Show()
        Tela.Controls.Find("textoChavePrivada", True)(0).Text = BaseDeTeste.EM_PEM(BaseDeTeste.NOVO_PAR_DE_CHAVES().Private)
        Ecras.CLICAR(Tela, "botaoGravar")

        Assert.False(Tela.IsDisposed)
        Tela.Close()
    End Sub
End Class
