Imports System.Net

''' <summary>
''' Chooses the client of the sale in rodapeCodigoVenda. It lists the clients and, on ESCOLHER,
''' puts the chosen one on the sale through the server (rodapeConexao "API") or straight in the
''' database (rodapeConexao holds the connection string), then leaves its code in
''' rodapeCodigoCliente.
''' </summary>
Public Class FrmEscolherCliente
    Inherits Form

    Public rodapeCodigoCliente As New Label With {.Visible = False}
    Public rodapeCodigoVenda As New Label With {.Visible = False}
    Public rodapeConexao As New Label With {.Visible = False}
    Private WithEvents listaClientes As New ListBox With {.Dock = DockStyle.Fill}
    Private WithEvents botaoEscolher As New Button With {.Text = "ESCOLHER", .Dock = DockStyle.Bottom, .Height = 40}
    Private Clientes As New List(Of BalcaoCliente)

    Public Sub New()
        Me.Text = "Escolher Cliente"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange(New Control() {listaClientes, botaoEscolher, rodapeCodigoCliente, rodapeCodigoVenda, rodapeConexao})
    End Sub

    Private Async Function PEDIR(Rota50 As String, Json50 As String) As Task(Of String)
        Using Cliente As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
            Cliente.Headers(HttpRequestHeader.ContentType) = "application/json; charset=utf-8"
            Return Await Cliente.UploadStringTaskAsync("http://localhost:8080/" & Rota50, Json50)
        End Using
    End Function

    Private Async Sub FrmEscolherCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim json As String
        If rodapeConexao.Text = "API" Then
            json = Await PEDIR("listartodosclientes", "{}")
        Else
            json = CriaJson.LISTAR_CLIENTES27(rodapeConexao.Text)
        End If
        Clientes = DE_JSON(Of List(Of BalcaoCliente))(json)
        listaClientes.DisplayMember = "NomeCliente"
        listaClientes.DataSource = Clientes
        listaClientes.SelectedIndex = Clientes.FindIndex(Function(C) C.CodigoCliente = rodapeCodigoCliente.Text)
    End Sub

    Private Async Sub botaoEscolher_Click(sender As Object, e As EventArgs) Handles botaoEscolher.Click, listaClientes.DoubleClick
        If listaClientes.SelectedIndex < 0 Then Exit Sub
        Dim Cliente As BalcaoCliente = Clientes(listaClientes.SelectedIndex)
        Dim json1 As String = EnvioPadrao.CRIAR_RESPOSTA_JSON(Cliente.CodigoCliente, Cliente.NomeCliente, rodapeCodigoVenda.Text)
        Dim json As String
        If rodapeConexao.Text = "API" Then
            json = Await PEDIR("actualizarclientenavenda", json1)
        Else
            json = CriaJson.ACTUALIZAR_CLIENTE_NA_VENDA(rodapeConexao.Text, json1)
        End If
        If Resposta.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(json).Resposta = "Sucesso" Then
            rodapeCodigoCliente.Text = Cliente.CodigoCliente
            Me.Close()
        Else
            MessageBox.Show("Não foi possível pôr este cliente na venda!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
