Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports JalviZa
Imports Newtonsoft.Json.Linq

' 001: the mail and the vendor's API as the program reaches them, through its settings pointed
' at the stand-ins on 127.0.0.1 (stubs/SmtpSink, stubs/VendorApi; bash stubs/services.sh start).
<Collection("Ecras")>
Public Class ServidoresTests

    ' "Esqueci minha senha" on the login (FrmLOGIN): FrmRecSenhaPre takes the user, FrmRecuperacaoSenha
    ' mails him a new password and stores it.
    <Fact>
    Public Sub RecuperacaoDeSenhaEnviaPorCorreioANovaSenhaGravada()
        Dim St = BaseDaEmpresa.ABRIR_EMPRESA()
        ' Read by ModuloConexao when the screen first reaches it.
        JalviZa.My.MySettings.Default.ServidorDeEmails = "127.0.0.1"
        JalviZa.My.MySettings.Default.PortaServidorEmail = "2525"
        Dim Pasta = If(Environment.GetEnvironmentVariable("SMTP_PASTA"), "/tmp/jalviza-servicos/correio")
        Dim Antes = Now.AddSeconds(-1)
        ' The screens end the program once the mail is sent; this form, opened first, refuses that.
        Using Guarda As New Form With {.ShowInTaskbar = False}, Login As New FrmLOGIN, Vigia As New Timer With {.Interval = 200}
            AddHandler Guarda.FormClosing, Sub(s, e) e.Cancel = (e.CloseReason = CloseReason.ApplicationExitCall)
            ' Each dialog is filled in as it opens.
            AddHandler Vigia.Tick, Sub()
                                       Vigia.Stop()
                                       Dim Recuperacao = Application.OpenForms.OfType(Of FrmRecuperacaoSenha).FirstOrDefault(Function(f) f.Visible)
                                       Dim Pre = Application.OpenForms.OfType(Of FrmRecSenhaPre).FirstOrDefault(Function(f) f.Visible)
                                       If Recuperacao IsNot Nothing Then
                                           CLICAR(Recuperacao, "BunifuThinButton21")
                                           Recuperacao.Close()
                                       ElseIf Pre IsNot Nothing Then
                                           Pre.textoUsername.Text = "admin"
                                           Vigia.Start()
                                           Pre.BeginInvoke(New MethodInvoker(AddressOf Pre.botaoContinuar.PerformClick))
                                       Else
                                           Vigia.Start()
                                       End If
                                   End Sub
            Guarda.Show()
            Login.Show()
            Vigia.Start()
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Login.LinkLabel1, {New LinkLabelLinkClickedEventArgs(Login.LinkLabel1.Links(0))})
            Guarda.Close()
        End Using

        Dim Senha = Ecras.LER(St, "SELECT PalavraPasse FROM Tb00Utilizadores WHERE NomeDeUsuario = 'admin'")
        Assert.NotEqual("123", Senha)
        Assert.Equal(6, Senha.Length)
        Dim Correio = Directory.GetFiles(Pasta, "*.eml").Where(Function(f) File.GetLastWriteTime(f) >= Antes).Select(Function(f) File.ReadAllText(f))
        Assert.Contains(Correio, Function(m) m.Contains("<admin@teste.ao>") AndAlso m.Contains("redefinida para: " & Senha & "."))
    End Sub

    ' FzMenuVendasOnLine (a panel of FrmPainelCONTROLO) lists the vendor's invoices to this company;
    ' one invoice's JSON is fetched as its link does; a licence request (AM000_ENTIDADES_ENTIDADES_ENTIDADES's
    ' Button39) is refused, and the licence server (MariaDB) has none for that invoice (FrmLicencaPreActivacao).
    <Fact>
    Public Sub VendasDoFornecedorListadasELicencaRecusada()
        Dim St = BaseDaEmpresa.ABRIR_EMPRESA()
        JalviZa.My.MySettings.Default.ServidorAngogestao = "http://127.0.0.1:8382"
        Caminhos.DEFINIR_SERVIDOR_ANGOGESTAO()
        Base001.PORTUGUES()
        Try
            Dim Linha As DataGridViewRow
            Using Janela As New Form, Ecra As New FzMenuVendasOnLine
                Janela.Controls.Add(Ecra)
                Janela.Show()
                Assert.Equal(1, Ecra.tabelaVendas.Rows.Count)
                Linha = Ecra.tabelaVendas.Rows(0)
                Assert.Equal({"V000001", "FT FT202601/1", "EMPRESA EXEMPLO COMERCIO LDA", "Normal", "FT", "Enviado"},
                             {1, 2, 5, 6, 7, 8}.Select(Function(i) CStr(Linha.Cells(i).Value)))
                Dim Factura = JObject.Parse(VendaOnLine.BUSCAR_JSON_DE_UMA_FACTURA("AG", CStr(Linha.Cells(1).Value), CStr(Linha.Cells(2).Value), CStr(Linha.Cells(7).Value)))
                Assert.Equal("FT FT202601/1", CStr(Factura("CodigoDocumentoAGT")))
            End Using

            Dim Resposta As Torvalor.JalviZa.MunicipioUniversalResposta = Nothing
            Using Janela As New Form, Botao As New Button With {.Name = "Licenca"}
                AddHandler Botao.Click, Sub() Resposta = Torvalor.JalviZa.MunicipioUniversal.GRAvar(St, Caminhos.gravaractivacaodelicenca, "BGO", "Bengo")
                Janela.Controls.Add(Botao)
                CLICAR(Janela, "Licenca")
            End Using
            Assert.False(Resposta.ComSucesso)

            JalviZa.My.MySettings.Default.ServidorMySqlLicencas = "127.0.0.1"
            JalviZa.My.MySettings.Default.UtilizadorMySqlLicencas = "root"
            JalviZa.My.MySettings.Default.SenhaMySqlLicencas = ""
            JalviZa.Inicializacao.InicializaConexaoMySQL1(False)
            Using Tela As New FrmLicencaPreActivacao
                Tela.Show()
                Tela.textoFacturaPesquisa.Text = "FT FT202601/1"
                Tela.botaoPesquisar.PerformClick()
                Assert.Equal("NÃO EXISTE LICENÇA PARA ESTA FACTURA!", Tela.legendaLicencaNaoEncontrada.Text)
            End Using
        Finally
            Base001.REPOR_CULTURA()
        End Try
    End Sub
End Class
