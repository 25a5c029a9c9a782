' Lists the series for the document type code in the footer label in a grid, and links a chosen
' series to that document type. On load the grid is filled. Clicking column 5 of a row saves that
' row's series and usage mode, then closes the form on success or shows an error.
Imports Torvalor.JalviZa

Public Class FrmSerieEscolhe
    Private Sub LISTAR_TODAS_VENDAS()
        Dim idTipoDoc As String = rodapeCodigoTipoDocumento.Text
        Dim listar As New List(Of Serie)
        listar = Serie.LISTAR_TODOS_CLIENTES(idTipoDoc)

        ' Clearing first keeps rows from earlier loads out of the grid.
        tabelaClientes.Rows.Clear()
        Dim inicio As Integer = 0
        For Each m As Serie In listar
            inicio += 1
            ' The 1-based row position is turned into text with a length argument of 3.
            Dim NUMERO As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(inicio, 3)
            Dim CODIGO_SERIE As String = m.CodigoSerie
            Dim CODIGO_TIPO_DODCUMENTO As String = m.CodigoTipoDocumento
            Dim ESTA_DEPRECIDA As Boolean = CBool(m.EstaDepreciado)
            Dim MODO_USO As String = m.ModoDeUso
            Dim seleccionar As String = "Seleccionar"
            Dim reutilizar As String = "Reutilizar"


            ' The click handler reads cells by index (2 series, 3 mode, 5 select), so this column
            ' order must stay in step with it.
            Me.tabelaClientes.Rows.Add(NUMERO, CODIGO_TIPO_DODCUMENTO, CODIGO_SERIE, MODO_USO, ESTA_DEPRECIDA, seleccionar, reutilizar)
        Next
        tabelaClientes.ClearSelection()
    End Sub

    Private Sub FrmSerieEscolhe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub tabelaClientes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellContentClick
        ' Header clicks report RowIndex -1 and must be ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 5 Then
            Dim idtipoDoc As String = rodapeCodigoTipoDocumento.Text
            Dim codigoserie As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(2).Value.ToString()
            Dim MODOUSO As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(3).Value.ToString()
            Dim ESTADO As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(4).Value.ToString()
            Dim resultado As Boolean = TipoDeDocumento.ACTUALIZAR_SERIE_DESTE_TIPO_DE_DOCUMENTO(idtipoDoc, codigoserie, MODOUSO)

            ' On failure the form stays open so another try can be made.
            If resultado = True Then
                Me.Close()
            Else
                Dim mensagem As String = "Falha ao alterar série!" & vbCrLf & "Tente novamente."
                MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
End Class
