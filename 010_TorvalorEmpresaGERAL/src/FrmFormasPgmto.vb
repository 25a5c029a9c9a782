' Lists the payment methods in a grid and lets the user switch one on or off, make one the
' default, or set its discount rate. Grid columns are read by index: 1 holds the code used as
' identifier, 4 the default flag, 5 the in-use flag and 6 the formatted rate. Every action builds
' a FormasDePagamentoBD from the footer's connection text, acts on the first selected row, and on
' success rebuilds the grid through CARREGAR_TODAS_FORMAS, which also repaints the rows.
Imports Torvalor.JalviZa
Public Class FrmFormasPgmto
    ''' <summary>
    ''' Colours the first five cells of each row from its two flags. A method in use and default is
    ''' blue, in use but not default is green, and not in use is red whatever its default flag says.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim estiloDeCelula As New DataGridViewCellStyle
        Dim quantAcessos As Integer = Tabela.Rows.Count
        For posicao As Integer = 0 To quantAcessos - 1
            Dim coluna1 As Integer = 4
            Dim coluna2 As Integer = 5
            Dim corCelula As Color = Color.Black

            ' Flags are uppercased before comparing, so "sim" and "Sim" match too. Any other
            ' value, including an empty cell, counts as no.
            Dim sim As String = UCase(Tabela.Rows(posicao).Cells(coluna1).Value)
            Dim sim2 As String = UCase(Tabela.Rows(posicao).Cells(coluna2).Value)

            If sim2 = "SIM" Then
                If sim = "SIM" Then
                    corCelula = Color.Blue
                Else
                    corCelula = Color.Green
                End If
            Else
                corCelula = Color.Red
            End If

            Tabela.Rows(posicao).Cells(0).Style.ForeColor = corCelula
            Tabela.Rows(posicao).Cells(1).Style.ForeColor = corCelula
            Tabela.Rows(posicao).Cells(2).Style.ForeColor = corCelula
            Tabela.Rows(posicao).Cells(3).Style.ForeColor = corCelula
            Tabela.Rows(posicao).Cells(4).Style.ForeColor = corCelula
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch, clearing the old rows first so a reload never duplicates
    ''' them.
    ''' </summary>
    Private Sub CARREGAR_TODAS_FORMAS()

        Dim Formas As New FormasDePagamentoBD(rodapeConexao.Text)
        Dim todas As New List(Of FormasDePagamentoBD)
        todas = Formas.LISTAR_TODAS_FORMAS(False)

        Dim icone As Integer
        Dim taxa As String

        Tabela.Rows.Clear()

        For Each item In todas
            ' Icon 0 is the default image; only methods flagged as default get icon 1.
            icone = 0

            If UCase(item.EhPadraoPortugues) = "SIM" Then
                icone = 1
            End If

            taxa = Converter.COLOCAR_NO_FORMATO_CLIENTE(item.TaxaDesconto, False, "AOA", 4)

            Tabela.Rows.Add(item.Numeracao,
                            item.CodigoAGT,
                            item.Designacao,
                            Imagensadrao.Images(icone),
                            item.EhPadraoPortugues,
                            item.EmUsoPortugues, taxa)
        Next
        ' Colours are set as per-cell styles, so painting must happen after the rows are added.
        PINTAR_TABELA_INSERCAO()
        ' Leaves no row selected after a reload, so the action buttons do nothing until the user
        ' clicks a row again.
        Tabela.ClearSelection()
    End Sub

    Private Sub FrmFormasPgmto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TODAS_FORMAS()
    End Sub

    ''' <summary>
    ''' Sets the toggle button to offer the opposite of the row's current state, for example a row
    ''' in use shows "Desactivar".
    ''' </summary>
    Private Sub Tabela_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellClick
        'Esta é a coluna que mostra Activar ou Desactivar
        If Tabela.SelectedRows.Count = 1 Then
            Dim activarOUDesactivar As String = UCase(Tabela.SelectedRows(0).Cells(5).Value)


            If activarOUDesactivar = "SIM" Then
                botaoMudar.Image = ImagensParaBotao.Images(1)
                botaoMudar.Text = "Desactivar"
            Else
                botaoMudar.Image = ImagensParaBotao.Images(0)
                botaoMudar.Text = "Activar"
            End If
        End If
    End Sub

    Private Sub botaoMudar_Click(sender As Object, e As EventArgs) Handles botaoMudar.Click
        If Tabela.SelectedRows.Count = 0 Then Exit Sub
        Dim Formas As New FormasDePagamentoBD(rodapeConexao.Text)
        Dim identificacao As String = Tabela.SelectedRows(0).Cells(1).Value
        Dim activarOUDesactivar As String = UCase(Tabela.SelectedRows(0).Cells(5).Value)
        ' Only an exact "NÃO" turns the method on. "SIM" or any other value turns it off.
        Dim usar As Boolean = (activarOUDesactivar = "NÃO")
        Dim sucesso = Formas.USAR_ESTA_FORMA(identificacao, usar)
        If sucesso Then
            REM Apresentar mensagem a informar que foi um sucesso.
            Dim msg1 As String = "ACÇÃO BEM SUCEDIDA!"
            MessageBox.Show(msg1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloading refreshes both the flags and the row colours.
            CARREGAR_TODAS_FORMAS()
        Else
            REM apresentar mensagem a informar que houve um erro
            Dim msg As String = "Não foi possível concluir a operação!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Making a method the default first clears the default flag from every method, then sets it on
    ''' the selected one.
    ''' </summary>
    Private Sub botaoPadronizar_Click(sender As Object, e As EventArgs) Handles botaoPadronizar.Click
        If Tabela.SelectedRows.Count = 0 Then Exit Sub
        Dim Formas As New FormasDePagamentoBD(rodapeConexao.Text)
        Dim identificacao As String = Tabela.SelectedRows(0).Cells(1).Value
        Dim activarOUDesactivar As String = Tabela.SelectedRows(0).Cells(5).Value

        REM Confirmar se está activa ou não 
        If UCase(activarOUDesactivar) = "SIM" Then

            REM remover o padrão da padronizada.
            Dim sucessoSupressao = Formas.DESPADRONIZAR_TUDO()
            If sucessoSupressao Then
                REM padronizar esta que se pretende.
                Dim sucessoNovoPadrao = Formas.PADRONIZAR_ESTA_FORMA(identificacao)
                If sucessoNovoPadrao Then
                    REM Apresentar mensagem a informar que foi um sucesso.
                    Dim msg1 As String = "ACÇÃO BEM SUCEDIDA!"
                    MessageBox.Show(msg1, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CARREGAR_TODAS_FORMAS()
                Else
                    REM apresentar mensagem a informar que houve um erro
                    Dim msg As String = "Não foi possível torná-la padrão!"
                    MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                REM apresentar mensagem a informar que houve um erro
                MessageBox.Show("Não foi possível despadronizar tudo!")
            End If
        Else
            REM apresentar a mensagem de que a forma tem de estar activa.
            Dim msg As String = "Para tornar padrão uma forma de pagamento," & vbCrLf &
                                        "ela deve estar activa. Clique no botão <<Activar>>"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub

    ''' <summary>
    ''' Closes the form without saving anything further.
    ''' </summary>
    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Tabela.SelectedRows.Count = 0 Then Exit Sub
        Dim Formas As New FormasDePagamentoBD(rodapeConexao.Text)
        Dim identificacao As String = Tabela.SelectedRows(0).Cells(1).Value
        Dim activarOUDesactivar As String = UCase(Tabela.SelectedRows(0).Cells(5).Value)
        ' The prompt suggests 1. Cancelling returns an empty string, which fails the numeric check
        ' below and shows the "number" message.
        Dim taxa As String = InputBox("Informe a taxa.", "Taxa de desconto/Imposto", "1")
        Dim taxaFinal As Double = 0
        If IsNumeric(taxa) Then
            ' The text is converted to Double implicitly, so the decimal separator follows the
            ' current culture.
            taxaFinal = taxa
            ' The range is inclusive: 0 and 100 are accepted, while 100.5 or -1 show the range
            ' message and nothing is saved.
            If taxaFinal >= 0 And taxaFinal <= 100 Then
                Dim sucesso = Formas.ACTUALIZAR_TAXA_DE_DESCONTO(identificacao, taxaFinal)
                If sucesso Then
                    Dim msg As String = "A taxa de desconto foi actualizada com sucesso!"
                    MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The reload shows the new rate in its column, formatted to the client's
                    ' format.
                    CARREGAR_TODAS_FORMAS()
                Else
                    REM apresentar mensagem a informar que houve um erro
                    Dim msg As String = "Não foi possível concluir a operação!"
                    MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                Dim msg As String = "O Valor deve estar entre 0 e 100%"
                MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Else
            Dim msg As String = "Por favor, informe um número!"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
End Class
