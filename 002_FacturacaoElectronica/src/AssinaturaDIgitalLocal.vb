' Signs and checks UTF-8 text with RSA keys supplied as .NET XML key strings, and encrypts or
' decrypts short text with them. Signing hashes the text with SHA-1 or SHA-256, signs that hash
' with the private key and returns the signature as Base64. Verifying takes the original text,
' that Base64 string and the public key XML, then recomputes the check. Each call builds its own
' provider from the XML, so calls share no state and can run in any order. A private key is always
' needed to sign or decrypt, and the matching public key to verify or encrypt.
Imports System.Security.Cryptography
Imports System.Text

Public Class AssinaturaDIgitalLocal

#Region "ASSINATURA Repositório de sugestões no GITHUB CSHARP"
    ''' <summary>
    ''' Signs a fixed sample text with the private key, then checks it with the public key, so it
    ''' returns True only when the two XML strings belong to the same key pair.
    ''' </summary>
    Public Shared Function VERIFICAR_PARIDADE_DAS_CHAVESexpo(ChavePrivadaXML50 As String, ChavePublicaXML50 As String) As Boolean
        Dim retornar As Boolean = False
        Dim TextoOriginal As String = "Texto de exemplo"

        Dim rsaPrivada As New RSACryptoServiceProvider(1024) ' <= PRIVADA
        rsaPrivada.FromXmlString(ChavePrivadaXML50)

        Dim sha As New SHA1Managed()
        Dim data() As Byte = sha.ComputeHash(Encoding.UTF8.GetBytes(TextoOriginal))

        Dim assinatura() As Byte = rsaPrivada.SignHash(data, CryptoConfig.MapNameToOID("SHA1"))

        ' FromXmlString replaces the key already loaded in this object, so verification uses only
        ' the public key and the 1024 passed to the constructor is not used.
        rsaPrivada.FromXmlString(ChavePublicaXML50) ' <= PÚBLICA

        Dim verificacao As Boolean = rsaPrivada.VerifyHash(data, CryptoConfig.MapNameToOID("SHA1"), assinatura)

        If verificacao Then
            retornar = True
        Else
            retornar = False
        End If

        rsaPrivada.Dispose()
        Return retornar
    End Function

    ''' <summary>
    ''' SignHash pads with PKCS#1 v1.5, so the signature is as long as the key modulus: a 2048-bit
    ''' key gives 256 bytes, which is 344 Base64 characters.
    ''' </summary>
    Public Shared Function ASSINAT_ESTE_TEXTO11expo(ChavePrivada50 As String, Texto_a_encriptar50 As String) As String
        Dim RSA As New RSACryptoServiceProvider()

        RSA.FromXmlString(ChavePrivada50)   '------ MUITO IMPORTANTE ESTA LINHA -------

        ' Hash the data  
        Dim sha1 As New SHA1CryptoServiceProvider()
        Dim td() As Byte = System.Text.Encoding.UTF8.GetBytes(Texto_a_encriptar50)
        Dim rgbHash() As Byte = sha1.ComputeHash(td)

        Dim rgbSignature() As Byte = RSA.SignHash(rgbHash, CryptoConfig.MapNameToOID("SHA1"))

        Return Convert.ToBase64String(rgbSignature)

    End Function
    ''' <summary>
    ''' VerifyData computes the SHA-1 hash itself, so this accepts signatures produced by
    ''' ASSINAT_ESTE_TEXTO11expo; text that is not valid Base64 makes FromBase64String throw instead
    ''' of returning False.
    ''' </summary>
    Public Shared Function VERIFICAR_ASSINATURA(TextoOriginal50 As String, TextoAssinado50 As String, ChavePublicaXML50 As String) As Boolean
        Dim Key As New RSACryptoServiceProvider()
        Key.FromXmlString(ChavePublicaXML50)

        Dim assinaturaBytes() As Byte = Convert.FromBase64String(TextoAssinado50)
        Dim dadosOriginais() As Byte = System.Text.Encoding.UTF8.GetBytes(TextoOriginal50)

        Dim verificacao As Boolean = Key.VerifyData(dadosOriginais, "sha1", assinaturaBytes)
        Return verificacao

    End Function

    Public Shared Function ASSINAT_ESTE_TEXTO_SHA_256_expo(ChavePrivada50 As String, Texto_a_encriptar50 As String) As String

        ' -------------------------------------
        ' PARA GERAR AS CHAVES USAR ESTE LINK
        ' https://www.devglan.com/online-tools/rsa-encryption-decryption
        ' -------------------------------------

        Dim RSA As New RSACryptoServiceProvider()

        RSA.FromXmlString(ChavePrivada50)   '------ MUITO IMPORTANTE ESTA LINHA -------

        ' Hash the data  
        Dim sha256 As New SHA256CryptoServiceProvider()
        Dim td() As Byte = System.Text.Encoding.UTF8.GetBytes(Texto_a_encriptar50)
        Dim rgbHash() As Byte = sha256.ComputeHash(td)

        ' Ass. digital SHA2
        Dim rgbSignature() As Byte = RSA.SignHash(rgbHash, CryptoConfig.MapNameToOID("SHA256"))

        Return Convert.ToBase64String(rgbSignature)

    End Function

    ''' <summary>
    ''' Counterpart of ASSINAT_ESTE_TEXTO_SHA_256_expo: it rebuilds the same SHA-256 hash of the
    ''' UTF-8 text, and any change to the text or the key gives False.
    ''' </summary>
    Public Shared Function VERIFICAR_ASSINATURA_SHA_256expo(TextoOriginal50 As String, TextoAssinado50 As String, ChavePublicaXML50 As String) As Boolean
        Dim Key As New RSACryptoServiceProvider()
        Key.FromXmlString(ChavePublicaXML50)

        Dim sha256 As New SHA256CryptoServiceProvider()
        Dim td() As Byte = System.Text.Encoding.UTF8.GetBytes(TextoOriginal50)
        Dim rgbHash() As Byte = sha256.ComputeHash(td)

        Dim rgbSignature() As Byte = Convert.FromBase64String(TextoAssinado50)

        If Key.VerifyHash(rgbHash, CryptoConfig.MapNameToOID("SHA256"), rgbSignature) Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "ENCRIPTAR E DESENCRIPTAR USANDO CHAVES"

    Public Shared Function ENCRIPTAR_COM_CHAVE_PUBLICA(Texto50 As String, ChavePublicaXML50 As String) As String
        Using rsa = New RSACryptoServiceProvider()
            rsa.FromXmlString(ChavePublicaXML50)

            'encrypting returns a byte array
            Dim bytesToEncrypt() As Byte = System.Text.Encoding.UTF8.GetBytes(Texto50)
            ' False selects PKCS#1 v1.5 padding, which limits the plaintext to the modulus size
            ' minus 11 bytes: 117 UTF-8 bytes for a 1024-bit key. Longer text throws.
            Dim encryptedData() As Byte = rsa.Encrypt(bytesToEncrypt, False)
            Return Convert.ToBase64String(encryptedData)
        End Using
    End Function

    Public Shared Function DESENCRIPTAR_COM_CHAVE_PRIVADA(TextoCriptografado As String, ChavePrivadaXML As String) As String
        Using rsa = New RSACryptoServiceProvider()
            rsa.FromXmlString(ChavePrivadaXML)

            'decrypting returns a byte array
            Dim bytesToDecrypt() As Byte = Convert.FromBase64String(TextoCriptografado)
            ' Decrypt must use the same padding flag as ENCRIPTAR_COM_CHAVE_PUBLICA, and the key
            ' XML must hold the private parameters, or it throws.
            Dim decryptedData() As Byte = rsa.Decrypt(bytesToDecrypt, False)
            Return System.Text.Encoding.UTF8.GetString(decryptedData)
        End Using

    End Function   '----  FIM DA FUNÇÃO DESENCRIPTAR_COM_CHAVE_PRIVADA TEXTO



#End Region
End Class
