Imports System.Data.OleDb
Imports System.IO
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.Crypto.Digests
Imports System.Text
''' <summary>
''' Signs text with SHA256withRSA (RSA PKCS#1 v1.5 over a SHA-256 digest) and checks such
''' signatures. Signing and checking must use the same text encoding.
''' </summary>
Public Class AssinaturaDigitalSHA256_27
    ''' <summary>
    ''' Returns the signature in standard Base64. The signature is as long as the key modulus, so a
    ''' 2048-bit key gives 256 bytes, which is 344 characters ending in "==".
    ''' </summary>
    Public Shared Function ASSINAR_TEXTO_RSA_SHA256_NOVO(ByVal TextoParaAssinar50 As String, ByVal ChavePrivadaPem50 As String) As String

        ' Converte a chave privada de PEM para AsymmetricKeyParameter
        Dim reader As New StringReader(ChavePrivadaPem50)
        Dim pemReader As New PemReader(reader)
        ' An unencrypted "RSA PRIVATE KEY" PEM reads as a key pair, and a "PRIVATE KEY" PEM reads
        ' as the key alone. Any other object makes the cast below throw.
        Dim obj As Object = pemReader.ReadObject()

        Dim privateKeyParam As AsymmetricKeyParameter
        If TypeOf obj Is AsymmetricCipherKeyPair Then
            privateKeyParam = DirectCast(obj, AsymmetricCipherKeyPair).[Private]
        Else
            privateKeyParam = DirectCast(obj, AsymmetricKeyParameter)
        End If

        ' Cria um ISigner com o algoritmo SHA256withRSA para assinar arquivos de texto
        Dim signer As ISigner = SignerUtilities.GetSigner("SHA256withRSA")

        ' Inicializa o ISigner para assinar com a chave privada
        signer.Init(True, privateKeyParam)

        ' Atualiza o ISigner com os bytes do texto original
        Dim textBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(TextoParaAssinar50)

        ' The signature covers these exact UTF-8 bytes, so the checking side must hash the
        ' identical text. One changed space or line ending makes the check fail.
        signer.BlockUpdate(textBytes, 0, textBytes.Length)

        ' Gera a assinatura do arquivo de texto
        Dim assinaturaBytes As Byte() = signer.GenerateSignature()

        ' Converte a assinatura de bytes para uma string em Base64
        Dim assinaturaBase64 As String = Convert.ToBase64String(assinaturaBytes)
        Return assinaturaBase64
    End Function
    Public Shared Function VERIFICAR_ASSINATURA_RSA_SHA256_NOVO(ByVal TextoOriginal50 As String, ByVal AssinaturaBase64Recebida50 As String, ByVal ChavePublicaPem50 As String) As Boolean
        ' Only the "PUBLIC KEY" (SubjectPublicKeyInfo) header and footer are stripped. Any other
        ' PEM header stays in the Base64, so decoding throws and the result is False.
        Try

            ' Converter a chave pública em bytes
            Dim chavePublicaBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(ChavePublicaPem50)

            ' Converter a chave pública de PEM para AsymmetricKeyParameter
            Dim publicKeyParam As AsymmetricKeyParameter = PublicKeyFactory.CreateKey(Convert.FromBase64String(ChavePublicaPem50.Replace("-----BEGIN PUBLIC KEY-----", "").Replace("-----END PUBLIC KEY-----", "").Replace(vbCr, "").Replace(vbLf, "").Replace(" ", "")))
            ' Cria um ISigner com o algoritmo SHA256withRSA para verificar arquivos de texto
            Dim signer As ISigner = SignerUtilities.GetSigner("SHA256withRSA")

            ' Inicializa o ISigner para verificar com a chave pública
            signer.Init(False, publicKeyParam)

            ' Atualiza o ISigner com os bytes do arquivo de texto original
            Dim textBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(TextoOriginal50)

            signer.BlockUpdate(textBytes, 0, textBytes.Length)

            ' Converte a assinatura de Base64 para bytes
            Dim assinaturaBytes As Byte() = Convert.FromBase64String(AssinaturaBase64Recebida50)

            ' Verifica a assinatura do arquivo de texto
            Dim assinaturaValida As Boolean = signer.VerifySignature(assinaturaBytes)

            Return assinaturaValida
        Catch
            ' Any exception gives False, including a malformed key or malformed Base64. A broken
            ' input therefore looks the same as a signature that does not match.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Makes the same signature as the plain version, then converts it to Base64url: + becomes -, /
    ''' becomes _ and the = padding is dropped, so 344 characters become 342. Before checking with
    ''' the function above, this must be reversed, because Convert.FromBase64String rejects - and _.
    ''' </summary>
    Public Shared Function ASSINAR_TEXTO_RSA_SHA256_URLSAFE_NOVO(ByVal TextoParaAssinar50 As String, ByVal ChavePrivadaPem50 As String) As String
        ' Converte a chave privada de PEM para AsymmetricKeyParameter
        Dim reader As New StringReader(ChavePrivadaPem50)
        Dim pemReader As New PemReader(reader)
        Dim obj As Object = pemReader.ReadObject()

        Dim privateKeyParam As AsymmetricKeyParameter
        If TypeOf obj Is AsymmetricCipherKeyPair Then
            privateKeyParam = DirectCast(obj, AsymmetricCipherKeyPair).[Private]
        Else
            privateKeyParam = DirectCast(obj, AsymmetricKeyParameter)
        End If

        ' Cria um ISigner com o algoritmo SHA256withRSA para assinar
        Dim signer As ISigner = SignerUtilities.GetSigner("SHA256withRSA")

        ' Inicializa o ISigner para assinar com a chave privada
        signer.Init(True, privateKeyParam)

        ' Atualiza o ISigner com o texto original (resumoCompletoJson)
        Dim textBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(TextoParaAssinar50)
        signer.BlockUpdate(textBytes, 0, textBytes.Length)

        ' Gera a assinatura
        Dim assinaturaBytes As Byte() = signer.GenerateSignature()

        ' Converte a assinatura de bytes para uma string em Base64
        Dim assinaturaBase64 As String = Convert.ToBase64String(assinaturaBytes)

        ' Converte para base64 seguro para QR Code
        Dim assinaturaBase64UrlSafe As String = assinaturaBase64.Replace("+", "-").Replace("/", "_").TrimEnd("="c)

        Return assinaturaBase64UrlSafe

    End Function
End Class
