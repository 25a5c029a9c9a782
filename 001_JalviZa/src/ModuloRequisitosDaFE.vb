''' <summary>
''' Module exposing VERIFICAR_REQUISITOS, a procedure whose body runs no statements.
''' </summary>
Module ModuloRequisitosDaFE
    Sub VERIFICAR_REQUISITOS()

    End Sub


End Module
