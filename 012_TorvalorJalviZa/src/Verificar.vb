' Tests whether a private key and a public key form one RSA pair. It signs a fixed UTF-8 sample
' text with SHA-256 using the private key, then checks that signature with the public key. One
' function reads PEM text through BouncyCastle, and the other reads .NET RSA XML key strings with
' RSACryptoServiceProvider. Both turn any exception, unreadable keys included, into False.
Imports System.IO
Imports System.Security.Cryptography
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.OpenSsl
Imports System.Text

Public Class Verificar

    Public Shared Function SAO_PARES_RSA_PEM(ChavePrivadaPem As String, ChavePublicaPem As String) As Boolean
        Try
            ' Ler chave privada PEM
            Dim strReader As New StringReader(ChavePrivadaPem)
            Dim pemReader As New PemReader(strReader)
            Dim keyObject As Object = pemReader.ReadObject()

            Dim privateKey As AsymmetricKeyParameter
            ' PemReader returns a key pair for an "RSA PRIVATE KEY" block and a bare key parameter
            ' for an unencrypted "PRIVATE KEY" block, so both shapes are handled. Any other object
            ' makes DirectCast throw, which ends in False.
            If TypeOf keyObject Is AsymmetricCipherKeyPair Then
                privateKey = DirectCast(keyObject, AsymmetricCipherKeyPair).Private
            Else
                privateKey = DirectCast(keyObject, AsymmetricKeyParameter)
            End If

            ' Ler chave pública PEM
            ChavePublicaPem = ChavePublicaPem.Replace("-----BEGIN PUBLIC KEY-----", "").Replace("-----END PUBLIC KEY-----", "").Replace(vbCr, "").Replace(vbLf, "").Replace(" ", "")
            ' The header, footer, line breaks and spaces are stripped first, so only the Base64
            ' SubjectPublicKeyInfo body is decoded.
            Dim publicKey As AsymmetricKeyParameter = PublicKeyFactory.CreateKey(Convert.FromBase64String(ChavePublicaPem))

            ' Texto de teste
            Dim signedText As Byte() = Encoding.UTF8.GetBytes("Teste123!@#")

            ' Assinar usando chave privada
            Dim signer As ISigner = SignerUtilities.GetSigner("SHA256withRSA")
            signer.Init(True, privateKey)
            signer.BlockUpdate(signedText, 0, signedText.Length)
            Dim signature As Byte() = signer.GenerateSignature()

            ' Verificar usando chave pública
            signer.Init(False, publicKey)
            signer.BlockUpdate(signedText, 0, signedText.Length)
            ' Init resets the signer for verification. The result is True only if the public key
            ' accepts the signature the private key just made.
            Return signer.VerifySignature(signature)

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function SAO_PARES_RSA_XML(ChavePrivadaXml As String, ChavePublicaXml As String) As Boolean
        Try
            Using rsaprivateKey As New RSACryptoServiceProvider()

                ' FromXmlString throws on malformed or incomplete key XML, which the Catch below
                ' turns into False.
                rsaprivateKey.FromXmlString(ChavePrivadaXml)
                Using rsapublicKey As New RSACryptoServiceProvider()
                    rsapublicKey.FromXmlString(ChavePublicaXml)


                    ' Inicialmente, um texto de texte
                    Dim signedText As Byte() = Encoding.UTF8.GetBytes("Teste123!@#")

                    ' Assinando com chave privada rsaprivateKey
                    Dim rsaSignature As Byte() = rsaprivateKey.SignData(signedText, CryptoConfig.MapNameToOID("SHA256"))

                    ' Verificar a assinatura usando a chave pública
                    Return rsapublicKey.VerifyData(signedText, CryptoConfig.MapNameToOID("SHA256"), rsaSignature)

                End Using
            End Using

        Catch
            Return False
        End Try
    End Function

End Class
