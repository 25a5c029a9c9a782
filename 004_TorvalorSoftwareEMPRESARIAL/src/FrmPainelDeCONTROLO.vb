''' <summary>
''' Replaces the central panel's contents with a fresh start panel when the form loads and when the
''' start button is clicked.
''' </summary>
Public Class FrmPainelDeCONTROLO
    Private Sub IR_PARA_INICIO_DE_FACTURACAO()
        Dim antigos(Me.panelSalaCentral.Controls.Count - 1) As Control
        ' Snapshots the children before Clear so they can still be disposed afterwards.
        Me.panelSalaCentral.Controls.CopyTo(antigos, 0)
        Me.panelSalaCentral.Controls.Clear()
        For Each antigo As Control In antigos
            ' Only earlier start panels are disposed; other removed controls are left undisposed.
            If TypeOf antigo Is FzPainelControloInicio Then antigo.Dispose()
        Next
        Dim painelInicio As New FzPainelControloInicio
        ' The new panel shows the form's connection footer text.
        painelInicio.rodapeConexao.Text = Me.rodapeConexao.Text
        painelInicio.Dock = DockStyle.Fill
        Me.panelSalaCentral.Controls.Add(painelInicio)
    End Sub

    Private Sub FrmPainelDeCONTROLO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IR_PARA_INICIO_DE_FACTURACAO()
    End Sub

    Private Sub botaoInicio_Click(sender As Object, e As EventArgs) Handles botaoInicio.Click
        IR_PARA_INICIO_DE_FACTURACAO()
    End Sub
End Class
