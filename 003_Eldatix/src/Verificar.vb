' Decides whether a private RSA key and a public RSA key belong together. It signs a fixed UTF-8
' test message with SHA-256 using the private key and verifies that signature with the public key.
' One method reads PEM text through BouncyCastle, and the other reads .NET RSA XML key strings.
' Both return False instead of raising an exception.
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.OpenSsl
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Verificar


    Public Shared Function SAO_PARES_RSA_PEM(ChavePrivadaPem As String, ChavePublicaPem As String) As Boolean
        Try
            ' Ler a chave privada do formato PEM
            Dim stringReader As New StringReader(ChavePrivadaPem)
            Dim pemReader As New PemReader(stringReader)
            ' ReadObject returns a key pair for traditional RSA private key PEM and a single key
            ' parameter for other forms; the branch below takes the private part in either case.
            Dim privateKeyObject As Object = pemReader.ReadObject()

            Dim privateKeyParams As AsymmetricKeyParameter
            If TypeOf privateKeyObject Is AsymmetricCipherKeyPair Then
                privateKeyParams = CType(privateKeyObject, AsymmetricCipherKeyPair).Private
            Else
                privateKeyParams = CType(privateKeyObject, AsymmetricKeyParameter)
            End If

            ' Carregar a chave pública
            Dim publicKeyClean As String = ChavePublicaPem _
                .Replace("-----BEGIN PUBLIC KEY-----", "") _
                .Replace("-----END PUBLIC KEY-----", "") _
                .Replace(vbCr, "") _
                .Replace(vbLf, "") _
                .Replace(" ", "")

            ' Only the "PUBLIC KEY" markers, line breaks and spaces are removed, so the rest must
            ' be Base64 of a SubjectPublicKeyInfo; other markers leave text that makes
            ' FromBase64String throw.
            Dim publicKeyBytes As Byte() = Convert.FromBase64String(publicKeyClean)
            Dim publicKeyParams As AsymmetricKeyParameter = PublicKeyFactory.CreateKey(publicKeyBytes)

            ' Mensagem de teste
            Dim mensagem As Byte() = Encoding.UTF8.GetBytes("Teste123!@#")

            ' Assinar com a chave privada
            Dim signer As ISigner = SignerUtilities.GetSigner("SHA256withRSA")
            ' The same signer is initialised again for verification below, which resets its state
            ' before the message is fed a second time.
            signer.Init(True, privateKeyParams)
            signer.BlockUpdate(mensagem, 0, mensagem.Length)
            Dim assinatura As Byte() = signer.GenerateSignature()

            ' Verificar com a chave pública
            signer.Init(False, publicKeyParams)
            signer.BlockUpdate(mensagem, 0, mensagem.Length)
            ' A mismatched pair yields False here without an exception.
            Return signer.VerifySignature(assinatura)

        Catch
            ' Malformed PEM, bad Base64 or an unexpected object type all end here as False.
            Return False
        End Try
    End Function


    Public Shared Function SAO_PARES_RSA_XML(ChavePrivadaXml As String, ChavePublicaXml As String) As Boolean
        Try
            Using rsaPrivado As New RSACryptoServiceProvider()
                ' A public-only XML string imports without a private part, so SignData below
                ' throws and the method returns False.
                rsaPrivado.FromXmlString(ChavePrivadaXml)
                Using rsaPublico As New RSACryptoServiceProvider()
                    rsaPublico.FromXmlString(ChavePublicaXml)
                    ' Criar uma mensagem de teste
                    Dim input As Byte() = Encoding.UTF8.GetBytes("Teste123!@#")
                    ' Assinar usando a chave privada
                    Dim assinada As Byte() = rsaPrivado.SignData(input, CryptoConfig.MapNameToOID("SHA256"))
                    ' Verificar usando a chave pública
                    Return rsaPublico.VerifyData(input, CryptoConfig.MapNameToOID("SHA256"), assinada)
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function


End Class
