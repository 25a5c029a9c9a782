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

    Private Shared Function ECRA_CONTROLOS(Pai As Control) As IEnumerable(Of Control)
        Return Pai.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(ECRA_CONTROLOS(c)))
    End Function
End Class
