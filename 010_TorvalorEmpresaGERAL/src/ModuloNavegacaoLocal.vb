''' <summary>
''' Holds one application-wide Boolean property, InventarioAberto, which starts as False.
''' </summary>
Module ModuloNavegacaoLocal
    Public Property InventarioAberto() As Boolean = False
End Module
