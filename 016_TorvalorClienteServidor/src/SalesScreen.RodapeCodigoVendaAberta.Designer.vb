Partial Class SalesScreen
    Inherits System.Windows.Forms.Form

    Public WithEvents rodapeCodigoVendaAberta As System.Windows.Forms.ToolStripStatusLabel
End Class
