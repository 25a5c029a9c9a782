''' <summary>
''' Base class of ConstantesDB, which adds nothing to it.
''' </summary>
Public Class ConstantesFiltros
End Class
