Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Issue 8: every form and user control of the parts these tests reference is created, shown and
' closed without an exception (their resources and fonts load), on a database made from the shipped
' schema. The parts are found by reflection over the built assemblies beside the tests; a part the
' tests don't reference is not there.
<Collection("Ecras")>
Public Class FormsTests
    Private Shared ReadOnly Partes As String() = {"Eldatix", "Torvalor", "TorvalorJalviZa", "TorvalorACCESS", "FacturacaoElectronica",
        "TorvalorAGT", "ValteRix", "WeltaFen", "TorvalorRenletecRelatorios", "TorvalorClienteServidor", "TorvalorSoftwareEMPRESARIAL",
        "TorvalorEmpresaGERAL", "TorvalorUniversalForms", "TorvalorProdutoACCESS", "JalviZa", "RenletecFactura"}

    ' What the program's callers hand a screen in its hidden footer labels before it loads, beside the
    ' connection, and the rows that it then reads.
    Private Shared ReadOnly Chamadas As New Dictionary(Of String, String()) From {
        {"FrmMunicipios", {"rodapeCodigoProvinciaEmGestao", "Todas"}},
        {"FrmCambioDeSenha", {"rodaoeNomeDeUsuario", "ana", "rodapeEhRecuperacao", "False"}},
        {"FrmCriarInventario", {"rodapeCodigoInventario", "Novo", "rodapeusername", "ana"}},
        {"FrmInventarioREAL", {"rodapeCodigoInventario", "INV26/01", "rodapeCodigoProduto", "P01"}},
        {"FrtInventario", {"rodapeCodigoInventario", "Tudo", "rodapeModelo", "01"}},
        {"FrtBaixaEstoque", {"rodapeCodigoProduto", "Todos", "rodapeModelo", "01"}},
        {"F02MicroCategoriaProdutoSoN1", {"rodapeCodigoMicroCategoria", "Novo", "rodapeEstamosEmTeste", "False"}},
        {"F02MicroCategoriaProdutoSoN2", {"rodapeCodigoMicroCategoria", "Novo", "rodapeEstamosEmTeste", "False"}},
        {"F02MicroCategoriaN3", {"rodapeCodigoMicroCategoria", "Novo", "rodapeEstamosEmTeste", "False"}},
        {"F02SubCategoriaN2", {"rodapeCodigoMicroCategoria", "Novo", "rodapeEstamosEmTeste", "False"}},
        {"F02CategoriaProdutoN3", {"rodapeCodigoCategoria", "Novo", "rodapeEstamosEmTeste", "False"}},
        {"F02CategoriaProdutoSoN2", {"rodapeCodigoCategoria", "Novo", "rodapeEstamosEmTeste", "False"}},
        {"Frm02Categoria", {"rodapeCodigoCategoriaFuncionario", "Novo", "rodapeEstamosEmTeste", "False", "rodapeUsarEscalao", "False"}},
        {"FrmDIreitosSeleccionados", {"textoNomedeUsuario", "ana", "rodapeEmTeste", "False"}}}
    Private Const Registos = "INSERT INTO Tb00TiposDeUtilizadores (CodigoTipoUtilizador, Designacao, Excluido) VALUES ('T1', 'Caixa', 0);" &
        "INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Conectado, Estado, LastLoginDate, " &
        "TentativasRestantes, NextUpDateDate, EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto, Excluido) VALUES " &
        "('T1', 'ana', '123', 'Ana Silva', 'F', 0, 'Normal', '2026-01-05 08:00:00', 4, '2026-06-05 08:00:00', '', '', 'Ana', '', 'Vazio', 0);" &
        "INSERT INTO tb03SuperCategoriaProdutos (CodigoSuperCategoriaProduto, Designacao, Comentario, Numeracao) VALUES ('0', 'GERAL', '', 1);" &
        "INSERT INTO tb03CategoriaProdutos (CodigoCategoriaProduto, CodigoSuperCategoriaProduto, Designacao, Comentario, Numeracao) VALUES ('0', '0', 'GERAL', '', 1);" &
        "INSERT INTO tb00ParametrosEmpresa (Designacao, Contribuinte, Sede, Tipo, Tamanho, Gerente, Endereco, Email, Site, Telefone1, Telefone2, CapitalSocial, Provincia, Actividade, ComentarioRodapeDaFactura, EnderecoDoFacebook, NumeroINSS) " &
        "VALUES ('Empresa', '5000000000', 'Luanda', 'Lda', 'Pequena', 'Gerente', 'Rua 1', 'geral@empresa.example', '', '923000000', '', '0', 'Luanda', 'Comércio', '', '', '');" &
        "INSERT INTO tbConfVariaveisAssinantes (CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero, Numeroordem) VALUES ('DCO', 'Director Comercial', 'Director', 'Dr.', 'Ana Silva', 'F', 1);" &
        "INSERT INTO tb03ProdutosDoInventario (CodigoInventario, CodigoProduto, CodigoItemInventario, NomeProduto, EstoqueAnterior, QuantidadeAlterada, EstoqueActual, Confirmado, DataHoraConfirmacao, UsernameConfirmacao, PrecoDeCompra, DataExpiracao) " &
        "VALUES ('INV26/01', 'P01', 'INV26/01/0001', 'Caderno', 10, 0, 10, 0, '2026-01-05 08:00:00', 'ana', 50, '2028-01-01 00:00:00');"

    Private Shared Function Ecras() As IEnumerable(Of Type)
        Dim pasta = Path.GetDirectoryName(GetType(FormsTests).Assembly.Location)
        Return From parte In Partes
               From ficheiro In {Path.Combine(pasta, parte & ".dll"), Path.Combine(pasta, parte & ".exe")}
               Where File.Exists(ficheiro)
               From tipo In Assembly.LoadFrom(ficheiro).GetTypes()
               Where (GetType(Form).IsAssignableFrom(tipo) OrElse GetType(UserControl).IsAssignableFrom(tipo)) AndAlso
                     Not tipo.IsAbstract AndAlso Not tipo.ContainsGenericParameters AndAlso tipo.GetConstructor(Type.EmptyTypes) IsNot Nothing
               Select tipo
    End Function

    <Fact>
    Public Sub CadaEcraAbreEFecha()
        Dim conexao = CRIAR_BASE_DE_DADOS(Registos)
        Dim falhas As New List(Of String)
        Dim erroNoCiclo As Exception = Nothing
        Dim apanhar As Threading.ThreadExceptionEventHandler = Sub(s, e) erroNoCiclo = e.Exception
        AddHandler Application.ThreadException, apanhar
        ' A dialog that a screen opens while it loads is closed, so that its modal loop returns.
        Dim abertas As New HashSet(Of Form)
        Using vigia As New Timer With {.Interval = 300}
            AddHandler vigia.Tick, Sub()
                                       For Each outra In Application.OpenForms.Cast(Of Form).Where(Function(f) Not abertas.Contains(f)).ToList()
                                           outra.Close()
                                       Next
                                   End Sub
            vigia.Start()
            For Each tipo In Ecras()
                erroNoCiclo = Nothing
                Try
                    Using ecra = CType(Activator.CreateInstance(tipo), Control)
                        Dim rotulos As New List(Of String) From {"rodapeConexao", conexao, "rodapeStringDeConexao", conexao, "rodapeCaminho", conexao}
                        If Chamadas.ContainsKey(tipo.Name) Then rotulos.AddRange(Chamadas(tipo.Name))
                        For i = 0 To rotulos.Count - 1 Step 2
                            Dim rotulo = tipo.GetProperty(rotulos(i), BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                            If rotulo IsNot Nothing Then rotulo.PropertyType.GetProperty("Text").SetValue(rotulo.GetValue(ecra), rotulos(i + 1))
                        Next
                        Dim janela = TryCast(ecra, Form)
                        If janela Is Nothing Then
                            janela = New Form()
                            janela.Controls.Add(ecra)
                        End If
                        abertas.Add(janela)
                        janela.Show()
                        Application.DoEvents()
                        janela.Close()
                        abertas.Remove(janela)
                        janela.Dispose()
                    End Using
                Catch ex As Exception
                    erroNoCiclo = If(TryCast(ex, TargetInvocationException)?.InnerException, ex)
                End Try
                If erroNoCiclo IsNot Nothing Then falhas.Add(tipo.FullName & ": " & erroNoCiclo.GetType().Name & " " & erroNoCiclo.Message)
            Next
        End Using
        RemoveHandler Application.ThreadException, apanhar
        Assert.True(falhas.Count = 0, String.Join(Environment.NewLine, falhas))
    End Sub
End Class
