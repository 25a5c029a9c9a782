<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFornecedor
    Inherits FrmCliente

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "FrmFornecedor"
        Me.Text = "JALNEVAN/Fornecedor"
        Me.ResumeLayout(False)

    End Sub
End Class
