Imports Torvalor
Imports Torvalor.Comunicacao
Public Class AM000_LICENCAS

    Private Sub IR_PARA_LISTAR_VENDAS()

        ' Each call builds a fresh menu form.
        Dim FORM As New FrmMenuLicenca
        FORM.ShowDialog()

    End Sub

    ''' <summary>
    ''' Load runs before the form is first shown, so this screen appears only after the modal
    ''' licence menu closes.
    ''' </summary>
    Private Sub AM000_LICENCAS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' DEFINIR QUAL CAMINHO DO SERVIDOR TU QUERES SE LIGAR 
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR("System32")

        ' INICIALIZAR CONEXAO COM A BASE DE DADOS MY SQL 
        Inicializacao.InicializaConexaoMySQL1(True)

        ' IR PARA AS VENDAS
        IR_PARA_LISTAR_VENDAS()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        IR_PARA_LISTAR_VENDAS()
    End Sub
End Class
