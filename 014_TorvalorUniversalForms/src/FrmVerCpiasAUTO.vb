''' <summary>
''' Declares a class that has no members of its own.
''' </summary>
Public Class FrmVerCpiasAUTO

End Class
