''' <summary>
''' Sets up the invoicing form when it loads: it sets the server path, fetches a connection string,
''' loads session values for the typed username, copies them into the form's text boxes and labels,
''' and shows the invoicing start control in the central panel. Button3 prints one sales document
''' built from fixed values.
''' </summary>
Public Class AM000_FACTURAS_FACTURAS_FATURAS

    ''' <summary>
    ''' Replaced with the connection string during Load.
    ''' </summary>
    Dim St80 As String = "Vazio"

    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Dim DatahoraDoSistema As DateTime = Now.Date
        textoCodigoDiario.Text = Navegacao.CodigoDiario
        textoCodigoCaixaGeral.Text = Navegacao.CodigocaixaGaeral
        CodigoCaixaIndividual.Text = Navegacao.CodigocaixaIndividual
        legendaUsername.Text = Navegacao.UsernameLogado

        textoEstadoCaixaIndividual.Text = Navegacao.EstadoDaCaixaEN
        textoEstadoPT.Text = Navegacao.EstadoDaMinhaCaixaPT


    End Sub

    Private Sub IR_PARA_INICIO_DE_FACTURACAO()
        ' Clearing first leaves only one control filling the panel, even if this runs again.
        panelSalaCentral.Controls.Clear()

        Dim userControl As New FzInicioFacturacao
        userControl.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(userControl)
    End Sub

    Private Sub AM000_FACTURAS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR("System32")
        Dim UserNameTemp As String = Me.textoUsername.Text


        St80 = Navegacao.BUSCAR_STRING_DE_CONEXAO()


        ' Runs before IR_PARA_CARREGAR_DADOS_DE_SESSAO, which only copies Navegacao values into
        ' the controls.
        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES(), UserNameTemp, comboCaminhoWindows.Text)
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        IR_PARA_INICIO_DE_FACTURACAO()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' These values are fixed in code, with QR mode on. The connection string is fetched again
        ' here rather than taken from St80.
        Dim CodigoDocumento As String = "FT0000000001VD"
        Dim NoConsumidor As String = "FT FT7826S4960N/22"
        Dim CodigoContribuinte As String = "AAM0000013"
        Dim TipoDocumento As String = "FT"
        Dim NomePastaT180_ As String = Navegacao.PastaDeDados80
        Dim EstaEmModoQR = True


        Dim stringConexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(stringConexao, CodigoDocumento,
                              NoConsumidor, CodigoContribuinte, NomePastaT180_, TipoDocumento, EstaEmModoQR, Navegacao.UsernameLogado)

    End Sub
End Class
