''' <summary>
''' The clients list of the VD / PS menus and of the control panel: filter by name and category,
''' new, edit, send to recycling, categories and the client's statement. The footer labels carry
''' the connection and the portal data, set by the caller.
''' </summary>
Public Class FzMenuClientes

    ''' <summary>
    ''' FzMenuFornecedores shows the suppliers with the same screen.
    ''' </summary>
    Protected Overridable ReadOnly Property EhFornecedor As Boolean
        Get
            Return False
        End Get
    End Property

    Private Sub LISTAR_CATEGORIAS()
        comboCategoria.Items.Clear()
        comboCategoria.Items.Add("Todas")
        Dim Nomes As List(Of String) = If(EhFornecedor, FornecedorCategoria.LISTARNOMES_DE_CATEGORIAS(rodapeConexaoPrincipal.Text),
                                          ClienteCategoria.LISTARNOMES_DE_CATEGORIAS(rodapeConexaoPrincipal.Text))
        For Each Nome In Nomes
            comboCategoria.Items.Add(Nome)
        Next
    End Sub

    Private Sub LISTAR_TODOS()
        Dim Lista As IEnumerable(Of Object)
        If EhFornecedor Then
            Lista = FornecedorParaMenu.LISTAR_TODOS_FORNECEDORES(rodapeConexaoPrincipal.Text, textoNomeOuNif, comboCategoria)
        Else
            Lista = ClienteParaMenu.LISTAR_TODOS_CLIENTES(rodapeConexaoPrincipal.Text, textoNomeOuNif, comboCategoria)
        End If
        tabelaClientes.Rows.Clear()
        Dim Contador As Integer = 0
        For Each Item In Lista
            Contador += 1
            ' Column order as in the designer: 1 is the hidden code read by the buttons.
            tabelaClientes.Rows.Add(Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 3), Item.CodigoCliente, Item.NomeCliente,
                                    Item.NIF, Item.Telefone, Item.NomeCidade, Item.NomeCategoria, Item.TipoContabilidade)
        Next
        tabelaClientes.ClearSelection()
    End Sub

    Private Sub IR_PARA_REGISTO(CodigoCliente50 As String)
        Dim Formulario As FrmCliente = If(EhFornecedor, New FrmFornecedor, New FrmCliente)
        Formulario.rodapeCodigoCliente.Text = CodigoCliente50
        Formulario.rodapeUsernameAPI.Text = rodapeUsernameLogado.Text
        Formulario.rodapeaPInif.Text = rodapeaPInif.Text
        Formulario.rodapeUsernamePortal.Text = rodapeUsernamePortal.Text
        Formulario.rodapeSenha.Text = rodapeSenha.Text
        Formulario.ShowDialog()
        LISTAR_TODOS()
    End Sub

    Private Function CODIGO_SELECCIONADO() As String
        If tabelaClientes.SelectedRows.Count = 1 Then Return CStr(tabelaClientes.SelectedRows(0).Cells(1).Value)
        MessageBox.Show("Por favor seleccione um registo!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return ""
    End Function

    Private Sub FzMenuClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The statement and recycling exist only for clients.
        botaoExtracto.Visible = Not EhFornecedor
        botaoExcluir.Visible = Not EhFornecedor
        LISTAR_CATEGORIAS()
        LISTAR_TODOS()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        IR_PARA_REGISTO("Novo")
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        Dim Codigo As String = CODIGO_SELECCIONADO()
        If Codigo <> "" Then IR_PARA_REGISTO(Codigo)
    End Sub

    Private Sub tabelaClientes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellDoubleClick
        If e.RowIndex >= 0 Then IR_PARA_REGISTO(CStr(tabelaClientes.Rows(e.RowIndex).Cells(1).Value))
    End Sub

    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        Dim Codigo As String = CODIGO_SELECCIONADO()
        If Codigo = "" Then Exit Sub
        If MessageBox.Show("Deseja enviar este registo para a reciclagem?", "JALNEVAN/Notificação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ClienteDaqui.EXCLUIR_ESTE_CLIENTE_PARA_RECICLAGEM(rodapeConexaoPrincipal.Text, Codigo)
            LISTAR_TODOS()
        End If
    End Sub

    Private Sub botaoCategorias_Click(sender As Object, e As EventArgs) Handles botaoCategorias.Click
        If EhFornecedor Then
            Dim Formulario As New FrmCategoriaFORNECEDOR
            Formulario.ShowDialog()
        Else
            Dim Formulario As New FrmCategoriaCLIENTE
            Formulario.ShowDialog()
        End If
        LISTAR_CATEGORIAS()
    End Sub

    Private Sub botaoExtracto_Click(sender As Object, e As EventArgs) Handles botaoExtracto.Click
        Dim Codigo As String = CODIGO_SELECCIONADO()
        If Codigo = "" Then Exit Sub
        Dim Formulario As New Torvalor.EmpresaGERAL.FrtContaCorrenteCliente
        Formulario.rodapeCodigoCliente.Text = Codigo
        Formulario.rodapeModelo.Text = "01"
        Formulario.rodapeTipoDocumento.Text = "Movimento"
        Formulario.rodapeCaminho.Text = rodapeConexaoPrincipal.Text
        Formulario.rodapeUsername.Text = rodapeUsernameLogado.Text
        Formulario.rodapeNomeCompletoUtilizador.Text = Navegacao.NomeFuncionarioLogado
        Formulario.rodapecaminhoLogo.Text = rodapeCaminhoLogo.Text
        Formulario.ShowDialog()
    End Sub

    Private Sub Filtro_Changed(sender As Object, e As EventArgs) Handles textoNomeOuNif.TextChanged, comboCategoria.SelectedIndexChanged, botaoRecarregar.Click
        LISTAR_TODOS()
    End Sub
End Class
