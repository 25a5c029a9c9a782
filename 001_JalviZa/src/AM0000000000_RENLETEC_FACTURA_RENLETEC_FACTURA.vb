''' <summary>
''' Form that, on load, sets the server path to a fixed folder name, loads the login and session
''' variables, and stores the connection string in St80. It then copies session values into its text
''' boxes and labels, and three of its buttons each open another form modally.
''' </summary>
Public Class AM0000000000_RENLETEC_FACTURA_RENLETEC_FACTURA
    ''' <summary>
    ''' Keeps its placeholder text until Load replaces it with the connection string.
    ''' </summary>
    Dim St80 As String = "Vazio"
    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Dim Rr0Data As Date = Now.Date
        'PUXAR VALORES DE DENTRO DAS VARIAVEIS DE SESSAO
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES(), "admin", comboCaminhoWindows.Text)
        ' Each box mirrors a session value that the login call just above has filled.
        textoCodigoDiario.Text = CodigoDiario
        textoCodigoCaixaGeral.Text = CodigocaixaGaeral
        CodigoCaixaIndividual.Text = Navegacao.CodigocaixaIndividual
        legendaUsername.Text = UsernameLogado
        textoEstadoCaixaIndividual.Text = CStr(EstadoDaCaixaEN)
        textoEstadoPT.Text = EstadoDaMinhaCaixaPT
    End Sub

    Private Sub IR_PARA_LISTAR_PRODUTOS()

    End Sub

    Private Sub AM0000000000_RENLETEC_FACTURA_RENLETEC_FACTURA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Caminho As String = ("System32")
        textoCaminhoServidorPadrao.Text = Caminho
        DEFINIR_CAMINHO_DO_SERVIDOR(Caminho)
        ' The same call with the same arguments runs again inside
        ' IR_PARA_CARREGAR_DADOS_DE_SESSAO, so the session values are loaded twice per Load.
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES(), "admin", comboCaminhoWindows.Text)
        Dim Lo0Username As String = textoUsername.Text
        St80 = BUSCAR_STRING_DE_CONEXAO()
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        IR_PARA_LISTAR_PRODUTOS()
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim F As New FrmMenuFacturacaoMEGA
        ' ShowDialog blocks this form until the menu window closes.
        F.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim NovoForm As New FrmMenuFacturacaoVD
        NovoForm.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim NovoForm As New FrmTesteFacturaJSON
        NovoForm.ShowDialog()
    End Sub
End Class
