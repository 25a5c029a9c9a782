Public Class ConectorAccess

    ''' <summary>
    ''' The licence database's MySQL string, the same as Conector's.
    ''' </summary>
    Public Shared Function CRIAR_STRING_DE_CONEXAO() As String
        Return Conector.CRIAR_STRING_DE_CONEXAO()
    End Function

End Class
