Imports Torvalor.EmpresaGERAL
Imports Xunit

' 010: "Definir como padrão" makes the chosen active payment method the only default, and stores
' its name as the company's default method.
<Collection("Ecras")>
Public Class FormasDePagamentoTests
    ' The shipped methods, with the bank transfer in use (CC stays off).
    Private Const Dados As String = "UPDATE tb100FormasDePgmto SET VamosUsar = 1 WHERE CodigoForma = 'TB';"

    Private Shared Function PADRONIZAR(St50 As String, CodigoForma50 As String) As FormasDePagamentoBD
        Using Ecra As New FrmFormasPgmto
            Ecra.rodapeConexao.Text = St50
            Ecra.Show()
            Dim Tabela = CType(Ecra.Controls.Find("Tabela", True).Single(), DataGridView)
            Tabela.Rows.Cast(Of DataGridViewRow).Single(Function(Linha) CStr(Linha.Cells(1).Value) = CodigoForma50).Selected = True
            Ecras.CLICAR(Ecra, "botaoPadronizar")
        End Using
        Return New FormasDePagamentoBD(St50)
    End Function

    <Fact>
    Public Sub AFormaEscolhidaPassaASerAUnicaPadrao()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Dados)
        Dim Formas = PADRONIZAR(St, "TB")
        Assert.Equal("Transferência Bancária", Formas.BUSCAR_NOME_DA_FORMA_PADRAO())
        Assert.Equal("TB", Ecras.LER(St, "SELECT group_concat(CodigoForma) FROM tb100FormasDePgmto WHERE EhPadrao"))
        Assert.Equal("Transferência Bancária", Ecras.LER(St, "SELECT Valor FROM tbConfVariaveisstring WHERE Nome = 'EMPRESA_FormaPgmtoPadrao'"))
    End Sub

    <Fact>
    Public Sub UmaFormaInactivaNaoPassaAPadrao()
        Dim St = BaseDeTeste.CRIAR_BASE_DE_DADOS(Dados)
        Dim Formas = PADRONIZAR(St, "CC")
        Assert.Equal("Numerário", Formas.BUSCAR_NOME_DA_FORMA_PADRAO())
    End Sub
End Class
