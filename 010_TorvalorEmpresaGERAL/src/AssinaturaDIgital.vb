Imports System
Imports System.Text
Imports System.Security.Cryptography


Public Class AssinaturaDIgital

    Shared Function VERIFICAR_PARIDADE_DAS_CHAVES(ByVal ChavePrivadaXML50 As String, ByVal ChavePublicaXML50 As String) As Boolean

        VERIFICAR_PARIDADE_DAS_CHAVES = False

        '1. exemplo de mensagem como texto simples..
        Dim mensagemDeExemplo As String = "Texto de exemplo"

        '2. Criar um par de chaves assimétricas...
        Dim cipher As New RSACryptoServiceProvider(1024)
        Try

        '3. Importar a chave privada a partir do XML...
        Dim paridadeXml As String = ChavePrivadaXML50
        cipher.FromXmlString(paridadeXml)

        '4. Chave pública em XML
        Dim paridadePublicaXml As String = ChavePublicaXML50

        '5. Calcular o hash da mensagem
        Dim shaM As New SHA1Managed()
        Dim mensagemDeExemploHash() As Byte = shaM.ComputeHash(System.Text.Encoding.UTF8.GetBytes(mensagemDeExemplo))

        '6. Assinar o hash
        Dim assinatura() As Byte = cipher.SignHash(mensagemDeExemploHash, CryptoConfig.MapNameToOID("SHA1"))

        '7. Verificar a assinatura
        ' Verifique o hash usando a
        '    chave pública, 'importada' do XML
        cipher.FromXmlString(paridadePublicaXml)
        Dim sucesso As Boolean = cipher.VerifyHash(mensagemDeExemploHash, CryptoConfig.MapNameToOID("SHA1"), assinatura)

        '8. Teste
        If sucesso = True Then
            VERIFICAR_PARIDADE_DAS_CHAVES = True
        Else
            VERIFICAR_PARIDADE_DAS_CHAVES = False
        End If

        Finally
            cipher.Dispose()
        End Try
    End Function

    Shared Function ASSINAT_ESTE_TEXTO11(ByVal ChavePrivada50 As String, ByVal Texto_a_encriptar50 As String) As String

        Using rsa As RSACryptoServiceProvider = New RSACryptoServiceProvider()

        'Importar a chave privada a partir do XML...
        Dim paridadeXml As String = ChavePrivada50
        rsa.FromXmlString(paridadeXml)

        Using SignatureAlgorithm As SHA1CryptoServiceProvider = New SHA1CryptoServiceProvider()

        Dim Data() As Byte = System.Text.Encoding.UTF8.GetBytes(Texto_a_encriptar50)
        Dim Hash() As Byte = SignatureAlgorithm.ComputeHash(Data)
        Dim Signature() As Byte = rsa.SignHash(Hash, CryptoConfig.MapNameToOID("SHA1"))
        Dim TextoAssinadoCodificado As String = Convert.ToBase64String(Signature)
        Return TextoAssinadoCodificado
        End Using
        End Using

    End Function
    Shared Function VERIFICAR_ASSINATURA(ByVal TextoOriginal50 As String, ByVal TextoAssinado50 As String, ByVal ChavePublicaXML50 As String) As Boolean

        Dim rsa As RSACryptoServiceProvider = New RSACryptoServiceProvider()

        'Importar a chave pública a partir do XML...
        Dim paridadeXml As String = ChavePublicaXML50
        rsa.FromXmlString(paridadeXml)

        ' Convert the signed data from a Base64 string into a byte array using Convert.FromBase64String
        Dim Signature() As Byte = Convert.FromBase64String(TextoAssinado50)

        ' Convert the data to be signed from a string to a byte array using Encoding.UTF8.GetBytes
        Dim Data() As Byte = System.Text.Encoding.UTF8.GetBytes(TextoOriginal50)

        ' Verify the Signature, passing the DataBytes object that represents the
        ' data, the SignatureBytes object that represents the digital signature, and
        ' the KeyValue object that represents the public key.
        Dim meuResutado As Boolean = rsa.VerifyData(Data, "sha1", Signature)

        Return meuResutado

    End Function

    Shared Function ASSINAT_ESTE_TEXTO_SHA_256(ByVal ChavePrivada50 As String, ByVal Texto_a_encriptar50 As String) As String

        Dim rsa As RSACryptoServiceProvider = New RSACryptoServiceProvider()
        'Importar a chave privada a partir do XML...
        Dim paridadeXml As String = ChavePrivada50
        rsa.FromXmlString(paridadeXml)

        Dim SignatureAlgorithm As SHA256CryptoServiceProvider = New SHA256CryptoServiceProvider()

        Dim Data() As Byte = System.Text.Encoding.UTF8.GetBytes(Texto_a_encriptar50)
        Dim Hash() As Byte = SignatureAlgorithm.ComputeHash(Data)
        'por causa disto "(CryptoConfig.MapNameToOID("SHA256"))" a assinatura é SHA256
        Dim Signature() As Byte = rsa.SignHash(Hash, CryptoConfig.MapNameToOID("SHA256"))
        Dim TextoAssinadoCodificado As String = Convert.ToBase64String(Signature)
        Return TextoAssinadoCodificado

    End Function
    Shared Function VERIFICAR_ASSINATURA_SHA_256(ByVal TextoOriginal50 As String, ByVal TextoAssinado50 As String, ByVal ChavePublicaXML50 As String) As Boolean
        Dim rsa As RSACryptoServiceProvider = New RSACryptoServiceProvider()

        'Importar a chave pública a partir do XML...
        Dim paridadeXml As String = ChavePublicaXML50
        rsa.FromXmlString(paridadeXml)

        ' Create an object that can be used to hash some data
        Dim SignatureAlgorithm As SHA256CryptoServiceProvider = New SHA256CryptoServiceProvider()

        ' Convert the original text to a byte array using Encoding.UTF8.GetBytes and hash it
        Dim Data() As Byte = System.Text.Encoding.UTF8.GetBytes(TextoOriginal50)
        Dim Hash() As Byte = SignatureAlgorithm.ComputeHash(Data)

        ' Convert the signed data from a Base64 string into a byte array using Convert.FromBase64String
        Dim Signature() As Byte = Convert.FromBase64String(TextoAssinado50)

        ' Verify the Signature, passing the hash of the original text, the
        ' SignatureBytes object that represents the digital signature, and
        ' the KeyValue object that represents the public key.
        Dim MeuRezultado As Boolean = rsa.VerifyHash(Hash, CryptoConfig.MapNameToOID("SHA256"), Signature)

        Return MeuRezultado

    End Function


    Shared Function ENCRIPTAR_COM_CHAVE_PUBLICA(ByVal Texto50 As String, ByVal ChavePublicaXML50 As String) As String

        Using RSA As New RSACryptoServiceProvider
            RSA.FromXmlString(ChavePublicaXML50)

            Dim DataToEncrypt() As Byte = Encoding.UTF8.GetBytes(Texto50)

            ' mandar para o outro
            Dim encryptedData() As Byte = RSA.Encrypt(DataToEncrypt, False)
            Return Convert.ToBase64String(encryptedData)

        End Using
    End Function
    Shared Function DESENCRIPTAR_COM_CHAVE_PRIVADA(ByVal TextoCriptografado As String, ByVal ChavePrivadaXML As String) As String
        Using RSA As New RSACryptoServiceProvider
            RSA.FromXmlString(ChavePrivadaXML)

            ' receber deste vem
            Dim toDecryptData() As Byte = Convert.FromBase64String(TextoCriptografado)
            Dim decryptedData() As Byte = RSA.Decrypt(toDecryptData, False)
            Dim DECRIPTADO As String = Encoding.UTF8.GetString(decryptedData)
            Return DECRIPTADO
        End Using

    End Function
End Class
