' Lists a client's debt entries (KilapiDado) between two dates and lets the user add each one to,
' or remove it from, the receipt whose code is in the footer. LISTAR_TODAS_VENDAS rebuilds the
' grid and asks ReciboEmitidoDetalhe, row by row, whether each document is already in that
' receipt. It then calls PINTAR_TABELA_INSERCAO, which colours the rows and totals the included
' ones. Clicks on the action column and the bulk menu items change the receipt through
' ReciboEmitidoDetalhe, then repaint or relist so the grid matches the stored state.
Imports System.Drawing.Color
Imports Torvalor.Numeros
Imports System.Windows.Forms
Public Class botaoBuscar

    ''' <summary>
    ''' Each of these instances is built with the connection string from Navegacao when the form is
    ''' created.
    ''' </summary>
    Dim rec As New ReciboEmitido(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim fpm As New FormasDePagamentoBD(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim kd As New KilapiDado(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim zzz As New ReciboEmitidoDetalhe(Navegacao.BUSCAR_STRING_DE_CONEXAO)

    ''' <summary>
    ''' Recolours every row from its flag in column 8 and sums column 6 of the flagged rows. For
    ''' example, flagged rows with 1500 and 2500 and an unflagged row with 800 give a total of 4000.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()

        Dim laranja As Integer = 11
        Dim pts As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim totCol As Integer = Me.tabelaPRODUTOS.Rows.Count
        Dim rowIndex As Integer
        Dim total As Double = 0.0
        For rowIndex = 0 To totCol - 1

            Dim cor As Color = Color.Black
            ' The first cell's current background is read here and copied to columns 0 to 7 below,
            ' so that colour spreads across the visible row.
            Dim corquaquer As Color = Me.tabelaPRODUTOS.Rows(rowIndex).Cells(0).Style.BackColor

            Dim existeEsteItemNoRecibo As Boolean = Me.tabelaPRODUTOS.Rows(rowIndex).Cells(8).Value

            If existeEsteItemNoRecibo Then
                cor = Color.Green
                total = total + Me.tabelaPRODUTOS.Rows(rowIndex).Cells(6).Value
            Else
                cor = Color.Red
            End If

            ' Only columns 0 to 7 are styled; the hidden flag, document id and name columns (8 to
            ' 10) keep their own style.
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(0).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(1).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(2).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(3).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(4).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(5).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(6).Style.ForeColor = cor
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(7).Style.ForeColor = cor

            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(0).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(1).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(2).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(3).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(4).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(5).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(6).Style.BackColor = corquaquer
            Me.tabelaPRODUTOS.Rows(rowIndex).Cells(7).Style.BackColor = corquaquer
        Next
        Dim totalFormatado As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(total, True, "AOA", 4)

        Me.legendaTotal.Text = totalFormatado
    End Sub

    ''' <summary>
    ''' The filter comes entirely from the form: both date pickers and the client and receipt codes
    ''' in the footer. Call this after the dates are set.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS()

        Dim DataInicial As DateTime = Me.textoData1.Value
        Dim DataFinal As DateTime = Me.textoData2.Value

        Dim codigoCliente As String = Me.rodapeCodigoCliente.Text
        Dim codigoRecibo As String = Me.rodapeCodigoRecibo.Text

        Dim lis As New List(Of KilapiDado)
        lis = KilapiDado.LISTAR_KILAPI_DESTE_CLIENTE(codigoCliente, DataInicial, DataFinal)

        ' The grid is cleared before the loop, so a failure inside it leaves only the rows added
        ' so far.
        Me.tabelaPRODUTOS.Rows.Clear()

        Dim ordem As Integer = 0


        For Each item As KilapiDado In lis
            ordem = ordem + 1
            ' The running counter becomes the order text in column 0, using the shared helper with
            ' a length of 3.
            Dim ord As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ordem, 3)
            Dim codigoKilapi As String = item.CodigoKilapi

            Dim VendaOuPS As String = item.IdVendaOuPS
            Dim idDocumentoAGT As String = item.IdDocumentoAGT

            Dim otName As String = item.NomeCliente
            Dim dataRegisto As Date = item.DataRegisto
            Dim ValorKilapi As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(item.ValorKilapi, False, "AOA", 4)
            Dim ValorResidual As String = item.ValorResidual
            Dim ValorJaPago As String = item.ValorJaPago

            Dim codigoCliente2 As String = item.CodigoCliente
            Dim NomeCliente As String = item.NomeCliente
            ' One lookup per row decides the flag. A document already in this receipt gets icon 0;
            ' any other gets icon 1.
            Dim EstaEsteRecibo As Boolean = ReciboEmitidoDetalhe.ESTA_FACTURA_JA_ESTA_NESTE_RECIBO(VendaOuPS, codigoRecibo)
            Dim iconeIndex As Integer = 0
            If EstaEsteRecibo = False Then
                iconeIndex = 1
            End If
            Dim icone As Image = Me.ImageList1.Images(iconeIndex)
            ' This column order is relied on elsewhere: 1 debt code, 6 residual value, 7 icon, 8
            ' flag, 9 document id.
            Me.tabelaPRODUTOS.Rows.Add(ord, codigoKilapi, idDocumentoAGT, dataRegisto, ValorKilapi, ValorJaPago, ValorResidual, icone, EstaEsteRecibo, VendaOuPS, NomeCliente)
        Next

        ' The menu captions show the row count, so 12 rows give "Seleccionar tudo (12)".
        Dim vooo As Integer = Me.tabelaPRODUTOS.Rows.Count
        Dim seleccionarTudo As String = "Seleccionar tudo (" & vooo & ")"
        Dim excluirTudo As String = "Excluir tudo (" & vooo & ")"

        Me.SeleccionarTudoToolStripMenuItem.Text = seleccionarTudo
        Me.ExcluirTudoToolStripMenuItem.Text = excluirTudo

        Me.tabelaPRODUTOS.ClearSelection()
        ' Painting must follow the fill, because it reads the flags just written into column 8.
        PINTAR_TABELA_INSERCAO()

    End Sub

    Private Sub INICIALIZAR_DATA_DESTE_MES()
        Try
            ' Any exception is swallowed, so the pickers keep their previous values and the
            ' listing still runs.
            Torvalor.JalviZa.Tempo.ESCREVER_DATAS_DESTE_MES(Me.textoData1, Me.textoData2)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The dates are set first because LISTAR_TODAS_VENDAS reads the pickers.
    ''' </summary>
    Private Sub FrmReciboPagamentoBusca_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        INICIALIZAR_DATA_DESTE_MES()


        LISTAR_TODAS_VENDAS()
    End Sub

    ''' <summary>
    ''' Only column 7 acts as a toggle: an unflagged row is added to the receipt and a flagged row
    ''' is removed. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub tabelaPRODUTOS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim buttonColumn As Integer = 7
        If e.ColumnIndex = buttonColumn Then
            Dim indice As Integer = e.RowIndex
            Dim codigo_recibo As String = Me.rodapeCodigoRecibo.Text

            Dim codigo_kilapi As String = Me.tabelaPRODUTOS.Rows(indice).Cells(1).Value.ToString
            Dim codigoCliente As String = Me.tabelaPRODUTOS.Rows(indice).Cells(9).Value.ToString
            Dim estaesteReciboo As Boolean = Me.tabelaPRODUTOS.Rows(indice).Cells(8).Value.ToString

            Dim cor As Color = Color.Black

            If estaesteReciboo = False Then


                Dim insercaoDeste As String = ReciboEmitidoDetalhe.ADICIONAR(codigo_recibo, codigo_kilapi)
                ' Success is judged by the returned text being longer than one character. An empty
                ' or one-character result is treated as failure.
                If insercaoDeste.Length > 1 Then
                    Me.tabelaPRODUTOS.Rows(indice).Cells(8).Value = True
                    Me.tabelaPRODUTOS.Rows(indice).Cells(7).Value = Me.ImageList1.Images(0)
                    ' DoEvents lets the grid redraw the new icon before any message box opens.
                    Application.DoEvents()
                Else
                    Me.tabelaPRODUTOS.Rows(indice).Cells(8).Value = False
                    Me.tabelaPRODUTOS.Rows(indice).Cells(7).Value = Me.ImageList1.Images(1)
                    Application.DoEvents()
                    Dim msg As String = "Não foi possível adicionar esta dívida!"
                    MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If


            Else


                Dim exclusaoDest As Boolean = ReciboEmitidoDetalhe.EXCLUIR(codigo_kilapi, codigoCliente)
                If exclusaoDest = True Then
                    Me.tabelaPRODUTOS.Rows(indice).Cells(8).Value = False
                    Me.tabelaPRODUTOS.Rows(indice).Cells(7).Value = Me.ImageList1.Images(1)
                    Application.DoEvents()

                Else
                    ' On a failed removal the row keeps its flag, so the repaint below still shows
                    ' it as included.
                    Me.tabelaPRODUTOS.Rows(indice).DefaultCellStyle.ForeColor = Color.Green
                    Application.DoEvents()
                    Dim msg As String = "Falha ao excluir este item!"
                    MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If


            End If

        Else
            ' A click outside column 7 only shows this hint. The repaint below still runs.
            MessageBox.Show("Por favor, clique no botão de ação!")

        End If

        ' This runs after every click, so the total label tracks each change.
        PINTAR_TABELA_INSERCAO()

    End Sub

    Private Sub tabelaPRODUTOS_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellContentClick

    End Sub


    ''' <summary>
    ''' Each add or remove was already sent to ReciboEmitidoDetalhe on its click, so closing needs
    ''' no further step.
    ''' </summary>
    Private Sub botaoAnular_Click(sender As Object, e As EventArgs) Handles botaoAnular.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Behaves exactly like the cancel button.
    ''' </summary>
    Private Sub botaoConfirmarSo_Click(sender As Object, e As EventArgs) Handles botaoConfirmarSo.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the receipt first and then adds every debt of the footer client, so nothing is left
    ''' from earlier picks. Relisting then refreshes the flags and icons.
    ''' </summary>
    Private Sub SeleccionarTudoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarTudoToolStripMenuItem.Click

        ReciboEmitidoDetalhe.EXCLUIR_TODOS(Me.rodapeCodigoRecibo.Text)
        Dim xxss As Integer = ReciboEmitidoDetalhe.ADICIONAR_TODOS_KILAPI_NESTE_RECIBO(Me.rodapeCodigoCliente.Text, Me.rodapeCodigoRecibo.Text)
        LISTAR_TODAS_VENDAS()
        Exit Sub

    End Sub

    Private Sub ExcluirTudoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirTudoToolStripMenuItem.Click
        ' Removes every line of the receipt, then relists so all rows return unflagged.
        ReciboEmitidoDetalhe.EXCLUIR_TODOS(Me.rodapeCodigoRecibo.Text)

        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub opcaoAdicionarFactura_Click(sender As Object, e As EventArgs) Handles opcaoAdicionarFactura.Click
        ' Re-runs the listing with the current dates, which picks up changes made to the pickers.
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Errors are shown to the user here. Since the listing clears the grid before filling it, a
        ' failure can leave the grid empty or partly filled.
        Try
            LISTAR_TODAS_VENDAS()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
