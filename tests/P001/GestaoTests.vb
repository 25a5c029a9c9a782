Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports JalviZa

' 001 and 012: the company's one-time update, the password, fiscal years and territories, through
' their screens, on the database a new company starts with (jalnevan.sql, jalnevan-modelo.sql and
' jalnevan-admin.sql, as the build makes it).
<Collection("Ecras")>
Public Class GestaoTests

    Private Shared Function EMPRESA_NOVA() As String
        Dim Pasta = Path.GetDirectoryName(GetType(GestaoTests).Assembly.Location)
        Return BaseDeTeste.CRIAR_BASE_DE_DADOS(File.ReadAllText(Path.Combine(Pasta, "jalnevan-admin.sql")))
    End Function

    Private Shared Function CONTROLO(Ecra As Form, Nome50 As String) As Control
        Return Ecra.Controls.Find(Nome50, True).Single()
    End Function

    ' ControladorUPDATE finds the stored version behind the program's and opens FrmAfterUpDATE, which
    ' adds the columns, tables and settings of this version and stores the version.
    <Fact>
    Public Sub AActualizacaoAcertaABaseDaEmpresa()
        Dim Anterior = Environment.CurrentDirectory
        Dim Ficheiro = EMPRESA_NOVA().Split("'"c)(3)
        ' The company's database where the program looks for it, from the folder it starts in.
        Environment.CurrentDirectory = Path.GetDirectoryName(Ficheiro)
        Directory.CreateDirectory("C:\Wimdows\System32\Dados\Bancos")
        File.Move(Ficheiro, "C:\Wimdows\System32\Dados\Bancos/jalnevan.accdb")
        Try
            Using Ecra As New FrmAfterUpDATE
                Ecra.rodapeCaminho.Text = "System32"
                Ecra.Show()
                Dim Limite = Now.AddSeconds(60)
                While Not Ecra.botaoConcluir.Visible AndAlso Now < Limite
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                Assert.Equal("ACTUALIZAÇÃO CONCLUÍDA COM ÊXITO", Ecra.Label4.Text)
            End Using
            Dim St = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            Assert.Equal(Torvalor.Programador.VERSAO_DO_CLICKONCE(), Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St, "JALNEVAN_Versao"))
            Assert.True(Torvalor.JalviZa.ProcuradorDePreferencias.ESTA_VARIAVEL_EXISTE(St, "tbConfVariveisBoleanas", "EstamosEmContingencia"))
            Assert.Equal("tb00MacRegistos", Ecras.LER(St, "SELECT name FROM sqlite_master WHERE name LIKE 'tb00MacRegistos'"))
            ' The next start finds the company up to date and opens nothing.
            Assert.True(ControladorUPDATE.A_VERSAO_ESTA_EM_DIA("System32"))
        Finally
            Environment.CurrentDirectory = Anterior
        End Try
    End Sub

    ' The VD menu's "Mudar senha" (012 FrmCambioDeSenha): the current password opens the new one's
    ' fields; a wrong one keeps them hidden.
    <Fact>
    Public Sub MudaASenhaDoUtilizador()
        Dim St = EMPRESA_NOVA()
        Using Ecra As New Torvalor.JalviZa.FrmCambioDeSenha
            Ecra.rodaoeNomeDeUsuario.Text = "admin"
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.rodapeEhRecuperacao.Text = "False"
            Ecra.Show()
            CONTROLO(Ecra, "textoSenhaAntiga").Text = "321"
            Assert.False(CONTROLO(Ecra, "textoSenha1").Visible)
            CONTROLO(Ecra, "textoSenhaAntiga").Text = "123"
            Assert.True(CONTROLO(Ecra, "textoSenha1").Visible)
            CONTROLO(Ecra, "textoSenha1").Text = "nova456"
            CONTROLO(Ecra, "textoSenha2").Text = "nova456"
            Ecras.CLICAR(Ecra, "botaoGravar")
        End Using
        Assert.Equal("nova456", Ecras.LER(St, "SELECT PalavraPasse FROM Tb00Utilizadores WHERE NomeDeUsuario = 'admin'"))
    End Sub

    ' The control panel's "Anos Fiscais" (012 FrmAnoFiscal27): a new year is listed and becomes the default.
    <Fact>
    Public Sub AbreUmNovoAnoFiscal()
        Dim St = EMPRESA_NOVA()
        Using Ecra As New Torvalor.JalviZa.FrmAnoFiscal27
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.Show()
            Ecras.CLICAR(Ecra, "botaoNovo")
            Assert.Equal(CStr(Now.Year), CONTROLO(Ecra, "textoDesignacao").Text)
            CONTROLO(Ecra, "textoDesignacao").Text = "2031"
            Ecras.CLICAR(Ecra, "botaoGravar")
            Dim Tabela = CType(CONTROLO(Ecra, "Tabela"), DataGridView)
            Assert.Contains(Tabela.Rows.Cast(Of DataGridViewRow), Function(L) CStr(L.Cells(2).Value) = "2031")
        End Using
        Assert.Equal(2031, Torvalor.JalviZa.AnoEconomico27.BUSCAR_ANO_PADRAO(St))
    End Sub

    ' A designation that is not a year is refused with a message; nothing is saved.
    <Fact>
    Public Sub UmAnoFiscalQueNaoENumeroNaoEGravado()
        Dim St = EMPRESA_NOVA()
        Dim Anos = Ecras.LER(St, "SELECT COUNT(*) FROM tb00AnoEconomico")
        Using Ecra As New Torvalor.JalviZa.FrmAnoFiscal27
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.Show()
            Ecras.CLICAR(Ecra, "botaoNovo")
            CONTROLO(Ecra, "textoDesignacao").Text = "Ano novo"
            Ecras.CLICAR(Ecra, "botaoGravar")
        End Using
        Assert.Equal(Anos, Ecras.LER(St, "SELECT COUNT(*) FROM tb00AnoEconomico"))
    End Sub

    ' The control panel's "Províncias" (012 FrmProvincias19): a province of Angola is added; a second
    ' capital is refused.
    <Fact>
    Public Sub AcrescentaUmaProvincia()
        Dim St = EMPRESA_NOVA()
        Using Ecra As New Torvalor.JalviZa.FrmProvincias19
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.Show()
            For Each Provincia In {"Bengo", "Huambo"}
                Ecras.CLICAR(Ecra, "botaoNovo")
                CONTROLO(Ecra, "textoDesignacao").Text = Provincia
                CType(CONTROLO(Ecra, "comboPais"), ComboBox).SelectedItem = "Angola"
                CType(CONTROLO(Ecra, "selectorCapital"), CheckBox).Checked = (Provincia = "Huambo")
                Ecras.CLICAR(Ecra, "botaoGravar")
            Next
        End Using
        Assert.Equal("Bengo|AO|0", Ecras.LER(St, "SELECT Designacao, CodigoPais, EhCapital FROM Tb00Provincias WHERE Designacao <> 'Luanda'"))
    End Sub

    ' A second new province, saved with the country the combo still shows, is stored in that country.
    <Fact>
    Public Sub ANovaProvinciaFicaNoPaisQueOComboMostra()
        Dim St = EMPRESA_NOVA()
        Using Ecra As New Torvalor.JalviZa.FrmProvincias19
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.Show()
            Ecras.CLICAR(Ecra, "botaoNovo")
            CONTROLO(Ecra, "textoDesignacao").Text = "Bengo"
            CType(CONTROLO(Ecra, "comboPais"), ComboBox).SelectedItem = "Angola"
            Ecras.CLICAR(Ecra, "botaoGravar")
            Ecras.CLICAR(Ecra, "botaoNovo")
            Assert.Equal("Angola", CONTROLO(Ecra, "comboPais").Text)
            CONTROLO(Ecra, "textoDesignacao").Text = "Huambo"
            Ecras.CLICAR(Ecra, "botaoGravar")
        End Using
        Assert.Equal("AO", Ecras.LER(St, "SELECT CodigoPais FROM Tb00Provincias WHERE Designacao = 'Huambo'"))
    End Sub

    ' 014 ModeloDeFacura lists a province's municipalities by the province's code and by its name.
    <Fact>
    Public Sub OsMunicipiosDeUmaProvinciaSaoListados()
        Dim St = EMPRESA_NOVA()
        Dim Modelo As New Torvalor.UniversalForms.ModeloDeFacura(St)
        Assert.Contains("Talatona", Modelo.LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_CODIGO_PROVINCIA(St, "LDA"))
        Assert.Contains("Talatona", Modelo.LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_NOME_PROVINCIA(St, "Luanda"))
    End Sub
End Class
