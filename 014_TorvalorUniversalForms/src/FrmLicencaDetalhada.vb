''' <summary>
''' Windows Forms form whose Button1 click handler hands off to the private BUSCAR_E_ESCREVER
''' routine, while a separate handler runs on form Load.
''' </summary>
Public Class FrmLicencaDetalhada

    Private Sub BUSCAR_E_ESCREVER()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        BUSCAR_E_ESCREVER()
    End Sub


    Private Sub FrmLicencaDetalhada_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
