Imports System
Imports System.Security.Cryptography
Imports System.Text
Imports Eldatix
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.OpenSsl
Imports System.Runtime.Remoting.Messaging


''' <summary>
''' Builds compact JWS tokens (header.payload.signature) with RS256 from PEM keys. The entry points
''' differ in payload and in what they return on a bad key.
''' </summary>
Public Class AssinaturaDigitalFE


    Public Sub New()


    End Sub

    ''' <summary>
    ''' Builds the software identity token from the locally stored data for the chosen environment.
    ''' On an invalid key it returns the text "False", not Nothing, so callers must compare against
    ''' that string.
    ''' </summary>
    Shared Function ASSINAR_SOFTWARE(ByVal EstamosEmTexte50 As Boolean, ByVal ChaveDoProgramador50 As String, ByVal EmDiagnostico50 As Boolean) As String
        If Validar.ESTA_NO_FORMATO_PEM(ChaveDoProgramador50) = True Then

            ' ======== PREENCHIMENTO DOS DADOS DOS CLIENTES DO SOFTWARE ========
            Dim CHAVE_GRAVADA_DA_LOJA As New ChaveLocal
            CHAVE_GRAVADA_DA_LOJA = ChaveLocal.SELECCIONAR_DADOS_DA_FE1(EstamosEmTexte50)
            ' =================================================================

            Dim NomeDoSoftware As String = CHAVE_GRAVADA_DA_LOJA.NomeDoAplicativo
            Dim VersaoDoSoftware As String = CHAVE_GRAVADA_DA_LOJA.VersaoDoAplicativo
            Dim NumeroCertificado As String = CHAVE_GRAVADA_DA_LOJA.NumeroCertificado

            ' 1. Header padrão JWT
            Dim headerJson As String = "{""alg"":""RS256"",""typ"":""JWT""}"
            ' 2. JSON do PAYLOAD EXIGIDO PELA AGT
            Dim payloadJson As String = "{""productId"":""" & NomeDoSoftware &
                                        """,""productVersion"":""" & VersaoDoSoftware &
                                        """,""softwareValidationNumber"":""" & NumeroCertificado & """}"

            ' 3. Codifique o Header e Payload em Base64Url ((url)Padrão exigido pela AGT)
            Dim headerCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(headerJson))
            ' The signature covers these exact bytes. Any change in field order, spacing or values
            ' produces a different token.
            Dim payloadCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(payloadJson))

            '=== INICIO DA ASSINATURA DO SOFTWARE
            Dim DadosAsserSeremAssinados As String = headerCodificado & "." & payloadCodificado

            ' 4. Assine os dados com a chave privada PEM "RSA-SHA256 (com expoente 11)"
            Dim AssinaturaBinaria As Byte() = ASSINAR_TEXTO_RSA_SHA256expo11(DadosAsserSeremAssinados, ChaveDoProgramador50)
            ' === FIM 
            ' 5. Codifique a assinatura em Base64Url
            Dim assinaturaCodificada As String = Base64UrlEncode80(AssinaturaBinaria)

            ' 6. Monte o JWS final: header.payload.assinatura
            Dim Requisicao80 As String = $"{DadosAsserSeremAssinados}.{assinaturaCodificada}"


            ' Apresentações dos Dados
            If EmDiagnostico50 = True Then
                ' ShowDialog blocks, so the token is returned only after the dialog is closed.
                Dim FrmAssinaturaDeSoftware = New FrmAssinaturaDaPROGRAMADOR
                FrmAssinaturaDeSoftware.textoChavePrivadaRodando.Text = ChaveDoProgramador50
                FrmAssinaturaDeSoftware.textoPayLoad.Text = payloadJson
                FrmAssinaturaDeSoftware.legendaNomeAplicativo.Text = NomeDoSoftware
                FrmAssinaturaDeSoftware.legendaVersao.Text = VersaoDoSoftware
                FrmAssinaturaDeSoftware.legendaCertificado.Text = NumeroCertificado
                FrmAssinaturaDeSoftware.ShowDialog()
            End If

            Return Requisicao80
        Else
            Dim MSG As String = "A chve utilizada não é válida" & vbCrLf & "OBS: of Developer" & vbCrLf & vbCrLf & "Por favor, contacte o suporte da Angogestão!"
            MessageBox.Show(MSG, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return CStr(False)
        End If
    End Function
    ' ASSINATURA DO CLIENTE DO SOFTWARE

    Shared Function ASSINATURA_DO_CLIENTE(ByVal taxRegistrationNumber As String,
                          ByVal seriesYear As String,
                          ByVal documentType As String,
                          ByVal establishmentNumber As String,
                          ByVal seriesContingencyIndicator As String,
                          ByVal ChavePrivadaPem50 As String, ByVal EmDiagnostico50 As Boolean) As String

        ' === VERIFICA A VALIDADE DA CHAVE ANTES DE MONTAR JSON E HASH ===
        If Not Validar.ESTA_NO_FORMATO_PEM(ChavePrivadaPem50) Then
            MessageBox.Show("A chave utilizada não é válida." & vbCrLf &
                            "Por favor, contacte o suporte da Angogestão!",
                            "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Unlike ASSINAR_SOFTWARE, an invalid key here yields Nothing.
            Return Nothing
        End If

        ' 1. Header (compacto, ordem alfabética)
        Dim headerJson As String = "{""alg"":""RS256"",""typ"":""JWT""}"

        ' 2. Payload conforme padrão AGT (sempre sem espaços)
        Dim payloadJson As String = "{" &
        """taxRegistrationNumber"":""" & taxRegistrationNumber & """," &
        """seriesYear"":""" & seriesYear & """," &
        """documentType"":""" & documentType & """," &
        """establishmentNumber"":""" & establishmentNumber & """," &
        """seriesContingencyIndicator"":""" & seriesContingencyIndicator & """" &
        "}"

        ' 3. Codificação Base64Url
        Dim headerCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(headerJson))
        ' All five values are inserted as JSON strings, the year included. For example, seriesYear
        ' 2025 becomes "seriesYear":"2025".
        Dim payloadCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(payloadJson))

        ' 4. Dados a assinar
        Dim DadosAsserSeremAssinados As String = headerCodificado & "." & payloadCodificado

        ' 5. Assinatura com a chave privada
        Dim assinaturaBinaria As Byte() = ASSINAR_TEXTO_RSA_SHA256expo11(DadosAsserSeremAssinados, ChavePrivadaPem50)
        Dim assinaturaCodificada As String = Base64UrlEncode80(assinaturaBinaria)

        ' 6. JWS final
        Dim Requisicao80 As String = $"{DadosAsserSeremAssinados}.{assinaturaCodificada}"

        ' Apresentações dos Dados
        If EmDiagnostico50 = True Then
            Dim Frm = New FrmAssinaturaDaEMPRESA
            Frm.textoChavePrivadaRodando.Text = ChavePrivadaPem50
            Frm.textoPayLoad.Text = payloadJson
            Frm.ShowDialog()
        End If

        Return Requisicao80
    End Function


    ''' <summary>
    ''' Signs Payload50 byte for byte as given, without re-serializing it. The caller must supply
    ''' the final JSON text.
    ''' </summary>
    Shared Function ASSINATURA_GERAL1(ByVal Payload50 As String, ByVal ChavePrivadaDaLojaPem50 As String, ByVal EmDiagnostico50 As Boolean) As String
        ' === VERIFICA A VALIDADE DA CHAVE ANTES DE GERAR O JWS ===
        If Not Validar.ESTA_NO_FORMATO_PEM(ChavePrivadaDaLojaPem50) Then
            MessageBox.Show("A chave utilizada não é válida." & vbCrLf &
                        "Por favor, contacte o suporte da Angogestão!",
                        "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End If

        ' 1. Header padrão JWT
        Dim headerJson As String = "{""alg"":""RS256"",""typ"":""JWT""}"
        ' 2. Codifique o Header e Payload em Base64Url ((url)Padrão exigido pela AGT)
        Dim headerCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(headerJson))
        Dim payloadCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(Payload50))

        ' 3. Concatene para assinar
        Dim dadosParaAssinar As String = $"{headerCodificado}.{payloadCodificado}"

        ' 4. Assine
        Dim assinaturaBinaria As Byte() = ASSINAR_TEXTO_RSA_SHA256expo11(dadosParaAssinar, ChavePrivadaDaLojaPem50)

        ' 5. Codifique a assinatura em Base64Url
        Dim assinaturaCodificada As String = Base64UrlEncode80(assinaturaBinaria)

        ' 6. Monte o JWS final: header.payload.assinatura
        Dim Requisicao80 As String = $"{dadosParaAssinar}.{assinaturaCodificada}"

        ' Apresentações dos Dados
        If EmDiagnostico50 = True Then
            Dim Frm = New FrmAssinaturaDaEMPRESA
            Frm.textoChavePrivadaRodando.Text = ChavePrivadaDaLojaPem50
            Frm.textoPayLoad.Text = Payload50
            Frm.ShowDialog()
        End If

        Return Requisicao80
    End Function


    ' NIVEL 3 - CONFIGURAÇÕES
    Public Shared Function ASSINAR_TEXTO_RSA_SHA256expo11(ByVal TextoParaAssinar50 As String, ByVal ChavePrivadaPem50 As String) As Byte()

        Dim stringReader As New StringReader(ChavePrivadaPem50)
        Dim pemReader As New PemReader(stringReader)

        ' Lê como AsymmetricCipherKeyPair e extrai chave privada se necessário
        Dim pemObject = pemReader.ReadObject()

        Dim keyParam As AsymmetricKeyParameter
        ' A PKCS#1 PEM (BEGIN RSA PRIVATE KEY) is read as a key pair, while PKCS#8 (BEGIN PRIVATE
        ' KEY) yields the private key directly.
        If TypeOf pemObject Is AsymmetricCipherKeyPair Then
            keyParam = DirectCast(pemObject, AsymmetricCipherKeyPair).Private
        Else
            keyParam = CType(pemObject, AsymmetricKeyParameter)
        End If

        ' SHA256withRSA is PKCS#1 v1.5 with SHA-256, the scheme that JWS RS256 specifies.
        Dim signer = SignerUtilities.GetSigner("SHA256withRSA")
        ' Init fails unless keyParam is an RSA private key. This covers a public key PEM and text
        ' containing no PEM block.
        signer.Init(True, keyParam)

        ' The signing input is base64url text joined by a dot, which is pure ASCII, so UTF-8
        ' yields the same bytes.
        Dim bytes = Encoding.UTF8.GetBytes(TextoParaAssinar50)
        signer.BlockUpdate(bytes, 0, bytes.Length)

        ' The signature length equals the modulus size. A 2048-bit key gives 256 bytes, which is
        ' 342 base64url characters.
        Return signer.GenerateSignature()
    End Function


    ' === ASSINATURA PARA VERIFICAR A CHAVE PUBLICA ===
    Public Shared Function VERIFICAR_ASSINATURA_RSA_SHA256expo(ByVal TextoOriginal50 As String, ByVal AssinaturaBase64Recebida50 As String, ByVal ChavePublicaPem50 As String) As Boolean
        ' Any exception returns False, so a malformed key cannot be told apart from a bad
        ' signature.
        Try

            Dim byteChave As Byte() = Encoding.UTF8.GetBytes(ChavePublicaPem50)

            ' Remove cabeçalho/rodapé, quebras de linha e espaços
            Dim pem = ChavePublicaPem50.Replace("-----BEGIN PUBLIC KEY-----", "").
                 Replace("-----END PUBLIC KEY-----", "").
                 Replace(vbCr, "").
                 Replace(vbLf, "").
                 Replace(" ", "")

            ' Converte de Base64 para bytes binários
            Dim derBytes As Byte() = Convert.FromBase64String(pem)

            ' Only SubjectPublicKeyInfo (BEGIN PUBLIC KEY) is handled. The header and footer of
            ' any other PEM type are left in place, Base64 decoding fails, and the result is
            ' False.
            Dim chavePublica As AsymmetricKeyParameter = PublicKeyFactory.CreateKey(derBytes)

            ' 3. Inicialize o verificador (o algoritmo precisa bater com o usado ao assinar)
            Dim verificador As ISigner = SignerUtilities.GetSigner("SHA256withRSA")
            verificador.Init(False, chavePublica)

            ' 4. Forneça exatamente o TEXTO original, com codificação igual à usada para assinar
            Dim bytesOriginais = Encoding.UTF8.GetBytes(TextoOriginal50)
            verificador.BlockUpdate(bytesOriginais, 0, bytesOriginais.Length)

            ' 5. Decodifique a assinatura recebida
            Dim assinaturaBinaria As Byte() = Convert.FromBase64String(AssinaturaBase64Recebida50)

            ' 6. Verifique a assinatura
            Return verificador.VerifySignature(assinaturaBinaria)
        Catch
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns only header.payload and computes no signature. The result is signing input, not a
    ''' complete JWS.
    ''' </summary>
    Public Shared Function ASSINAR_REQUISICAO_FE(ByVal TaxRegistrationNumber50 As String, ByVal RequestID50 As String) As String

        ' Cabeçalho e Monta o Payload

        ' 1. Header padrão JWT
        Dim headerJson As String = "{""alg"":""RS256"",""typ"":""JWT""}"

        Dim payloadJson As String = "{""taxRegistrationNumber"":"""
        payloadJson &= TaxRegistrationNumber50
        payloadJson &= """,""requestID"":"""
        payloadJson &= RequestID50
        payloadJson &= """}"

        Dim headerCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(headerJson))
        Dim payloadCodificado As String = Base64UrlEncode80(Encoding.UTF8.GetBytes(payloadJson))

        ' Retorna
        Dim dadosParaAssinar As String = $"{headerCodificado}.{payloadCodificado}"

        Return dadosParaAssinar
    End Function


    ' === FUNÇÃO PARA BASE64URL: troca caracteres e remove o preenchimento, exigido por JWT/JWS ===
    Private Shared Function Base64UrlEncode80(ByVal Dados50 As Byte()) As String
        ' For example, bytes FB FF encode to "+/8=", which becomes "-_8".
        Dim Base64 As String = Convert.ToBase64String(Dados50)
        ' Troca + por -, / por _, remove = do final
        Return Base64.TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
    End Function

End Class
