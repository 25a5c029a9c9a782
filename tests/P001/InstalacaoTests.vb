Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' Installing a new company (Instalacao.CRIAR_SERVIDOR, as the multi-company manager
' calls it) from the package that 001's build makes leaves its database with the default administrator.
<Collection("Ecras")>
Public Class InstalacaoTests

    <Fact>
    Public Sub NovaEmpresaTemOAdministrador()
        Dim Base = Text.RegularExpressions.Regex.Match(CRIAR_BASE_DE_DADOS(""), "Data Source='([^']*)'").Groups(1).Value
        Dim Pasta = Path.GetDirectoryName(Base)
        Dim Pacote = Path.Combine(Pasta, "PacoteJalnevan.zip")
        Using Zip As New Ionic.Zip.ZipFile
            Zip.AddFile(Base, "")
            Zip.Save(Pacote)
        End Using

        Dim PastaAnterior = Environment.CurrentDirectory
        Environment.CurrentDirectory = Pasta
        Dim Instalada As Boolean
        Try
            ' The package is chosen in the installer's file dialog.
            Using Vigia As New Timer With {.Interval = 300}
                AddHandler Vigia.Tick, Sub()
                                           For Each Dialogo In Application.OpenForms.Cast(Of Form).ToList()
                                               Dim Nome = ECRA_CONTROLOS(Dialogo).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                               If Nome Is Nothing OrElse Dialogo.AcceptButton Is Nothing Then Continue For
                                               Nome.Text = Pacote
                                               Dialogo.AcceptButton.PerformClick()
                                           Next
                                       End Sub
                Vigia.Start()
                Instalada = JalviZa.Instalacao.CRIAR_SERVIDOR("5417000099", True)
            End Using
            Assert.True(Instalada)
            Assert.Equal("admin|admin", Ecras.LER(Torvalor.JalviZa.MultiEmpresa.BUSCAR_STRING_DE_CONEXAO_da_empresa_x("5417000099"), "SELECT NomeDeUsuario, PalavraPasse FROM Tb00Utilizadores"))
        Finally
            Environment.CurrentDirectory = PastaAnterior
        End Try
    End Sub

    ' Gestor Multi-Empresas (FrmInstalacaoMulti): a second company picked and "Tornar esta Empresa Padrão"
    ' (the table's menu) makes it the default in place of the first, and leaves it active; the first picked
    ' and the toolbar's "Tornar Padrão" makes it the default again.
    <Fact>
    Public Sub TornarPadraoDefineAEmpresaPadrao()
        Dim Lista = CRIAR_BASE_DE_DADOS("INSERT INTO tbEmpresas VALUES (2, 'AAM02', 'Loja do Bairro', '5417000123', '5417000123', " &
                                        "date('now', 'localtime') || ' 00:00:00', datetime('now', 'localtime'), 0, 1);", "agconfig.sql").Split("'"c)(3)
        Dim PastaAnterior = Environment.CurrentDirectory
        Environment.CurrentDirectory = Path.GetDirectoryName(Lista)
        Directory.CreateDirectory("C:\Wimdows")
        File.Move(Lista, "C:\Wimdows/agconfig.accdb")
        Dim St = JalviZa.Navegacao.BUSCAR_STRING_DE_CONEXAO_multi_empresas()
        Try
            Using Ecra As New JalviZa.FrmInstalacaoMulti
                Ecra.rodapeConexao.Text = St
                Ecra.Show()
                Ecra.Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "AAM02").Selected = True
                Ecras.FECHAR_DIALOGOS(AddressOf Ecra.botaoTornarPadrao2.PerformClick)
                Assert.Equal("AAM01|0|1" & vbLf & "AAM02|1|1", Ecras.LER(St, "SELECT CodigoEmpresa, EhPadrao, EstaActivada FROM tbEmpresas ORDER BY CodigoEmpresa"))
                Ecra.Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "AAM01").Selected = True
                Ecras.CLICAR(Ecra, "Button2")
            End Using
            Assert.Equal("AAM01|1|1" & vbLf & "AAM02|0|1", Ecras.LER(St, "SELECT CodigoEmpresa, EhPadrao, EstaActivada FROM tbEmpresas ORDER BY CodigoEmpresa"))
        Finally
            Environment.CurrentDirectory = PastaAnterior
        End Try
    End Sub

    <Fact>
    Public Sub UmaEmpresaSemLinhaNaoEhEncontrada()
        ' The multi-company manager's look-up of a company by a code with no row (012's, and 010's copy).
        Dim St = CRIAR_BASE_DE_DADOS("", "agconfig.sql")
        Assert.Null(Torvalor.JalviZa.MultiEmpresa.BUSCAR_UMA_EMPRESA(St, "AAM99"))
        Assert.Null(Torvalor.EmpresaGERAL.MultiEmpresa.BUSCAR_UMA_EMPRESA(St, "AAM99"))
    End Sub

    Private Shared Function ECRA_CONTROLOS(Pai As Control) As IEnumerable(Of Control)
        Return Pai.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(ECRA_CONTROLOS(c)))
    End Function
End Class
