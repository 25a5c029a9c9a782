''' <summary>
''' Identifiers for the e-invoicing requests.
''' </summary>
Public Class CriptografiaGeral
    ''' <summary>
    ''' A random (version 4) UUID in its lowercase 8-4-4-4-12 form.
    ''' </summary>
    Public Shared Function GERAR_UUID_V4() As String
        Return Guid.NewGuid().ToString()
    End Function
End Class
