<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzMenuFornecedores
    Inherits FzMenuClientes

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "FzMenuFornecedores"
        Me.ResumeLayout(False)

    End Sub
End Class
