''' <summary>
''' Declares one public routine whose body is empty, so calling it does nothing.
''' </summary>
Module ModuloDiagnosticoFE
    Public Sub VERIFICAR_ASSINATURA_DO_DOCUMENTO()


    End Sub
End Module
