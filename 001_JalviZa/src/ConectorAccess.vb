Public Class ConectorAccess

    Public Shared Function CRIAR_STRING_DE_CONEXAO() As String

    End Function

End Class
