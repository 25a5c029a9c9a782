''' <summary>
''' Lists every document type in a grid with its application series and manual series, and opens
''' dialogs to request or pick a series for one type. Loading the form fills the grid. Clicking
''' column 5 or 6 of a row opens a modal form with that row's type code, then the grid is rebuilt so
''' the changes show.
''' </summary>
Public Class FrmSerieDocsAGT

    Private Sub LISTAR_TODAS_VENDAS()

        Dim ListaVendas = New List(Of TipoDeDocumento)

        ListaVendas = TipoDeDocumento.LISTAR_TODOS_CLIENTES()
        ' Rows are cleared first so each reload replaces the grid instead of appending to it.
        tabelaClientes.Rows.Clear()

        Dim contador As Integer = 0
        For Each linha As TipoDeDocumento In ListaVendas
            contador += 1
            ' The running row number is formatted to a length of 3.
            Dim COD As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)

            Dim codigoo = linha.CodigoTipoDocumento
            Dim nome = linha.Designacao

            Dim CodigoSerieAplicacao = linha.CodigoSerieAplicacao
            Dim serieManual = linha.CodigoSerieManual
            ' A stored "VAZIO" series, in any letter case, is shown as an empty cell.
            If UCase(CodigoSerieAplicacao) = "VAZIO" Then CodigoSerieAplicacao = ""

            Dim solicitarserie = "SOLICITAR"
            ' Types PP, OR, NE and GR label the column 5 button "CRIAR". Every other type labels
            ' it "SOLICITAR". Both labels open the same dialog.
            If codigoo = "PP" Or codigoo = "OR" Or codigoo = "NE" Or codigoo = "GR" Then solicitarserie = "CRIAR"

            Dim CriarSerieDefinitiva = "REUTILIZAR"

            tabelaClientes.Rows.Add(COD, codigoo, nome, CodigoSerieAplicacao, serieManual, solicitarserie, CriarSerieDefinitiva)

        Next
        tabelaClientes.ClearSelection()
    End Sub

    Private Sub FrmSerieDocsAGT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub tabelaClientes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellContentClick
        If e.RowIndex >= 0 Then

            If e.ColumnIndex = 5 Then
                Dim CodTipoDocumento As String = tabelaClientes.Rows(e.RowIndex).Cells(1).Value.ToString
                Dim codigoVenda As String = rodapeCodigovenda.Text

                Dim Form As New SerieSolicitaPROCESSA
                Form.rodapeCodigoTipoDocumento.Text = CodTipoDocumento
                ' ShowDialog blocks until the dialog closes, so the reload below reads data saved
                ' by the dialog.
                Form.ShowDialog()
                LISTAR_TODAS_VENDAS()


            ElseIf e.ColumnIndex = 6 Then
                Dim CodTipoDocumento As String = tabelaClientes.Rows(e.RowIndex).Cells(1).Value.ToString
                Dim codigoVenda As String = rodapeCodigovenda.Text

                Dim Form As New FrmSerieEscolhe
                Form.rodapeCodigoTipoDocumento.Text = CodTipoDocumento
                Form.ShowDialog()
                LISTAR_TODAS_VENDAS()

            End If
        End If

    End Sub
End Class
