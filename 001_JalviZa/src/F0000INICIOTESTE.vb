''' <summary>
''' Test start form whose buttons open the administrator, user and licence menus as modal dialogs or
''' quit the application.
''' </summary>
Public Class F0000InicioTESTE

    Private Sub CONTINUAR()

    End Sub

    Private Sub F0000InicioTESTE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TESTE As Boolean = True

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Button4 opens FrmMenuAdministrador and Button7 opens FrmMenuAdministrador2, each built
        ' new per click and blocking this form until closed.
        Dim FRM As New FrmMenuAdministrador
        FRM.ShowDialog()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim FRM As New FrmMenuAdministrador2
        FRM.ShowDialog()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim FRM As New FrmMenuUtilizadores
        FRM.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Leaving means the licence cannot be activated, so quitting first asks for Yes/No
        ' confirmation.
        Dim Mensagem_de_confirmacao As String = "Se sair, não poderá activa a licença." & vbNewLine & vbNewLine & "Tem certeza de deseja cancelar?"

        If MessageBox.Show(Mensagem_de_confirmacao, "Confirmação de reinício!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' Only a Yes answer ends the application; No leaves the form open unchanged.
            Application.Exit()

        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim FRM As New FrmMenuLicenca
        FRM.ShowDialog()
    End Sub
End Class
