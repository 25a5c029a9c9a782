Namespace Global.Torvalor.ACCESS
    ''' <summary>
    ''' Imports into the database of rodapeStringDeConexaoRemotaAccess the products and services
    ''' that another company exported (ProdutoTransferencia): the file is shown first, then the
    ''' items whose name is new are added.
    ''' </summary>
    Public Class FrmProdutoIMPORTAR

        Private Itens As New List(Of Dictionary(Of String, Object))

        Private Sub botaoEscolher_Click(sender As Object, e As EventArgs) Handles botaoEscolher.Click
            Dim Dialogo As New OpenFileDialog With {.Filter = "Produtos (*.json)|*.json"}
            If Dialogo.ShowDialog() <> DialogResult.OK Then Exit Sub
            Try
                Itens = ProdutoTransferencia.LER_FICHEIRO(Dialogo.FileName)
            Catch ex As Exception
                MessageBox.Show("O ficheiro não é uma lista de produtos!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            legendaFicheiro.Text = Dialogo.FileName
            tabelaProdutos.Rows.Clear()
            Dim Contador As Integer = 0
            For Each Item In Itens
                Contador += 1
                tabelaProdutos.Rows.Add(Contador, Item("Designacao"), Item("PrecoDeVenda"), Item("EhServico"))
            Next
        End Sub

        Private Sub botaoImportar_Click(sender As Object, e As EventArgs) Handles botaoImportar.Click
            If Itens.Count = 0 Then
                MessageBox.Show("Por favor escolha o ficheiro dos produtos!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim Importados As Integer = ProdutoTransferencia.IMPORTAR(rodapeStringDeConexaoRemotaAccess.Text, Itens)
            MessageBox.Show(Importados & " de " & Itens.Count & " itens foram importados.", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End Sub
    End Class
End Namespace

''' <summary>
''' The import of the entities console: Torvalor.ACCESS.FrmProdutoIMPORTAR.
''' </summary>
Public Class FrmProdutoIMPORTAR27
    Inherits Torvalor.ACCESS.FrmProdutoIMPORTAR
End Class
