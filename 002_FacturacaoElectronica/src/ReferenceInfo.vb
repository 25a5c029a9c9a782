''' <summary>
''' The reference block of a credit-note line (LinhaDoDocumentoFE.referenceInfo).
''' </summary>
Public Class ReferenceInfo
End Class
