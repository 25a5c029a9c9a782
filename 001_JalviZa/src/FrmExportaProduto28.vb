''' <summary>
''' Exports the products and services for another company (ProdutoTransferencia) and shows where
''' the file went.
''' </summary>
Public Class FrmExportaProduto28

    Private Sub botaoExportar_Click(sender As Object, e As EventArgs) Handles botaoExportar.Click
        legendaFicheiro.Text = Torvalor.ACCESS.ProdutoTransferencia.LISTAR_TODOS_SERVICOS_E_GERAR_JSON(BUSCAR_STRING_DE_CONEXAO())
    End Sub

    Private Sub botaoFechar_Click(sender As Object, e As EventArgs) Handles botaoFechar.Click
        Me.Close()
    End Sub
End Class
