''' <summary>
''' Cancels a sales document: the save button gathers the connection, user, sale id and cancellation
''' reason from the form's controls and passes them to Venda.ANULAR_VENDA. On success it shows a
''' confirmation and closes the form; on failure it shows an error and leaves the form open.
''' </summary>
Public Class FrmAnulaDOCUMENTO
    '******************************************************************************************'
    ' METODOS
    '******************************************************************************************'
    '******************************************************************************************'
    Private Sub GRAVAR_OS_DADOS()
        ' These values come from the form's footer controls, so they must be filled before saving.
        Dim ConexaoSelectionada As String = Me.rodapeConexao.Text
        Dim textoNoMotivo As String = Me.textoMotivo.Text
        Dim usuario As String = Me.rodapeUsername.Text
        Dim idVenda As String = Me.rodapeIdVenda.Text
        Dim idDocAGT As String = Me.rodaeIdDocAGT.Text
        Dim CodTipoDoc As String = Me.rodapeCodigoTipoDocumento.Text

        ' The typed reason is sent unchanged with the sale id and user.
        Dim anularVenda As Boolean = Venda.ANULAR_VENDA(ConexaoSelectionada, usuario, idVenda, textoNoMotivo)
        If anularVenda Then
            Dim mensagem As String = "O documento foi anulado com sucesso!"
            MessageBox.Show(mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim mensagem As String = "Por favor seleccione um documento!"
            MessageBox.Show(mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    '******************************************************************************************'
    ' EVENTOS CONTROLOS
    '******************************************************************************************'
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closes without cancelling anything.
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call GRAVAR_OS_DADOS()
    End Sub

End Class
