Public Class FrmTesteDeDireitos

    Private Sub CARREGAR_TODOS_DIREITOS_DO_USUARIO()
        Dim NomeDoUsuario As String
        NomeDoUsuario = Me.textoNomedeUsuario.Text

        Dim listaDeDireitos As New List(Of String)
        listaDeDireitos = Direitos.LISTAR_TODOS_NOMES(Me.rodapeStringDeConexao.Text, "Todos")

        Me.comboDireito.Items.Clear()
        For Each Str As String In listaDeDireitos
            Me.comboDireito.Items.Add(Str)
        Next
    End Sub

    Private Sub FrmTesteDeDireitos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CARREGAR_TODOS_DIREITOS_DO_USUARIO()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim CodigoDireito As String
        Dim CodigoDoUsuario As String
        Dim NomeDireitoSeleccionado As String

        CodigoDoUsuario = Me.textoNomedeUsuario.Text
        NomeDireitoSeleccionado = Me.comboDireito.Text

        ' The combo text is mapped back to a code by its designation, so it must match a stored
        ' designation exactly.
        CodigoDireito = Torvalor.UniversalForms.Direitos.BUSCAR_CODIGO_POR_DESIGNACAO(Me.rodapeStringDeConexao.Text, NomeDireitoSeleccionado)

        Me.Label1.Text = (Torvalor.UniversalForms.DireitosDoUsuario.BUSCAR_UMA_AUTORIZACAO(Me.rodapeStringDeConexao.Text, CodigoDoUsuario, CodigoDireito)).ToString
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim Formulario As New FrmDIreitosSeleccionados
        ' All data calls read the connection string from the footer label, so the dialog gets the
        ' same one through its own label.
        Formulario.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
        Formulario.ShowDialog()
        Formulario.Dispose()
    End Sub
End Class
