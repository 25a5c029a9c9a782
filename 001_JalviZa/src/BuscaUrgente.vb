' Builds a six-character code from uppercase letters and digits with a cryptographic random
' generator. Bytes that would make some characters likelier are discarded.
Imports System.Security.Cryptography

Public Class BuscaUrgente
    Public Shared Function BUSCAR_UM_TEXTO_ALEATORIO_DE_6_DIGITOS_ALFANUMERICOS() As String
        Dim TamanhoDaChave As Integer = 6
        Dim CaracteresDisponiveis As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim final As New System.Text.StringBuilder()
        Dim rnd As RandomNumberGenerator = RandomNumberGenerator.Create()
        Dim UmByte(0) As Byte
        ' With 36 characters, 256 Mod 36 is 4, so Limite is 252. Bytes 252 to 255 are redrawn,
        ' leaving each character exactly 7 of the 252 accepted values.
        Dim Limite As Integer = 256 - (256 Mod CaracteresDisponiveis.Length)

        For i As Integer = 1 To TamanhoDaChave
            Do
                rnd.GetBytes(UmByte)
            Loop While UmByte(0) >= Limite
            Dim randomIndex As Integer = UmByte(0) Mod CaracteresDisponiveis.Length
            final.Append(CaracteresDisponiveis(randomIndex))
        Next

        Return final.ToString()
    End Function

End Class
