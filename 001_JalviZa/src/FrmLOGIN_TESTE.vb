''' <summary>
''' A test login screen: on load it fills labels with the connection string and company settings
''' that need no login. One button loads login-dependent variables for the typed username and opens
''' the test menu only if that load reports success. Another button opens the billing menu directly.
''' </summary>
Public Class FrmLOGIN_TESTE

    Private Sub MOSTAR_VARIAVEIS_QUE_NAO_REQUEREM_LOGIN()

        textoServidor.Text = BUSCAR_STRING_DE_CONEXAO()
        textoEmpresa.Text = NomeEmpresa
        textoMissao.Text = MissaoDaEmpresa80
        textoVisao.Text = VisaoDaEmpresa80
        textoRegime.Text = Regime_de_IVA80
        textoUsarBarcode.Text = UsarCodigoDebarras80

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Opens the billing menu modally with no login step, so none of the login-dependent
        ' variables are loaded first.
        Dim F As New FrmMenuFacturacaoVD
        F.ShowDialog()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim user As String = textoUsernameParaLogin.Text
        ' The username is passed exactly as typed, even if empty, and the returned Boolean alone
        ' decides whether the test menu opens.
        Dim varsCarregadas As Boolean = CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES(), user, "System32")

        ' On failure the handler just returns and shows no message of its own.
        If Not varsCarregadas Then
            Exit Sub
        End If

        Dim F As New FrmMenuTESTES
        F.ShowDialog()

    End Sub

    Private Sub FrmLOGIN_TESTE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MOSTAR_VARIAVEIS_QUE_NAO_REQUEREM_LOGIN()

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles textoUsarBarcode.Click

    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub
End Class
