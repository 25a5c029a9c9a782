Imports System.ComponentModel
Public Class FzParametrosDoAplicativo
    Private Pronto80 As Boolean = False
    Private Conexao40 As String = "Vazio"
    Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.


    End Sub


    Private Sub BUSCAR_E_CARREGAR()
        Dim Conexao As String = rodapeConexao.Text
        Pronto80 = False

        '// VERIFICAR SE ESTAREMOS X EM CONTINGENCIA
        selectorEstadoDeContingencia.Checked = BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana(Conexao,
                                                                            "EstamosEmContingencia")

        ' Throws if the label text cannot be converted to Boolean.
        Dim estadoEdicao As Boolean = CBool(rodapeProntoParaEdicao.Text)


        ' Set only after the checkbox is filled, so a load's CheckedChanged does not save
        ' the value it just read.
        Pronto80 = True
        ' Saves go to the connection read at the last load, even if the label changes afterwards.
        Conexao40 = Conexao


    End Sub

    Private Sub FzParametrosDoAplicativo_Load(sender As Object, e As EventArgs) Handles Me.Load
        BUSCAR_E_CARREGAR()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BUSCAR_E_CARREGAR()
    End Sub
    Private Sub selectorEstadoDeContingencia_CheckedChanged(sender As Object, e As EventArgs) Handles selectorEstadoDeContingencia.CheckedChanged
        If Pronto80 = True Then
            Dim Actualizado As Boolean = ACTUALIZAR_PREFERENCIA_booleana_DIRECTO(Conexao40, selectorEstadoDeContingencia, "EstamosEmContingencia")
        End If

    End Sub
End Class
