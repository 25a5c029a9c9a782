''' <summary>
''' Displays the settings held in Navegacao.cyvatix, copied into labels once when the form loads.
''' One button shows Navegacao.EstamosEmTeste in a message box. The other calls
''' Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2 with the test-mode result, a fixed user string and
''' CaminhoWin80.
''' </summary>
Public Class FrmParametrosDaFe

    ''' <summary>
    ''' Passed as the third argument to CARREGAR_VARIAVEIS_COM_LOGIN2 in Button2_Click.
    ''' </summary>
    Dim CaminhoWin80 As String = "System32"

    ''' <summary>
    ''' Copies the current settings from Navegacao.cyvatix into the value labels, which show "Vazio"
    ''' until this runs.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_DADOS()

        textoNomeSoftware.Text = Navegacao.cyvatix.Nome_do_AplicativoFE
        textoVersao.Text = Navegacao.cyvatix.VersaoDoAplicativoTEXTOFE
        textoCertificado.Text = Navegacao.cyvatix.NumCertificadoFE
        textoPlataForrma.Text = Navegacao.cyvatix.Ambiente80
        textoCaminhoConsultaNIF.Text = Navegacao.cyvatix.Caminho_ConsultaDeNIF
        textoCaminhoEnviarfactura.Text = Navegacao.cyvatix.Caminho_RegistarFactura
        textoUsernameProgramador.Text = Navegacao.cyvatix.User80
        textoSenhaProgramador.Text = Navegacao.cyvatix.Senha80

    End Sub

    Private Sub FrmParametrosDaFe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER_DADOS()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MessageBox.Show(Navegacao.EstamosEmTeste)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The labels are not re-read afterwards, so they keep showing the values copied at load.
        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES(), "aDMIN", CaminhoWin80)


    End Sub
End Class
