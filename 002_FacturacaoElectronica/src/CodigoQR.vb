Imports System
Imports System.Drawing
Imports System.IO
Imports QRCoder


Public Class CodigoQR
    Public Shared Function GERAR_QR_FACTURA_AGT(ByVal NifEmissor50 As String, ByVal DocumentoNo50 As String, ByVal CaminhoLogoAGT50 As String, ByVal PastaDestino50 As String, ByVal NomeFicheiro50 As String) As String
        ' Substituir espaços no documento por %20
        DocumentoNo50 = DocumentoNo50.Replace(" ", "%20")

        ' Montar o conteúdo do QR Code com o texto oficial da AGT
        Dim ConteudoDoQR As String = $"https://quiosqueagt.minfin.gov.ao/facturacao-eletronica/consultar-fe?emissor={NifEmissor50}&document={DocumentoNo50}"

        ' Gerar o QR Code
        Using QrGenerator As New QRCodeGenerator()
        ' The logo is drawn over the centre modules, so scanning depends on error correction. Keep
        ' level M in step with the icon size given to GetGraphic.
        Using qrData As QRCodeData = QrGenerator.CreateQrCode(ConteudoDoQR, QRCodeGenerator.ECCLevel.M, True, False, QRCodeGenerator.EciMode.Default, -1)

        ' Caminho do logo da AGT (obrigatório)
        Using logoBitmap As Bitmap = Image.FromFile(CaminhoLogoAGT50)

        ' If the logo file is missing, Image.FromFile above throws before any folder or file is
        ' created.
        Using qrCode As New QRCode(qrData)
        ' --------- MÉTODO QUE GARANTE QR EM PRETO COM LOGO AGT AO CENTRO ------------
        ' O QR será GARANTIDO preto, com logotipo por cima no centro

        Using qrCodeImg As Bitmap = qrCode.GetGraphic(10, Color.Black, Color.White, logoBitmap, 15, 6, True)
        ' The source size grows with the QR version at 10 pixels per module. Its scale to the
        ' fixed 350x350 output therefore varies with the content length.
        Using qrCodeLogoAGT_Grande As New Bitmap(qrCodeImg, 350, 350) 'Com a Logo da agt no meio

        ' Salvar o QR Code como imagem
        If Not Directory.Exists(PastaDestino50) Then Directory.CreateDirectory(PastaDestino50)

        ' ".png" is appended here, so NomeFicheiro50 must not carry an extension.
        Dim CaminhoCompletoQR As String = Path.Combine(PastaDestino50, NomeFicheiro50 & ".png")
        qrCodeLogoAGT_Grande.Save(CaminhoCompletoQR, System.Drawing.Imaging.ImageFormat.Png)

        ' Liberar Recursos
        logoBitmap.Dispose()
        qrCodeImg.Dispose()
        qrCodeLogoAGT_Grande.Dispose()

        ' Retornar o caminho do QR Code gerado
        Return CaminhoCompletoQR
        End Using
        End Using
        End Using
        End Using
        End Using
        End Using
    End Function
End Class
