''' <summary>
''' The licence registration screen that Frm00SobreRegisto opens: FrmRegistoMAIS, whose Load
''' handler still bears this name, with the two labels that the caller also fills.
''' </summary>
Public Class FrmRegistoDeLicenca
    Inherits FrmRegistoMAIS

    Public WithEvents rodapeSenhaParceiro As New ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexaoDeLicencas As New ToolStripStatusLabel
End Class
