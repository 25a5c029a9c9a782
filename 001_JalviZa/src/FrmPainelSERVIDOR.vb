Imports System.Net

''' <summary>
''' "Monitor de Vendas Teste" (FrmPainelCONTROLO, AM000_API_SERVIDOR): tries the routes of the sales
''' server that FrmMonitorFACTURACAO runs on port 8080, as SalesScreen calls them, and shows each
''' reply.
''' </summary>
Public Class FrmPainelSERVIDOR
    Inherits Form

    Private ReadOnly comboRota As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly textoEnvio As New TextBox With {.Dock = DockStyle.Top, .Text = "{}"}
    Private ReadOnly textoResposta As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both}

    Public Sub New()
        Text = "ANGOGESTÃO/Monitor de Vendas Teste"
        Size = New Size(700, 500)
        comboRota.Items.AddRange({"ping", "listarprodutos", "listarnomesdeclientes", "listarnomesdeformasdepagamento", "listartodosclientes", "listartodasvendas"})
        comboRota.SelectedIndex = 0
        Dim botaoEnviar As New Button With {.Text = "Enviar", .Dock = DockStyle.Top}
        AddHandler botaoEnviar.Click, AddressOf ENVIAR
        Controls.AddRange({textoResposta, botaoEnviar, textoEnvio, comboRota})
    End Sub

    Private Sub ENVIAR(sender As Object, e As EventArgs)
        Try
            Using Cliente As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
                Cliente.Headers(HttpRequestHeader.ContentType) = "application/json"
                textoResposta.Text = Cliente.UploadString("http://localhost:8080/" & comboRota.Text, textoEnvio.Text)
            End Using
        Catch ex As Exception
            textoResposta.Text = ex.Message
        End Try
    End Sub

End Class
