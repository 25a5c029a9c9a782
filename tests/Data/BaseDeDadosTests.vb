Imports System.Globalization
Imports System.Threading
Imports Xunit

' The data jobs, through the program's own data classes, on databases made from the shipped schemas
' and opened through the OleDb stand-in, in the culture the program was written for.
Public Class BaseDeDadosTests
    Implements IDisposable

    Private ReadOnly Anterior As CultureInfo = CulturaDoPrograma()

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = Anterior
    End Sub

    ' 012 MultiEmpresa: a company written with today's date as dd/MM/yyyy text and "True" in the SQL,
    ' numbered after the company that agconfig ships with, and read back by the company list.
    <Fact>
    Public Sub EmpresaGravadaELidaComADataDeHoje()
        Dim conexao = CRIAR_BASE_DE_DADOS("", "agconfig.sql")
        Assert.True(Torvalor.JalviZa.MultiEmpresa.GRAVAR_REGISTO(conexao, False, "NOVO", "Loja do Bairro", "5417000123"))
        Dim loja = Torvalor.JalviZa.MultiEmpresa.LISTAR(conexao).Single(Function(e) e.NomeEmpresa = "Loja do Bairro")
        Assert.Equal("AAM02", loja.CodigoEmpresa)
        Assert.Equal("5417000123", loja.CaminhoWindows)
        Assert.Equal(Date.Today, loja.DataRegisto)
        Assert.True(loja.EstaActivada)
        Assert.False(loja.EhPadrao)
        Assert.Equal(Date.Today.ToString("yyyy-MM-dd") & " 00:00:00", Executar(conexao, "SELECT CAST(DataRegisto AS TEXT) FROM tbEmpresas WHERE NIF = ?", "5417000123"))
    End Sub

    ' 008 TabelaDoBanco fills a column with a default value written with a decimal comma: it is kept as
    ' a number. (Read beside the program: the program's reader shows a message box when it fails.)
    <Fact>
    Public Sub ValorComVirgulaGuardadoComoNumero()
        Dim conexao = CRIAR_BASE_DE_DADOS("")
        Executar(conexao, "INSERT INTO tb00PreferenciasGerais (Nome, Valor) VALUES (?, ?)", "MargemDeLucro", 0)
        Assert.True(Torvalor.TabelaDoBanco.ACTUALIZAR_UM_ATRIBUTO(conexao, "tb00PreferenciasGerais", "Valor", "D", CStr(1234.5)))
        Assert.Equal(1234.5, Executar(conexao, "SELECT Valor FROM tb00PreferenciasGerais WHERE Nome = ?", "MargemDeLucro"))
    End Sub

    ' 012 ProcuradorDePreferencias: the reading leaves its reader open, the UPDATE binds value and name
    ' by position, and its result is whether RecordsAffected counted a row.
    <Fact>
    Public Sub PreferenciaActualizadaComOLeitorAberto()
        Dim conexao = CRIAR_BASE_DE_DADOS("")
        Executar(conexao, "INSERT INTO tb00PreferenciasGerais (Nome, Valor) VALUES (?, ?)", "TaxaDeCambio", 1.5)
        Assert.Equal(1.5, Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_DOUBLE(conexao, "TaxaDeCambio"))
        Assert.True(Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_double(conexao, "TaxaDeCambio", 2.25))
        Assert.False(Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_double(conexao, "NaoExiste", 3))
        Assert.Equal(2.25, Executar(conexao, "SELECT Valor FROM tb00PreferenciasGerais WHERE Nome = ?", "TaxaDeCambio"))
    End Sub

    ' 007 ImprimirVendasDoCAIXA: the sales of a period, chosen with Access #MM/dd/yyyy# dates made from
    ' the dd/MM/yyyy dates that the report screen gives.
    <Fact>
    Public Sub VendasDoPeriodo()
        Dim conexao = CRIAR_BASE_DE_DADOS("")
        Executar(conexao, "UPDATE tb00ParametrosEmpresa SET Designacao = ?, Contribuinte = ?, Sede = ?, Gerente = ?, Endereco = ?, Email = ?, Site = ?, Telefone1 = ?, Telefone2 = ?, Provincia = ?, NumeroINSS = ?, EnderecoDoFacebook = ?",
                 "Loja", "5417000123", "Luanda", "Gerente", "Rua 1", "loja@example.com", "", "923000000", "", "Luanda", "", "")
        Executar(conexao, "INSERT INTO Tb00Utilizadores (NomeDeUsuario, NomeCompleto, Genero, EmailDoUsuario, TelefoneDoUsuario) VALUES (?, ?, ?, ?, ?)", "admin", "Administrador", "M", "", "")
        For Each venda In {({"Antes", "2024-02-29 00:00:00"}), ({"Primeiro dia", "2024-03-01 00:00:00"}), ({"Ultimo dia", "2024-03-31 00:00:00"}), ({"Depois", "2024-04-01 00:00:00"})}
            Executar(conexao, "INSERT INTO tb03VendasMercadoria (CodigoVenda, NomeCliente, ValorVenda, DataRegistoDiario, Username, ValorCliente, ValorCaixa, ValorBanco, DescontoComercial, DescontoFinanceiro, ImpostoDeConsumo, EstadoDoDocumento, ValorAdiantado, TipoDeEmissao, CodigoDoDocumentoNoSaft) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     venda(0), venda(0), 1000, venda(1), "admin", 0, 1140, 0, 0, 0, 140, "N", 0, "FT", "FT " & venda(0))
        Next
        Dim lista = Torvalor.RenletecRelatorios.ImprimirVendasDoCAIXA.CRIAR_LISTA(conexao, "FT", "admin", "01/03/2024", "31/03/2024", "", "Todos")
        Assert.Equal({"Ultimo dia", "Primeiro dia"}, lista.Select(Function(l) l.NomeCliente))
        Assert.Equal("31-03-2024", lista(0).DataRegisto)
    End Sub

    ' 005 ReciboParaMenu: the receipts of a period (here today), chosen by comparing CDATE of the stored
    ' day with CDATE of the period's dates written in the culture's dd/MM/yyyy.
    <Fact>
    Public Sub RecibosDeHoje()
        Dim conexao = CRIAR_BASE_DE_DADOS("")
        For Each dia In {Date.Today.AddDays(-1), Date.Today}
            Executar(conexao, "INSERT INTO tb100RecibosDePagamento (CodigoCliente, CodigoRecibo, CodigoTipoDocumento, ValorRecibo, ValorCaixa, ValorBanco, ValorCliente, DescontoComercial, DescontoFinanceiro, DataRegistoDiario, Username, EstadoDoDocumento, EmitidoMesmo, CodigoDocAGT, CodigoVendaOuPs, NomeDoCliente, NifDoCliente, TelefoneCliente) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     "C1", "RC " & dia.Day, "RC", 1140, 1140, 0, 0, 0, 0, dia.ToString("yyyy-MM-dd HH:mm:ss"), "admin", "N", "Sim", "RC 1", "FT 1", "Cliente", "5417000123", "")
        Next
        Dim recibos = ValteRix.ReciboParaMenu.LISTAR_VENDAS(conexao, Date.Today, Date.Today)
        Assert.Equal({"RC " & Date.Today.Day}, recibos.Select(Function(r) r.CodigoRecibo))
        Assert.Equal(Date.Today, recibos(0).DataRegistoDiario)
    End Sub
End Class
