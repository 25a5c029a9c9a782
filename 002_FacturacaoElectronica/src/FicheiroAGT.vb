Public Class FicheiroAGT
    '###Classe usada para direccionar a API da AGT (Serve para validar o ficheiro e ver se passa ou não passa)###
    '###Essa classe tem que servir de espelho ao ficheiro que a API ja dada da AGT espera como input 
    '### Ela permite receber documentos com anexo de ficheiro e validalo, essa requisição tem que ser 
    '### mesmo via HTTP Multipart

    Public Property schemaVersion As String
    Public Property submissionUUID As String
    Public Property taxRegistrationNumber As String
    Public Property submissionTimeStamp As String
    Public Property productId As String
    Public Property productVersion As String
    Public Property softwareValidationNumber As String
    Public Property jwsSoftwareSignature As String
    ''' <summary>
    ''' Text here, unlike the Integer count in Ficheiro, so it needs converting when copied.
    ''' </summary>
    Public Property numberOfEntries As String
    ''' <summary>
    ''' Documents go as one already serialized string, not as a list.
    ''' </summary>
    Public Property documentsJSON As String

    ''' <summary>
    ''' Downloads the tax authority's logo to Destino50 from the address in the setting
    ''' LOGO_AGT_URL (an environment variable). On failure the user is told why and no file is
    ''' written, so the callers' check for the file shows the links again.
    ''' </summary>
    Public Shared Sub BAIXAR_LOGO_DA_AGT(Destino50 As String)
        Try
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(Destino50)))
            Using Cliente As New Net.WebClient
                Cliente.DownloadFile(Environment.GetEnvironmentVariable("LOGO_AGT_URL"), Destino50)
            End Using
        Catch ex As Exception
            MessageBox.Show("Não foi possível baixar o logotipo da AGT: " & ex.Message, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the logo image on this computer and copies it to Destino50.
    ''' </summary>
    Public Shared Sub COPIAR_IMAGEM_PARA_DESTINO(Destino50 As String)
        Using Dialogo As New OpenFileDialog With {.Filter = "Imagens|*.png;*.jpg;*.jpeg;*.bmp"}
            If Dialogo.ShowDialog() = DialogResult.OK Then
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(Destino50)))
                IO.File.Copy(Dialogo.FileName, Destino50, True)
            End If
        End Using
    End Sub
End Class
