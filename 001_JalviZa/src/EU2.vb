' Declares one shared, writable module-level string property whose initial value is "Sr".
Imports System.Deployment.Application
Imports System.IO.Compression
Module EU2
    Public Property Adjectivo As String = "Sr"

End Module
