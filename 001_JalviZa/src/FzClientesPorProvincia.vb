' Fills the two date boxes with a range from 30 days before today up to today when the form loads;
' clicking the button reads that range back and replots the chart with one count per province.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FzClientesPorProvincia
    Private Sub CARREGAR_GRAFICO()
        ' Points are cleared before the dates are checked, so an invalid date leaves the chart
        ' empty.
        graficoDeClientes.Series("Resultados").Points.Clear()
        Dim inicio As Date
        Dim fim As Date
        If Not Date.TryParse(textoInicio.Text, inicio) OrElse Not Date.TryParse(textoFim.Text, fim) Then Return
        Dim taxa As Integer = 4
        Dim lista As New List(Of EstatisticaClientes)
        lista = EstatisticaClientes.LISTAR(inicio, fim, taxa)
        For Each linha In lista
            graficoDeClientes.Series("Resultados").Points.AddXY(linha.NomroProvincia, linha.Quantidade)
        Next
    End Sub
    Private Sub PREPARAR()
        Dim dataFim As Date = Now.Date
        Dim dataInicio As Date = dataFim.AddDays(-30)

        ' The Date is converted to text with the current culture, which is what Date.TryParse
        ' later reads back.
        textoInicio.Text = dataInicio
        textoFim.Text = dataFim
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CARREGAR_GRAFICO()
    End Sub

    Private Sub FzClientesPorProvincia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PREPARAR()
    End Sub
End Class
