Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' 001: the company form (F00Empresa1) saves through its own GRAVAR button, and a wrong NIF is
' refused; its first save marks the company configured and gives the documents the year's series.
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
        Return StringDeConexao
    End Function

    <Fact>
    Public Sub GravarGuardaAEmpresa()
        Dim St = GRAVAR_COM_NIF("5417000000")
        Assert.Equal("Loja Nova Comercial", New Parametros(St).Designacao)
        Assert.Equal("1", Ecras.LER(St, "SELECT Valor FROM tbConfVariveisBoleanas WHERE Nome = 'GERAL_EmpresaJaFoiConfigurada'"))
        Assert.Equal(CStr(Now.Year), Ecras.LER(St, "SELECT CodigoSerieAplicacao FROM tb100TiposDocAGT WHERE CodigoTipoDocumento = 'FT'"))
    End Sub

    <Fact>
    Public Sub NifErradoERecusado()
        Assert.Equal("Loja Teste", New Parametros(GRAVAR_COM_NIF("12AB")).Designacao)
    End Sub

    ' The invoice header (Factura, as FrmFacturaA4 prints it) shows the company's address, not its seat.
    <Fact>
    Public Sub CabecalhoDaFacturaMostraOEndereco()
        Dim Empresa = JalviZa.Factura.BUSCAR_A_MINHA_EMPRESA11(BaseDaEmpresa.ABRIR_EMPRESA(), "", "0", "admin")
        Assert.Contains("ENDEREÇO: Rua 1" & vbNewLine, Empresa.CabecalhoDaEmpresa)
    End Sub

    ' A sale's client that is not in the clients table prints with no client header.
    <Fact>
    Public Sub CabecalhoDaFacturaDeUmClienteQueNaoEstaNaTabela()
        Dim St = BaseDaEmpresa.ABRIR_EMPRESA()
        Assert.Null(JalviZa.Factura.BUSCAR_A_MINHA_EMPRESA11(St, "", "C404", "admin").CabecalhoDoCliente)
        Assert.Null(RenletecFactura.Factura.BUSCAR_A_MINHA_EMPRESA(St, "", "C404", "admin").CabecalhoDoCliente)
    End Sub

    ' "Validar NIF" of a company in e-invoicing asks the portal (stubs/AgtFE), which does not know this NIF.
    <Fact>
    Public Sub ValidarNifNaFERecusaUmNifDesconhecido()
        BaseDaEmpresa.ABRIR_EMPRESA()
        EnvioFETests.LIGAR_AO_PORTAL()
        Base001.DEFINIR("EstamosNaFE", True)
        Try
            Using Formulario As New F00Empresa1
                Formulario.Show()
                Formulario.textoNIF.Text = "5417000123"
                Ecras.CLICAR(Formulario, "botaoValidarNIF")
                Assert.Equal("O NIF não foi encontrado na AGT!", Formulario.legendavalidar.Text)
                Assert.Equal(Drawing.Color.Red, Formulario.legendavalidar.ForeColor)
            End Using
        Finally
            Base001.DEFINIR("EstamosNaFE", False)
        End Try
    End Sub
End Class
