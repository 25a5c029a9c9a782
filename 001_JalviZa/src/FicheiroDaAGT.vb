Namespace Global.Torvalor.JalviZa
    ''' <summary>
    ''' Files the invoices of the vendor's online sales need (AjudaRelatorio).
    ''' </summary>
    Public Class FicheiroDaAGT
        ''' <summary>
        ''' Downloads the issuer's logo to Destino50 from the address in the setting
        ''' LOGO_FORNECEDOR_URL (an environment variable), where {0} stands for the issuer's NIF.
        ''' </summary>
        Public Shared Sub BAIXAR_LOGO_DD_FORNECEDOR(Nif50 As String, Destino50 As String)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(Destino50)))
            Using Cliente As New Net.WebClient
                Cliente.DownloadFile(String.Format(Environment.GetEnvironmentVariable("LOGO_FORNECEDOR_URL"), Nif50), Destino50)
            End Using
        End Sub
    End Class
End Namespace
