''' <summary>
''' Declares a public class that defines no members or behavior.
''' </summary>
Public Class FrmMenuAGT

End Class
