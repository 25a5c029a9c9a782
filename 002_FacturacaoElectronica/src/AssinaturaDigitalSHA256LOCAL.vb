Imports System.IO
Imports System.Text
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Security

Public Class AssinaturaDigitalSHA256LOCAL
    Public Shared Function ASSINAR_TEXTO_RSA_SHA256xxxxexpo(TextoParaAssinar50 As String, ChavePrivadaPem50 As String) As String
        ' Cria um PemReader para ler a chave privada
        Dim reader As New StringReader(ChavePrivadaPem50)
        Dim pemReader = New PemReader(reader)
        Dim keyObject As Object = pemReader.ReadObject()

        ' Verifica o tipo de objeto retornado para a chave privada
        Dim privateKey As AsymmetricKeyParameter
        ' A key pair is reduced to its private half. Any other object is cast directly, so a PEM
        ' holding something that is not a key parameter raises InvalidCastException.
        If TypeOf keyObject Is AsymmetricCipherKeyPair Then
            ' Se for um par de chaves, pega a chave privada
            privateKey = (CType(keyObject, AsymmetricCipherKeyPair)).Private
        Else
            ' Se já for um AsymmetricKeyParameter, assume que é a chave privada
            privateKey = CType(keyObject, AsymmetricKeyParameter)
        End If

        ' Cria um objeto ISigner com SHA256withRSA
        Dim signer = SignerUtilities.GetSigner("SHA256withRSA")
        ' SHA256withRSA is PKCS#1 v1.5 over the UTF-8 bytes. A 2048-bit key gives 256 signature
        ' bytes, which become 344 Base64 characters.
        signer.Init(True, privateKey)

        ' Converte o texto para um array de bytes UTF-8
        Dim dadosParaAssinar() As Byte = Encoding.UTF8.GetBytes(TextoParaAssinar50)

        ' Atualiza o objeto signer com o array de bytes
        signer.BlockUpdate(dadosParaAssinar, 0, dadosParaAssinar.Length)

        ' Gera a assinatura
        Dim assinaturaDigital() As Byte = signer.GenerateSignature()

        ' Codifica a assinatura em Base64
        Return Convert.ToBase64String(assinaturaDigital)
    End Function


End Class
