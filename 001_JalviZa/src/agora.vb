' Holds shared module state and startup helpers: a first-run routine that, while a stored
' preference flag is false, opens a fixed chain of modal setup dialogs, and two helpers that open
' the default browser on pages under UrlDeReclamacoes filtered by a Nif50 value.
Imports Torvalor
Imports Torvalor.JalviZa.ProcuradorDePreferencias
Imports Torvalor.Electronica20
Imports Torvalor.Livraria
Imports Torvalor.Produto
Imports Torvalor.UI
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module agora
    Public Codigo_do_momento As String
    Public Nome_do_momento As String

    Public Sub CONTROLAR_CONFIGURACAO_DA_EMPRESA()

        ' The flag is read over the current connection string, and nothing below runs unless it is
        ' false.
        Dim jaFoiConfigurada = BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(BUSCAR_STRING_DE_CONEXAO, "GERAL_EmpresaJaFoiConfigurada")

        If jaFoiConfigurada = False Then

            Dim f As New Torvalor.JalviZa.FrmTeritorioPadrao
            f.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
            f.rodapeEstamosEmTeste.Text = "False"
            f.rodapeMostrarMensagem.Text = "False"
            f.ShowDialog()

            ' ShowDialog blocks, so values reload only after the first dialog closes and before
            ' the next opens.
            Carregar_Valores(UsernameLogado)

            Dim ff As New F00EmpresaLogoTipoSimplifica
            ff.ShowDialog()

            Dim ft As New F00EmpresaSimplifica
            ft.ShowDialog()

            Dim FTs As New FrmContaBancarias
            FTs.ShowDialog()
        End If
    End Sub
    Public Sub IR_PARA_CONTROLO_DE_IP()
    End Sub
    Public Sub ABRIR_NAVEGADOR_PARA_NOVO_TICKET(ByVal Nif50 As String)

        Dim link_vistual = UrlDeReclamacoes
        Dim linkParaAbrir = link_vistual & "/menucliente.php?pagina=menureclamacao&NIF=" & Nif50

        ' UseShellExecute lets the system hand the URL to the default browser.
        Dim info As ProcessStartInfo = New ProcessStartInfo With {
            .UseShellExecute = True,
            .FileName = linkParaAbrir
        }

        Process.Start(info)

    End Sub

    Public Sub ABRIR_NAVEGADOR_MEUS_TICKET(ByVal Nif50 As String)

        Dim link_vistual = UrlDeReclamacoes
        ' Differs from the helper above only in the page path.
        Dim linkParaAbrir = link_vistual & "/menureclamacoes.php?pagina=menureclamacao&NIF=" & Nif50

        Dim info2 As ProcessStartInfo = New ProcessStartInfo With {
            .UseShellExecute = True,
            .FileName = linkParaAbrir
        }

        Process.Start(info2)

    End Sub
End Module
