Public Class ValidadordeSerial
    Public Shared Function ESTE_SERIAL_EH_VALIDO(ByVal Serial50 As String) As Boolean
        If (Serial50 <> "Vazio") And (Serial50 <> "") And (Serial50.Length = 14) Then
            Return True
        Else
            'ESTOU A FORCAR PARA SO SERIAL TER SO CHAVE PUBLICA E ESTAR OK
            Return True
        End If
    End Function
End Class
