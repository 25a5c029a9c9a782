<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdutoIMPORTAR27
    Inherits Torvalor.ACCESS.FrmProdutoIMPORTAR

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "FrmProdutoIMPORTAR27"
        Me.Text = "JALNEVAN/Importar produtos"
        Me.ResumeLayout(False)

    End Sub
End Class
