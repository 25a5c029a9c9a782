Imports System.IO

''' <summary>
''' Writes the letter of intent of a client (CartaDeIntencaoDaqui) as a PDF in the company's
''' data folder and opens it.
''' </summary>
Public Class FrmCartaDeIntencao

    Private Sub FrmCartaDeIntencao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each Nome In ClienteDaqui.LISTAR_NOMES(BUSCAR_STRING_DE_CONEXAO())
            comboCliente.Items.Add(Nome)
        Next
    End Sub

    Private Sub botaoGerar_Click(sender As Object, e As EventArgs) Handles botaoGerar.Click
        If comboCliente.Text = "" Then
            MessageBox.Show("Por favor seleccione o cliente!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim CodigoCliente As String = ClienteDaqui.BUSCAR_CODIGO_DO_CLIENTE_POR_NOME(comboCliente.Text)
        Dim Pasta As String = Path.Combine(PastaDeDados80, "Documentos")
        Directory.CreateDirectory(Pasta)
        Dim Caminho As String = Path.Combine(Pasta, "CartaDeIntencao_" & CodigoCliente & ".pdf")
        CartaDeIntencaoDaqui.GERAL_CARTA_DE_INTENCAO1(BUSCAR_STRING_DE_CONEXAO(), CodigoCliente, Caminho, UsernameLogado)
        legendaFicheiro.Text = Caminho
        Try
            Process.Start(Caminho)
        Catch ex As Exception
            ' Without a PDF viewer the path stays shown on the form.
        End Try
    End Sub

    Private Sub botaoFechar_Click(sender As Object, e As EventArgs) Handles botaoFechar.Click
        Me.Close()
    End Sub
End Class
