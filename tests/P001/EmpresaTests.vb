Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' Issue 14: the company form (F00Empresa1) saves through its own GRAVAR button, and a wrong NIF is
' refused.
<Collection("Ecras")>
Public Class EmpresaTests

    Private Shared Sub PREENCHER(Formulario As F00Empresa1, Nif50 As String)
        Formulario.textoDesignacao.Text = "Loja Nova Comercial"
        Formulario.textoNIF.Text = Nif50
        Formulario.textoSede.Text = "Luanda Centro"
        Formulario.textoObjectoSocial.Text = "Comercio a retalho"
        Formulario.textoNumeroINSS.Text = "99887"
        Formulario.textoCapitalSocial.Text = "200000"
        Formulario.textotamanho.Text = "Micro"
        Formulario.textoGerente.Text = "Ana Gerente"
        Formulario.textoRegistoComercial.Text = "RC123"
        Formulario.textoDesignacaoComercial.Text = "Loja Nova"
        Formulario.comboPais.Text = "Angola"
        Formulario.comboProvincia.Text = "Luanda"
        Formulario.comboCidade.Text = "Luanda"
        Formulario.textoFax.Text = "222000000"
        Formulario.textoNumeroDaPorta.Text = "10"
        Formulario.textoNomeDaRua.Text = "Rua Direita"
        Formulario.textoCodigoPostal.Text = "0000"
        Formulario.textoEnderecoDetalhado.Text = "Rua Direita 10"
        Formulario.textoEmail.Text = "loja@nova.ao"
        Formulario.textoTelefone1.Text = "923111111"
        Formulario.comboRegime.Text = "Regime Geral"
        Formulario.comboActividadeEconomica.Text = "Comércio a retalho"
    End Sub

    Private Shared Function GRAVAR_COM_NIF(Nif50 As String) As String
        Dim StringDeConexao = BaseDaEmpresa.ABRIR_EMPRESA()
        Using Formulario As New F00Empresa1, Vigia As New Timer With {.Interval = 300}
            ' A message the form shows is closed, so that its modal loop returns.
            AddHandler Vigia.Tick, Sub()
                                       For Each Outra In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot Formulario).ToList()
                                           Outra.Close()
                                       Next
                                   End Sub
            Vigia.Start()
            Formulario.Show()
            PREENCHER(Formulario, Nif50)
            Formulario.botaoGravar.PerformClick()
        End Using
        Return New Parametros(StringDeConexao).Designacao
    End Function

    <Fact>
    Public Sub GravarGuardaAEmpresa()
        Assert.Equal("Loja Nova Comercial", GRAVAR_COM_NIF("5417000000"))
    End Sub

    <Fact>
    Public Sub NifErradoERecusado()
        Assert.Equal("Loja Teste", GRAVAR_COM_NIF("12AB"))
    End Sub
End Class
