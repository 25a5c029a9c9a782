' Annuls a sales document. The click handler reads the connection string, reason, logged user,
' sale id and document id from the form's text boxes and passes them to Venda.ANULAR. A True
' result confirms and closes the form, while False shows an error and leaves the form open for
' another try.
Imports System.Data.OleDb

Public Class FrmAnularDOCUMENTO

    Private Sub GRAVAR_OS_DADOS()

        ' These values are read from footer text boxes, so whoever opens the form must fill them
        ' before the button is clicked.
        Dim Liga As String = rodapeConexao.Text
        Dim Motivo As String = textoMotivo.Text
        Dim UsernameLOGADO As String = rodapeUsername.Text
        Dim IdVenda As String = rodapeIdVenda.Text
        Dim IdDocAGT As String = rodaeIdDocAGT.Text
        Dim TipoDoc As String = rodapeCodigoTipoDocumento.Text

        Dim VerificarRegisto As Boolean = Venda.ANULAR(Liga, UsernameLOGADO, IdVenda, IdDocAGT, Motivo)
        If VerificarRegisto = True Then
            Dim Msg As String = "O documento foi anulado com sucesso!"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Information
            MessageBox.Show(Msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, Icon)
            Me.Close()
        Else
            Dim Msg As String = "Por favor seleccione um documento!"
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error
            MessageBox.Show(Msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, Icon)
        End If
    End Sub

    Private Sub FrmAnularDOCUMENTO_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub botaoCorrigir_Click(sender As System.Object, e As System.EventArgs) Handles botaoCorrigir.Click
        GRAVAR_OS_DADOS()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
