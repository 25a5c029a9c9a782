''' <summary>
''' Edits the rights of one profile (rodapeCodigoCategoria): the left list holds the rights of the
''' chosen module that the profile lacks, the right list the rights it has. Double-click or the
''' arrow buttons move one right, the double arrows all of them.
''' </summary>
Public Class FrmDIreitosDaCategoria
    Inherits Form

    Public WithEvents rodapeStringDeConexao As New ToolStripStatusLabel("Vazio")
    Public WithEvents rodapeCodigoCategoria As New ToolStripStatusLabel("Vazio")
    Public WithEvents rodapeEmTeste As New ToolStripStatusLabel("Vazio")
    Friend WithEvents comboModulo As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents ListBox1 As New ListBox With {.Dock = DockStyle.Left, .Width = 300}
    Friend WithEvents ListBox2 As New ListBox With {.Dock = DockStyle.Right, .Width = 300}
    Friend WithEvents botaoAdicionarUmRegisto As New Button With {.Text = ">", .Dock = DockStyle.Top}
    Friend WithEvents botaoAdicionarTodosRegistos As New Button With {.Text = ">>", .Dock = DockStyle.Top}
    Friend WithEvents botaoExcluirUmRegisto As New Button With {.Text = "<", .Dock = DockStyle.Top}
    Friend WithEvents botaoExcluirTodosRegistos As New Button With {.Text = "<<", .Dock = DockStyle.Top}
    Private ReadOnly rodape As New StatusStrip

    Public Sub New()
        Text = "Privilégios da categoria"
        Size = New Size(720, 460)
        StartPosition = FormStartPosition.CenterParent
        Dim Botoes As New Panel With {.Dock = DockStyle.Fill}
        Botoes.Controls.AddRange(New Control() {botaoExcluirTodosRegistos, botaoExcluirUmRegisto, botaoAdicionarTodosRegistos, botaoAdicionarUmRegisto})
        rodape.Items.AddRange(New ToolStripItem() {rodapeStringDeConexao, rodapeCodigoCategoria, rodapeEmTeste})
        Controls.AddRange(New Control() {Botoes, ListBox1, ListBox2, comboModulo, rodape})
    End Sub

    Private Function CODIGO_DO_MODULO() As String
        If comboModulo.Text = "" Or UCase(comboModulo.Text) = "TODOS" Then Return "Todos"
        Return ModulosDoSoftware.BUSCAR_CODIGO_POR_DESIGNACAO1(rodapeStringDeConexao.Text, comboModulo.Text)
    End Function

    Private Sub CARREGAR_DIREITOS()
        Dim DireitosDaCategoria As List(Of String) = Torvalor.UniversalForms.DireitosDaCategoria.LISTAR_TODOS_NOMES_DESTE_USUARIO(rodapeStringDeConexao.Text, rodapeCodigoCategoria.Text)
        ListBox1.Items.Clear()
        For Each Nome As String In Direitos.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text, CODIGO_DO_MODULO())
            If Not DireitosDaCategoria.Contains(Nome) Then ListBox1.Items.Add(Nome)
        Next
        ListBox2.Items.Clear()
        ListBox2.Items.AddRange(DireitosDaCategoria.ToArray)
    End Sub

    Private Sub FrmDIreitosDaCategoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rodape.Visible = UCase(rodapeEmTeste.Text) = "TRUE"
        comboModulo.Items.Add("Todos")
        comboModulo.Items.AddRange(ModulosDoSoftware.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text).ToArray)
        comboModulo.SelectedIndex = 0
    End Sub

    Private Sub comboModulo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboModulo.SelectedIndexChanged
        CARREGAR_DIREITOS()
    End Sub

    ''' <summary>
    ''' The code of the right selected in the list, or Nothing after asking for a selection.
    ''' </summary>
    Private Function CODIGO_DO_SELECCIONADO(Lista50 As ListBox) As String
        If Lista50.SelectedItem Is Nothing Then
            MessageBox.Show("Por favor, seleccione um privilégio!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End If
        Return Direitos.BUSCAR_CODIGO_POR_DESIGNACAO(rodapeStringDeConexao.Text, Lista50.SelectedItem.ToString)
    End Function

    Private Sub ADICIONAR_UM_PRIVILEGIO() Handles botaoAdicionarUmRegisto.Click, ListBox1.DoubleClick
        Dim CodigoDireito As String = CODIGO_DO_SELECCIONADO(ListBox1)
        If CodigoDireito Is Nothing Then Return
        DireitosDaCategoria.ADICIONAR23(rodapeStringDeConexao.Text, CodigoDireito, rodapeCodigoCategoria.Text)
        CARREGAR_DIREITOS()
    End Sub

    Private Sub botaoAdicionarTodosRegistos_Click(sender As Object, e As EventArgs) Handles botaoAdicionarTodosRegistos.Click
        DireitosDaCategoria.ADICIONAR_TODOS(rodapeStringDeConexao.Text, rodapeCodigoCategoria.Text)
        CARREGAR_DIREITOS()
    End Sub

    Private Sub EXCLUIR_UM_PRIVILEGIO() Handles botaoExcluirUmRegisto.Click, ListBox2.DoubleClick
        Dim CodigoDireito As String = CODIGO_DO_SELECCIONADO(ListBox2)
        If CodigoDireito Is Nothing Then Return
        DireitosDaCategoria.EXCLUIR_PRIVILEGIO_DO_USUARIO(rodapeStringDeConexao.Text, CodigoDireito, rodapeCodigoCategoria.Text)
        CARREGAR_DIREITOS()
    End Sub

    Private Sub botaoExcluirTodosRegistos_Click(sender As Object, e As EventArgs) Handles botaoExcluirTodosRegistos.Click
        DireitosDaCategoria.EXCLUIR_PRIVILEGIO_DO_USUARIO(rodapeStringDeConexao.Text, "Todos", rodapeCodigoCategoria.Text)
        CARREGAR_DIREITOS()
    End Sub
End Class
