Imports System.Globalization
Imports System.Threading
Imports Xunit

' The data jobs, through the program's own data classes, on databases made from the shipped schemas,
' in the culture the program was written for.
Public Class BaseDeDadosTests
    Implements IDisposable

    Private ReadOnly Anterior As CultureInfo = CulturaDoPrograma()

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = Anterior
    End Sub

    ' 012 MultiEmpresa: a company registered today, numbered after the company that agconfig ships
    ' with, and read back by the company list.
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
    End Sub
End Class
