' Fills text boxes with the logged-in user's, company's, location, fiscal and cash-register values
' when the form loads, and opens the FrmMenuFacturacaoVD form as a modal dialog from Button1. The
' values are read from shared state by their unqualified names, which the Imports line makes
' reachable.
Imports JalviZa.Navegacao

Public Class FrmMenuTESTES

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Using disposes the dialog once ShowDialog returns, so each click builds a fresh form
        ' instance.
        Using FRMMENUFACIL As New FrmMenuFacturacaoVD
            FRMMENUFACIL.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Each value is copied once, so the boxes are not refreshed if the shared values change while
    ''' this form stays open.
    ''' </summary>
    Private Sub MOSTRAR_DADOS_CARREGADOS_DESTE_UTILIZADOR()

        textoNomeCompleto.Text = NomeFuncionarioLogado
        textoUsername.Text = UsernameLogado
        textoGenero.Text = GeneroFuncionarioLogado
        textoGenero.Text = GeneroFuncionarioLogado
        textoCategoriaUtilizador.Text = NomeCategoriaUtilizaodr
        textoCodigoCategoriaUtilizador.Text = CodigoCategoriaUtilizador
        textoTelefoneUtilizador.Text = TelefoneDoUtilizador
        textoEmailUtilizador.Text = EmailDoUtilizador
        textoGenero.Text = GeneroFuncionarioLogado
        textoGenero.Text = GeneroFuncionarioLogado
        textoCodigoEmpresa.Text = CodigoEmpresa
        textoNomeEmpresa.Text = NomeEmpresa
        textoNIF.Text = NifDaEmpresa
        textotelefoneEmpresa.Text = TelefonedaEmpresa
        textoEmailEmpresa.Text = EmailDaEmpresa
        textoSite.Text = NomeSite
        textoFacebook.Text = EnderecoFacebook
        textoEnderecoSede.Text = EnderecodaSede
        textoEnderecoLoja.Text = EnderecoEmpresa
        textoNomePais.Text = NomePais
        textoNomeProvincia.Text = NomeProvincia
        textoNomeMunicipio.Text = NomeMunicipio
        textoCodigoAnoFiscal.Text = CodigoAnoFiscal
        textoCodigoDiario.Text = CodigoDiario
        textoCaixaGeral.Text = CodigocaixaGaeral
        TextoCodigoCaixaIndividual.Text = CodigocaixaIndividual
        textoEstadoCaixaIndividual.Text = CStr(EstadoDaCaixaEN)
        ' CaixaAbertaa is compared with False in Button2_Click, so CStr shows it as True or False.
        TextoCaixaAberta.Text = CStr(CaixaAbertaa)

    End Sub

    Private Sub FrmMenuTESTES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The boxes are filled at Load, before the form is first shown, so they never appear
        ' empty.
        MOSTRAR_DADOS_CARREGADOS_DESTE_UTILIZADOR()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If CaixaAbertaa = False Then
        End If

    End Sub
End Class
