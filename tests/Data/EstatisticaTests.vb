Imports Xunit

' 001 EstatisticaClientes: the first n provinces by clients registered in the period, with Access's SELECT TOP n, on the company
' database of the program's session.
<Collection("Sessao001")>
Public Class EstatisticaTests
    <Fact>
    Public Sub PrimeirasProvinciasPorClientes()
        Dim conexao = INICIAR("")
        For Each provincia In {"LDA", "LDA", "BGO", "HUI"}
            Executar(conexao, "INSERT INTO tb01Clientes (CodigoCliente, CodigoProvincia, DataRegisto) VALUES (?, ?, datetime('now', 'localtime', 'start of day'))", "C" & provincia, provincia)
        Next
        Assert.Equal(2, JalviZa.EstatisticaClientes.LISTAR(Date.Today, Date.Today, 2).Count)
        Assert.Equal("LDA", JalviZa.EstatisticaClientes.LISTAR(Date.Today, Date.Today, 1).Single.NomroProvincia)
        ' A period before every client's registration counts none of them.
        Assert.Empty(JalviZa.EstatisticaClientes.LISTAR(Date.Today.AddDays(-60), Date.Today.AddDays(-31), 4))
    End Sub
End Class

' 001 FrmPainelCONTROLO: its ESTATÍSTICA shows the clients by province (FzClientesPorProvincia) in the
' panel's centre, as the menus show their other screens.
<Collection("Ecras")>
Public Class EstatisticaDoPainelTests
    <Fact>
    Public Sub EstatisticaAbreNoPainel()
        Dim conexao = INICIAR("")
        Executar(conexao, "INSERT INTO tb01Clientes (CodigoCliente, CodigoProvincia, DataRegisto) VALUES ('C1', 'LDA', datetime('now', 'localtime', 'start of day')), ('C2', 'LDA', datetime('now', 'localtime', 'start of day')), ('C3', 'BGO', datetime('now', 'localtime', 'start of day'))")
        DEFINIR("cyvatix", New FacturacaoElectronica.Chave(False, False))
        Using Painel As New JalviZa.FrmPainelCONTROLO
            Painel.Show()
            Painel.ToolStripButton6.PerformClick()
            Dim Estatistica = Painel.panelSalaCentral.Controls.OfType(Of JalviZa.FzClientesPorProvincia).Single()
            Estatistica.Button1.PerformClick()
            Dim Pontos = Estatistica.graficoDeClientes.Series("Resultados").Points
            ' With the final consumer that the company ships with, in Luanda.
            Assert.Equal({"BGO 1", "LDA 3"}, Pontos.Select(Function(p) p.AxisLabel & " " & p.YValue).OrderBy(Function(p) p))
            Painel.Close()
        End Using
    End Sub
End Class
