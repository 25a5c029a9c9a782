''' <summary>
''' An empty class with no fields or methods.
''' </summary>
Public Class GlobalReciboPagamento


End Class
