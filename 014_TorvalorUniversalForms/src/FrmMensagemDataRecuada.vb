' Shows a borderless message asking the user to set the date later than the last recorded login.
' That login date is looked up through the connection string held in the footer label, then
' written into the caption label.
Option Explicit On

Imports Torvalor.ControladorDeData.Dal
Imports Torvalor.UniversalForms.Ferramentas
Public Class FrmMensagemDataRecuada

    Private Sub CARREGAR_DADOS()

        ' The footer label must already hold the connection string before the form loads.
        Dim stringDeconexao As String = rodapeStringDeConexao.Text
        Dim horaLocal As Date = Date.Now

        Dim dataUltimoLogin As Date = BUSCAR_DATA_DO_ULTIMO_LOGIN(stringDeconexao)


        Dim primeiraParte As String = String.Concat("Por favor, acerte a data.", vbNewLine, " Altere para uma data superior à ")
        ' Passing the Date to Concat formats it with the current culture's date format.
        Dim segundaParte As String = String.Concat(dataUltimoLogin, vbNewLine, "Ou contacte um agente Delta-Soft.")
        Dim msgResultante As String = primeiraParte & segundaParte

        Me.legendaDataInformacao.Text = msgResultante
    End Sub

    Private Sub FrmMensagemDataRecuada_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        CARREGAR_DADOS()
    End Sub

    Private Sub botaoSair_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoSair.LinkClicked
        Me.Close()
    End Sub

    Private Sub FrmMensagemDataRecuada_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    ''' <summary>
    ''' Both exit controls simply close the form.
    ''' </summary>
    Private Sub botaoSair2_Click(sender As Object, e As EventArgs) Handles botaoSair2.Click
        Me.Close()
    End Sub

End Class
