''' <summary>
''' Handles the form's Load event by calling a private, parameterless loading routine.
''' </summary>
Public Class FrtProdutosListaAAM01

    Private Sub CARREGAR_FACUTA_DE_VENDAS()
    End Sub

    Private Sub FrtProdutosListaAAM01_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CARREGAR_FACUTA_DE_VENDAS()
    End Sub
End Class
