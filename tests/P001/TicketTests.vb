Imports System.IO
Imports Xunit

' 001 FrmNovoTICKET's "Finalizar" (Ticket): the company's database, the one the program opens, and the
' description are staged under Tiket for the zip; the staging folder is then deleted.
<Collection("Ecras")>
Public Class TicketTests
    <Fact>
    Public Sub TicketLevaABaseEADescricao()
        Base001.INICIAR("")
        Dim Pasta As String = Base001.LER("CaminhoLocal80")
        ' The folder chooser is cancelled: no zip is written, ZIPAR_PASTA says so, and the staged files stay until APAGAR_PASTA_TIKET.
        Dim Zipado As Boolean
        Ecras.FECHAR_DIALOGOS(Sub() Zipado = JalviZa.Ticket.ZIPAR_PASTA(Pasta, "5000000000", "O relatório não abre."))
        Assert.False(Zipado)
        Dim Copia = Path.Combine(Pasta, "Tiket", "50000000002026")
        Assert.Equal(New FileInfo(Base001.Ficheiro).Length, New FileInfo(Path.Combine(Copia, "jalnevan.accdb")).Length)
        Assert.Equal("O relatório não abre.", File.ReadAllText(Path.Combine(Copia, "Explicacao.txt")))
        Assert.True(JalviZa.Ticket.APAGAR_PASTA_TIKET(Pasta))
    End Sub
End Class
