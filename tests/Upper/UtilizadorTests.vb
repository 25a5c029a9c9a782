Imports Torvalor.UniversalForms
Imports Xunit

' 014: saving a new user (FrmUtilizadores "Gravar") stores the user under the chosen profile and
' gives the user every right of that profile.
<Collection("Ecras")>
Public Class UtilizadorTests
    Private Const Perfil As String =
        "INSERT INTO Tb00TiposDeUtilizadores (CodigoTipoUtilizador, Designacao, Numeracao) VALUES ('02', 'Caixa', 2);" & vbLf &
        "INSERT INTO Tb00Direitos (CodigoDireito, Designacao, CodigoModulo, Numeracao) VALUES ('D1', 'Vender', 'VD', 1), ('D2', 'Anular venda', 'VD', 2), ('D3', 'Gerir utilizadores', 'AD', 3);" & vbLf &
        "INSERT INTO Tb00DireitosDaCategoria (Numeracao, CodigoTipoUtilizador, CodigoDireito, CodigoDireitoDaCategoria) VALUES (1, '02', 'D1', '01'), (2, '02', 'D2', '02');"

    <Fact>
    Public Sub NovoUtilizadorFicaComOsDireitosDoPerfil()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Perfil)
        Assert.True(Utilizador.ADICIONAR(St, "02", "ana", "Segredo1", "Ana Silva", "F", "ana@empresa.example", "923000000", "Ana", "Sra."))

        Assert.Equal("02|Ana Silva|Segredo1", Ecras.LER(St, "SELECT CodigoTipoUtilizador, NomeCompleto, PalavraPasse FROM Tb00Utilizadores WHERE NomeDeUsuario = 'ana'"))
        Assert.Equal("D1|Vender" & vbLf & "D2|Anular venda", Ecras.LER(St, "SELECT CodigoDireito, Designacao FROM Tb00DireitosDoUsuario WHERE NomeDeUsuario = 'ana' ORDER BY CodigoDireito"))
    End Sub

    <Fact>
    Public Sub OApelidoSegueONomeEscrito()
        ' The full name of a new user typed one key at a time: the nickname it fills is the whole name.
        Using Ecra As New FrmUtilizadores
            For i = 1 To "Ana Silva".Length
                Ecra.Controls.Find("textoNomeCompleto", True).Single().Text = "Ana Silva".Substring(0, i)
            Next
            Assert.Equal("Ana Silva", Ecra.Controls.Find("textoApelido", True).Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditarUmUtilizadorGuardaOSeuTitulo()
        ' A user saved with a title, opened with Editar and saved as it is, keeps the title.
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Perfil)
        Utilizador.ADICIONAR(St, "02", "ana", "Segredo1", "Ana Silva", "F", "ana@empresa.example", "923000000", "Ana", "Dra.")
        ' The titles come from the program's catalogue beside the running program.
        Dim Catalogo = IO.Path.Combine(Application.StartupPath, "TorvalorSystem.accdb")
        IO.File.Copy(BaseDeTeste.CRIAR_BASE_DE_DADOS("", "TorvalorSystem.sql").Split("'"c)(3), Catalogo, True)
        Using Ecra As New FrmUtilizadores
            Ecra.rodapeStringDeConexao.Text = St
            Ecra.rodapeEstamosEmTeste.Text = "False"
            Ecra.Show()
            Dim Tabela = CType(Ecra.Controls.Find("Tabela", True).Single(), DataGridView)
            Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(Linha) CStr(Linha.Cells(1).Value) = "ana").Selected = True
            Ecras.CLICAR(Ecra, "botaoEditar")
            Ecras.CLICAR(Ecra, "botaoGravar")
        End Using
        IO.File.Delete(Catalogo)

        Assert.Equal("Dra.", Ecras.LER(St, "SELECT Titulo FROM Tb00Utilizadores WHERE NomeDeUsuario = 'ana'"))
    End Sub
End Class
