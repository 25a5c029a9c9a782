' Shows the logo image found at the path held in the footer label and lets the user proceed only
' once that file exists. If it is missing, two links either download it or copy an image to that
' path, and then the check runs again. Continue passes the connection and path to the next form,
' shown modally.
Imports System.IO

Public Class FrmConfigLogoAGT

    Private Sub CARREGAR_FOTO_DA_AGT()
        Dim CaminhoDaLogoAGT As String = rodapeCominhoLogoAGT.Text
        ' Continue is visible only when the file exists, and the two links only when it does not.
        If File.Exists(CaminhoDaLogoAGT) Then
            QuadroLogotipoAGT.Load(CaminhoDaLogoAGT)
            botaoContinuar.Visible = True
            LinkLabel1.Visible = False
            LinkLabel2.Visible = False
        Else
            QuadroLogotipoAGT.Image = Nothing
            botaoContinuar.Visible = False
            LinkLabel1.Visible = True
            LinkLabel2.Visible = True
        End If
    End Sub

    Private Sub FrmConfigLogoAGT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_FOTO_DA_AGT()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        FicheiroAGT.BAIXAR_LOGO_DA_AGT(rodapeCominhoLogoAGT.Text)
        ' The check runs again after the write, so the buttons change only if the file now exists.
        CARREGAR_FOTO_DA_AGT()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        FicheiroAGT.COPIAR_IMAGEM_PARA_DESTINO(rodapeCominhoLogoAGT.Text)
        CARREGAR_FOTO_DA_AGT()
    End Sub

    Private Sub botaoVoltar_Click(sender As Object, e As EventArgs) Handles botaoVoltar.Click
        Me.Close()
    End Sub

    Private Sub botaoContinuar_Click(sender As Object, e As EventArgs) Handles botaoContinuar.Click
        Dim Novo As New FrmAdrirFE
        ' Both footer values are copied so the next form works with the same connection and logo
        ' path.
        Novo.rodapeConexao.Text = rodapeConexao.Text
        Novo.rodapeCominhoLogoAGT.Text = rodapeCominhoLogoAGT.Text
        ' Hidden while the next step runs, then closed, as Windows ends a hidden dialog (Mono
        ' would leave its caller disabled).
        Me.Hide()
        Novo.ShowDialog()
        Me.Close()
    End Sub

End Class
