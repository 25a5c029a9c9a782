Imports Torvalor
Imports Torvalor.Electronica20
Imports Torvalor.Livraria
Imports Torvalor.Produto
Imports Torvalor.UI
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module agora
    Public Nome_do_momento As String

    Public Sub IR_PARA_CONTROLO_DE_IP()
    End Sub
    Public Sub ABRIR_NAVEGADOR_PARA_NOVO_TICKET(ByVal Nif50 As String)

        Dim link_vistual = UrlDeReclamacoes
        Dim linkParaAbrir = link_vistual & "/menucliente.php?pagina=menureclamacao&NIF=" & Nif50

        ' UseShellExecute lets Windows open the address in the default browser; without it
        ' Process.Start would treat the URL as an executable path and fail.
        Dim info As ProcessStartInfo = New ProcessStartInfo With {
            .UseShellExecute = True,
            .FileName = linkParaAbrir
        }

        Process.Start(info)

    End Sub

    Public Sub ABRIR_NAVEGADOR_MEUS_TICKET(ByVal Nif50 As String)

        Dim link_vistual = UrlDeReclamacoes
        Dim linkParaAbrir = link_vistual & "/menureclamacoes.php?pagina=menureclamacao&NIF=" & Nif50

        Dim info2 As ProcessStartInfo = New ProcessStartInfo With {
            .UseShellExecute = True,
            .FileName = linkParaAbrir
        }

        Process.Start(info2)

    End Sub
End Module
