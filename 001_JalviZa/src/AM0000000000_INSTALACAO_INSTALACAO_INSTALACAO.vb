''' <summary>
''' Launcher form. On load it shows a fixed server path, passes it to DEFINIR_CAMINHO_DO_SERVIDOR,
''' and then loads variables through CARREGAR_VARIAVEIS_COM_LOGIN2. Its buttons open other forms
''' modally or run Instalacao.CRIAR_SERVIDOR.
''' </summary>
Public Class AM0000000000_INSTALACAO_INSTALACAO_INSTALACAO
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' The Using block disposes the form once the modal dialog closes.
        Using formularioA As New FrmInstalacaoPrimeiraVezA
            formularioA.ShowDialog()
        End Using
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim resultado As Boolean = Instalacao.CRIAR_SERVIDOR("Vazio", False)
        ' The Boolean result is shown as True or False.
        MessageBox.Show(resultado)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub

    Private Sub AM0000000000_INSTALACAO_INSTALACAO_INSTALACAO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim caminhoDefault As String = "System32"

        Dim buscarCaminhoDoServidor = caminhoDefault
        Me.textoCaminhoServidorPadrao.Text = buscarCaminhoDoServidor
        DEFINIR_CAMINHO_DO_SERVIDOR(buscarCaminhoDoServidor)
        ' Runs after the server path is set. It passes the result of NOS_ESTAMOS_EM_TESTES, the
        ' fixed user "admin" and the combo box's current text.
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES(), "admin", comboCaminhoWindows.Text)

        Dim username = Me.textoUsername.Text

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click

        Dim Formulario As New FrmMenuFacturacaoVD

        ' The item type is set before ShowDialog, so the form has it from the moment it opens.
        Formulario.rodapeTipoDeItem.text = "P"

        Formulario.ShowDialog()

    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Dim Formulario As New FrmMenuFacturacaoPS
        ' Same as the P button, but with item type S.
        Formulario.rodapeTipoDeItem.text = "S"
        Formulario.ShowDialog()

    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim formularioB As New FrmMenuFacturacaoMEGA
        formularioB.ShowDialog()
    End Sub
End Class
