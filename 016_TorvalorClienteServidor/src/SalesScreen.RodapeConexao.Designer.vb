Partial Class SalesScreen
    Inherits System.Windows.Forms.Form

    Public WithEvents rodapeConexao As ToolStripStatusLabel
End Class
