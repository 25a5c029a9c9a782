' Signs, verifies, encrypts and decrypts text with RSA keys that arrive as XML strings. Text
' always becomes UTF-8 bytes, and signatures and ciphertext travel as Base64. The signer hashes
' with SHA1 itself and passes the hash to SignHash, while the verifier hands the raw text to
' VerifyData, which computes the same SHA1 hash internally, so the two pair up. Encryption uses
' the public key and decryption the private key, both with PKCS#1 v1.5 padding.
Imports System.Security.Cryptography
Imports System.Text

Public Class AssinaturaDIgital
    Public Shared Function ASSINAT_ESTE_TEXTO_CHILCAT(Chave_Privada50 As String, Texto50 As String) As String
        Dim VALOR As String
        Return VALOR
    End Function
    Public Shared Function ASSINAT_ESTE_TEXTO11(ChavePrivada50 As String, Texto_a_encriptar50 As String) As String

        'CRIAR UM OBJECTO DE CRIPTOGRAFIA
        Using ProvedorCripto As RSACryptoServiceProvider = New RSACryptoServiceProvider()
        'Meter as chaves no ProdedorCripto
        ProvedorCripto.FromXmlString(ChavePrivada50)

        'Passo1, assinar digitalmente o texto
        Using Sha1 = New SHA1CryptoServiceProvider()
        ' ASCIIEncoding.UTF8 is the shared Encoding.UTF8, so accented characters are encoded as
        ' UTF-8, not ASCII. Verification encodes the same way, so the bytes match.
        Dim BytTexto As Byte() = ASCIIEncoding.UTF8.GetBytes(Texto_a_encriptar50)
        Dim Segredo = Sha1.ComputeHash(BytTexto)
        'Passo 2
        Dim BytAssinado As Byte() = ProvedorCripto.SignHash(Segredo, CryptoConfig.MapNameToOID("SHA1"))
        'Passo 3
        Return Convert.ToBase64String(BytAssinado)
        End Using
        End Using
    End Function
    ''' <summary>
    ''' Returns False when the signature does not match the text. A signature that is not valid
    ''' Base64 throws FormatException at the decode step instead.
    ''' </summary>
    Public Shared Function VERIFICAR_ASSINATURA(TextoOriginal50 As String, TextoAssinado50 As String, ChavePublicaXML50 As String) As Boolean
        Dim provedor = New RSACryptoServiceProvider()
        provedor.FromXmlString(ChavePublicaXML50)

        Dim BytAssinados = Convert.FromBase64String(TextoAssinado50)
        Dim BytOriginais = ASCIIEncoding.UTF8.GetBytes(TextoOriginal50)



        Return provedor.VerifyData(BytOriginais, "sha1", BytAssinados)
    End Function
    Public Shared Function ENCRIPTAR_COM_CHAVE_PUBLICA(ByVal Texto50 As String, ChavePublicaXML50 As String) As String
        Using rsaProvedorCripto = New RSACryptoServiceProvider()
            rsaProvedorCripto.FromXmlString(ChavePublicaXML50)

            Dim BytOriginais = ASCIIEncoding.UTF8.GetBytes(Texto50)
            ' False selects PKCS#1 v1.5 padding, which caps the input at the key size in bytes
            ' minus 11. For example, a 1024-bit key accepts at most 117 bytes of UTF-8 text.
            Dim BytEncriptados = rsaProvedorCripto.Encrypt(BytOriginais, False)
            Dim Resultado As String = Convert.ToBase64String(BytEncriptados)

            Return Resultado
        End Using
    End Function

    Public Shared Function DESENCRIPTAR_COM_CHAVE_PRIVADA(ByVal TextoCriptografado As String, ChavePrivadaXML As String) As String
        Using rsaProvedorCripto = New RSACryptoServiceProvider()
            rsaProvedorCripto.FromXmlString(ChavePrivadaXML)

            Dim BytEncriptados = Convert.FromBase64String(TextoCriptografado)
            ' The padding flag must match the False used in ENCRIPTAR_COM_CHAVE_PUBLICA, or
            ' Decrypt throws CryptographicException.
            Dim BytDecriptados = rsaProvedorCripto.Decrypt(BytEncriptados, False)
            Dim Resultado As String = Encoding.UTF8.GetString(BytDecriptados)


            Return Resultado
        End Using
    End Function

End Class
