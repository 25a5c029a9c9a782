''' <summary>
''' On load, replaces whatever contentorSala holds with one new FzContasBancarias control docked to
''' fill it.
''' </summary>
Public Class FrmContaBancarias
    Private Sub IR_PARA_DADOS_BANCARIOS()
        ' Clearing first means a repeated call leaves one instance, not several.
        Me.contentorSala.Controls.Clear()
        Dim _cli As New FzContasBancarias
        _cli.Dock = DockStyle.Fill
        Me.contentorSala.Controls.Add(_cli)
    End Sub
    Private Sub FrmContaBancarias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IR_PARA_DADOS_BANCARIOS()
    End Sub
End Class
