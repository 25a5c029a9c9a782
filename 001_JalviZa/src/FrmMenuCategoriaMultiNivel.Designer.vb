<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuCategoriaMultiNivel
    Inherits Torvalor.UniversalForms.MenuTodaCategoriaN3

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "FrmMenuCategoriaMultiNivel"
        Me.Text = "JALNEVAN/Categorias de produtos"
        Me.ResumeLayout(False)

    End Sub
End Class
