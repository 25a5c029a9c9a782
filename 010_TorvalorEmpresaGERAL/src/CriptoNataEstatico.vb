Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Triple DES wrapper whose key and IV come from the constructor, derived from one fixed text, so
''' every instance produces the same key and IV and a text encrypted by one instance can be
''' decrypted by another.
''' </summary>
Public NotInheritable Class CriptoNataEstatico
    Dim ProverDeSeguranca As New TripleDESCryptoServiceProvider
    Sub New()
        ' KeySize is in bits, so dividing by 8 gives bytes: with the default 192-bit key this asks
        ' for 24 bytes, more than the 20-byte SHA-1 digest, so the last 4 are zeros.
        ProverDeSeguranca.Key = TruncateHash(ProverDeSeguranca.KeySize \ 8)
        ' The 64-bit block size gives an 8-byte IV, which is the first 8 bytes of the same digest.
        ProverDeSeguranca.IV = TruncateHash(ProverDeSeguranca.BlockSize \ 8)
    End Sub
    ''' <summary>
    ''' Hashes the fixed text with SHA-1 and resizes the digest to Tamanho50 bytes, keeping the
    ''' leading bytes and appending zeros when more than 20 are asked for.
    ''' </summary>
    Private Function TruncateHash(ByVal Tamanho50 As Integer) As Byte()
        Dim TextoSecreto50 As String = "catuhula"
        '-------------------------------------------------
        Dim SHA1 As New SHA1CryptoServiceProvider
        ' Conversão à Hash do texto code
        Dim textoSecretoConvertidoParaBytes() As Byte = Encoding.Unicode.GetBytes(TextoSecreto50)
        Dim DadosConvertidosParaHash() As Byte = SHA1.ComputeHash(textoSecretoConvertidoParaBytes)

        ReDim Preserve DadosConvertidosParaHash(Tamanho50 - 1)
        Return DadosConvertidosParaHash
    End Function

    ''' <summary>
    ''' Encrypts the UTF-16 bytes of the text and returns them as Base64, the form DESENCRIPTAR
    ''' expects.
    ''' </summary>
    Public Function EXCRIPTAR_TEXTO(ByVal TextoParaCriptografar50 As String) As String
        Dim DadosConvertidosEmBytes() As Byte = Encoding.Unicode.GetBytes(TextoParaCriptografar50)
        Dim MemoryStream As New MemoryStream
        Dim CriptoStream As New CryptoStream(MemoryStream, ProverDeSeguranca.CreateEncryptor, CryptoStreamMode.Write)
        CriptoStream.Write(DadosConvertidosEmBytes, 0, DadosConvertidosEmBytes.Length)
        ' Writes the padded final block; without it the MemoryStream lacks the last bytes, and
        ' even empty input yields one block.
        CriptoStream.FlushFinalBlock()
        Return Convert.ToBase64String(MemoryStream.ToArray)
    End Function
    Public Function DESENCRIPTAR(ByVal Texto_Encriptado50 As String) As String
        ' Input that is not Base64 throws here; Base64 not made with this key usually fails at
        ' FlushFinalBlock.
        Dim DadosConvertidosEmBytes() As Byte = Convert.FromBase64String(Texto_Encriptado50)
        Dim MemoryStream As New MemoryStream
        Dim CriptoStream As New CryptoStream(MemoryStream, ProverDeSeguranca.CreateDecryptor, CryptoStreamMode.Write)
        CriptoStream.Write(DadosConvertidosEmBytes, 0, DadosConvertidosEmBytes.Length)
        CriptoStream.FlushFinalBlock()
        ' Decodes as UTF-16 to match the encoding used when encrypting.
        Return Encoding.Unicode.GetString(MemoryStream.ToArray)
    End Function
End Class
