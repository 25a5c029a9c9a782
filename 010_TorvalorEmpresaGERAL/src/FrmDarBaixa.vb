' Records a stock write-off for one product. Each edit of the quantity copies it to a footer
' label, recomputes the residual stock and shows or hides a warning. The save button re-checks
' everything, asks Estoque to reduce the stock and closes the form. The current stock comes from
' the footer rodapeExistencia, which Load copies into the visible field.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class FrmDarBaixa
    ''' <summary>
    ''' Only toggles the warning label and does not block saving, since GRAVAR runs its own checks.
    ''' </summary>
    Private Sub VALIDAR()
        Dim existencia As Integer = Me.textoExistencia.Text
        Dim QuantidadeSerDescontada As Integer = Me.rodapeQuantidadeDescontada.Text
        Dim QuantidadeResidual As Integer = existencia - QuantidadeSerDescontada

        If existencia < QuantidadeSerDescontada Then
            Me.LEGENDAeRRO.Text = "Não pode descontar mais do que existe!"
            Me.LEGENDAeRRO.Visible = True
        Else
            Me.LEGENDAeRRO.Text = "Correcto!"
            Me.LEGENDAeRRO.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Checks run in order: residual not negative, reason longer than 6 characters, quantity
    ''' numeric and non-negative, and quantity not above stock. Each failure shows its own message
    ''' and saves nothing. Stock 10, quantity 4 and reason "avariado" pass.
    ''' </summary>
    Private Sub GRAVAR()
        Dim OperadorActual As String = Me.rodapeCaminho.Text
        Dim Entidade As String = "P"
        Dim TipoDocumento As String = "FT"
        Dim Regime As Boolean = True
        Dim Utilizador As String = Me.rodapeusername.Text
        Dim ProdutoId As String = Me.rodapeIdProduto.Text
        Dim Motivo As String = Me.textoMotivo.Text
        ' Non-numeric text counts as 0 here instead of throwing.
        Dim QTDDescontada As Integer = If(IsNumeric(Me.rodapeQuantidadeDescontada.Text), CInt(Me.rodapeQuantidadeDescontada.Text), 0)
        ' Residual is the value computed by the quantity TextChanged handler.
        Dim QuantidadeResidual As Integer = If(IsNumeric(Me.legendaQuantidadeResidual.Text), CInt(Me.legendaQuantidadeResidual.Text), 0)

        If QuantidadeResidual >= 0 Then
            If Me.textoMotivo.Text.Length > 6 Then

                If IsNumeric(Me.textoQuantidade.Text) AndAlso CDbl(Me.textoQuantidade.Text) >= 0 AndAlso CDbl(Me.textoQuantidade.Text) <= Integer.MaxValue Then


                    Dim EXISTENCIA_ACTUAL As Integer = Me.rodapeExistencia.Text
                    ' The quantity is reread from the input box rather than from the footer label.
                    Dim QTD_A_SER_DESCONTADA As Integer = Me.textoQuantidade.Text

                    If EXISTENCIA_ACTUAL >= QTD_A_SER_DESCONTADA Then

                        Dim E As New Estoque(Me.rodapeCaminho.Text)
                        ' Entity "P" and document type "FT" are fixed, and the form closes after
                        ' the success message.
                        E.REDUZIR_PRODUTOS_NO_STOCK(OperadorActual, Entidade, TipoDocumento, ProdutoId, QTD_A_SER_DESCONTADA, Utilizador, Motivo, True, Regime)
                        Dim men = "O ESTOQUE FOI ALTERADO!"
                        MessageBox.Show(men, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()


                    Else
                        Dim men = "A quantidade a Baixar deve ser menor" & vbNewLine & "ou igual à quantidade existente!"
                        MessageBox.Show(men, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If


                Else
                    Dim men = "POR FAVOR SELECCIONE UMA QUANTIDADE VÁLIDA!"
                    MessageBox.Show(men, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If
            Else
                Dim ST = "Por favor informe um motivo da anulação"
                MessageBox.Show(ST, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)


            End If
        Else
            Dim ST = "Não deve descontar mais do que existe!"
            MessageBox.Show(ST, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub


  
    Private Sub FrmDarBaixa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' VALIDAR and the TextChanged handler both compute from this visible copy.
        Me.textoExistencia.Text = Me.rodapeExistencia.Text
    End Sub

    Private Sub textoQuantidade_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoQuantidade.KeyPress
        ' Enter moves the cursor on to the reason field.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.textoMotivo.Focus()
        End If
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        GRAVAR()
    End Sub

    Private Sub textoQuantidade_TextChanged(sender As Object, e As EventArgs) Handles textoQuantidade.TextChanged
        ''CALCULAR A QUANTIDADE A SER DESCONTADA
        ' primeiramente obter a existencia actual
        Dim E_ACTUAL As Integer = CDbl(Me.textoExistencia.Text)
        Dim Q_DESCONTADA = 0
        ' Negative values in Integer range pass here; stock 10 and typed -3 give a residual of 13,
        ' which GRAVAR then rejects.
        If IsNumeric(Me.textoQuantidade.Text) AndAlso CDbl(Me.textoQuantidade.Text) >= Integer.MinValue AndAlso CDbl(Me.textoQuantidade.Text) <= Integer.MaxValue Then
            Q_DESCONTADA = Me.textoQuantidade.Text
            Me.rodapeQuantidadeDescontada.Text = Q_DESCONTADA
        Else
            Me.rodapeQuantidadeDescontada.Text = "0"
        End If
        
        ' Stock 10 and typed 12 give -2, so VALIDAR shows the warning and GRAVAR refuses to save.
        Dim q_RESIDUAL = E_ACTUAL - Q_DESCONTADA
        Me.legendaQuantidadeResidual.Text = q_RESIDUAL
        VALIDAR()
    End Sub
End Class
