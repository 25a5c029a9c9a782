' Opens the cash-register sales report modally, filling its footer fields with the shared
' connection string, logged user, logo path, and the username and document type to filter by.
Imports System.Data.OleDb

Module ModuloRelatorioVendas
    Public Sub PREVISUALIZAR_LISTA(ByVal Username50 As String, ByVal TipoDoc50 As String)

        Dim NewRelatorio As New Torvalor.RenletecRelatorios.FrmAdocVendasDoCAIXA
        NewRelatorio.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        NewRelatorio.rodapeUsernameLogado.Text = Navegacao.UsernameLogado
        NewRelatorio.rodapeUsernamePesquisa.Text = Username50
        NewRelatorio.rodapeCaminhoLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80
        NewRelatorio.rodapeCodigoTipoDocumento.Text = TipoDoc50
        ' ShowDialog blocks until the report closes, so every field is set first.
        NewRelatorio.ShowDialog()

    End Sub

End Module
