Public Class FrmDIreitosSeleccionados
    Private EhAdministrador80 As Boolean

#Region "métodos"
    Private Sub CARREGAR_TODOS_DIREITOS1(ByVal CodigoModulo50 As String)
        Dim ListaTodosDireitos As New List(Of String)
        Dim ListaDireitosDestaCategoria As New List(Of String)

        ListaTodosDireitos = DireitosDoUsuario.LISTAR_TODOS_NOMES_DESTE_USUARIO(rodapeStringDeConexao.Text, textoNomedeUsuario.Text)
        ListaDireitosDestaCategoria = Direitos.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text, CodigoModulo50)

        ' Cleared before filling, so changing the module replaces the list instead of appending to
        ' it.
        ListBox1.Items.Clear()
        For Each item As String In ListaDireitosDestaCategoria
            Dim EhValido As Boolean

            ' List.Contains compares whole strings, so a right is hidden only when its name
            ' matches a held one exactly; for example, module rights {A, B, C} with held rights
            ' {B} leave A and C in ListBox1.
            EhValido = Not (ListaTodosDireitos.Contains(item))

            If EhValido Then

                ListBox1.Items.Add(item)
            End If
        Next
    End Sub

    Private Sub CARREGAR_MODULOS()
        Dim CodigoCategoria50 As String = textoNomedeUsuario.Text
        Dim ListaTodosModulos As New List(Of String)

        ListaTodosModulos = ModulosDoSoftware.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text)
        ' ListBox1 is emptied here and refilled later in Load by CARREGAR_TODO_MAS_TUDO_MESMO1.
        ListBox1.Items.Clear()
        comboModulo.Items.Add("Todos")
        For Each item As String In ListaTodosModulos

            comboModulo.Items.Add(item)

        Next
    End Sub

    ''' <summary>
    ''' Replaces ListBox2 with every right the user holds; the module filter never applies to this
    ''' list.
    ''' </summary>
    Private Sub CARREGAR_TODOS_DIREITOS_DO_USUARIO()
        Dim NomeDeUsuario50 As String = textoNomedeUsuario.Text
        Dim ListaTodosDireitosDeUsuario As New List(Of String)

        ListaTodosDireitosDeUsuario = DireitosDoUsuario.LISTAR_TODOS_NOMES_DESTE_USUARIO(rodapeStringDeConexao.Text, NomeDeUsuario50)
        ListBox2.Items.Clear()
        For Each item As String In ListaTodosDireitosDeUsuario


            ListBox2.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Reloads both lists together, so the grantable and held lists are refreshed in the same step
    ''' after each change.
    ''' </summary>
    Private Sub CARREGAR_TODO_MAS_TUDO_MESMO1(ByVal CodigoModulo50 As String)
        CARREGAR_TODOS_DIREITOS1(CodigoModulo50)

        CARREGAR_TODOS_DIREITOS_DO_USUARIO()

    End Sub

    ''' <summary>
    ''' Copies the user's full name and category name into the header fields, and the category code
    ''' into rodapeCodigoCategoria, which the restore link reads later.
    ''' </summary>
    Private Sub BUSCAR_UM_UTILIZARO()
        Dim NomeDeUsuario50 As String = textoNomedeUsuario.Text
        Dim UmUtilizador As New Utilizador

        UmUtilizador = Utilizador.BUSCAR_UM_UTILIZADOR(rodapeStringDeConexao.Text, NomeDeUsuario50)

        textoNomeCompleto.Text = UmUtilizador.NomeCompleto
        textoCategoria.Text = UmUtilizador.NomeCategoria

        rodapeCodigoCategoria.Text = UmUtilizador.CodigoCategoria
    End Sub
#End Region

#Region "Loads"
    Private Sub FrmDIreitosSeleccionados_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Status As Boolean = False

        ' The footer is shown only when rodapeEmTeste is non-blank and is not "VAZIO" in any
        ' letter case; that text is then converted to Boolean, so a value such as "True" or
        ' "False" decides visibility.
        If UCase(rodapeEmTeste.Text) <> "VAZIO" And UCase(rodapeEmTeste.Text) <> "" Then
            Status = rodapeEmTeste.Text
        End If

        rodape.Visible = Status
        ' BUSCAR_UM_UTILIZARO must run during load because it fills rodapeCodigoCategoria, which
        ' the restore link needs.
        CARREGAR_MODULOS()
        BUSCAR_UM_UTILIZARO()

        CARREGAR_TODO_MAS_TUDO_MESMO1("Todos")

    End Sub
#End Region

#Region "EXCLUIR UM PRIVILÉGIO"
    Private Sub EXCLUIR_UM_PRIVILEGIO(ByVal NomeDoPrivilegio50 As String)
        Dim UserString As String = rodapeStringDeConexao.Text
        Dim NomeDeUsuario As String = textoNomedeUsuario.Text
        Dim CodigoDoPrivilegio As String = "Todos"


        If UCase(NomeDoPrivilegio50) <> "TODOS" Then
            CodigoDoPrivilegio = Direitos.BUSCAR_CODIGO_POR_DESIGNACAO(UserString, NomeDoPrivilegio50)
        End If

        Dim EhExcluido As Boolean = DireitosDoUsuario.EXCLUIR_PRIVILEGIO_DO_USUARIO(UserString, CodigoDoPrivilegio, NomeDeUsuario)

        ' On failure the lists stay as they were and only an error message is shown.
        If EhExcluido Then

            Dim CodigoModulo As String
            Dim DesignacaoModulo As String = Me.comboModulo.Text

            CodigoModulo = "Todos"

            If UCase(DesignacaoModulo) <> "TODOS" And DesignacaoModulo <> "" Then
                CodigoModulo = ModulosDoSoftware.BUSCAR_CODIGO_POR_DESIGNACAO1(rodapeStringDeConexao.Text, DesignacaoModulo)
            End If

            CARREGAR_TODO_MAS_TUDO_MESMO1(CodigoModulo)

        Else
            MessageBox.Show("Não foi possível concluir a operação!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
#End Region

#Region "ADICIONAR UM REGISTO"
    Private Sub ADICIONAR_UM_REGISTO(ByVal NomePrivilegio50 As String)
        Dim UserString As String = rodapeStringDeConexao.Text
        Dim NomeDeUsuario As String = textoNomedeUsuario.Text
        Dim CodigoDoPrivilegio As String = ""

        Dim EhAdicionado As String


        If UCase(NomePrivilegio50) <> "TODOS" Then
            CodigoDoPrivilegio = Direitos.BUSCAR_CODIGO_POR_DESIGNACAO(UserString, NomePrivilegio50)
            EhAdicionado = DireitosDoUsuario.ADICIONAR(UserString, CodigoDoPrivilegio, NomePrivilegio50, NomeDeUsuario)

        Else
            EhAdicionado = DireitosDoUsuario.ADICIONAR_TODOS(UserString, NomeDeUsuario)
        End If

        'REGISTO(S) ADICIONADO(S) COM ÊXITO
        If EhAdicionado.Length > 0 Then


            Dim CodigoModulo As String
            Dim DesignacaoModulo As String = Me.comboModulo.Text

            CodigoModulo = "Todos"

            ' Uses the same module resolution as EXCLUIR_UM_PRIVILEGIO, so the filter shown in
            ' comboModulo survives the reload.
            If UCase(DesignacaoModulo) <> "TODOS" And DesignacaoModulo <> "" Then
                CodigoModulo = ModulosDoSoftware.BUSCAR_CODIGO_POR_DESIGNACAO1(rodapeStringDeConexao.Text, DesignacaoModulo)
            End If

            CARREGAR_TODO_MAS_TUDO_MESMO1(CodigoModulo)

        Else
            'NENHUM REGISTO FOI ADICIONADO
            MessageBox.Show("Não foi possível concluir a operação!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

#End Region

#Region "EXCLUIR PRIVILEGIOS"
    ''' <summary>
    ''' Checks for an empty list first and then for a missing selection, with a different message
    ''' for each; when something is selected, the first selected right is removed.
    ''' </summary>
    Private Sub EXCLUIR_PRIVILEGIOS()
        If ListBox2.Items.Count > 0 Then

            If ListBox2.SelectedItems.Count > 0 Then
                Dim NomeDoPrivilegio50 As String = Me.ListBox2.SelectedItem.ToString

                EXCLUIR_UM_PRIVILEGIO(NomeDoPrivilegio50)
            Else
                MessageBox.Show("Por favor, seleccione um privilégio!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Não existem privilégios para excluir!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


#End Region

#Region "adicionar um privilégio"

    ''' <summary>
    ''' Does for ListBox1 what EXCLUIR_PRIVILEGIOS does for ListBox2: the selected grantable right
    ''' is added to the user.
    ''' </summary>
    Private Sub ADICIONAR_UM_PRIVILEGIO()
        If ListBox1.Items.Count > 0 Then

            If ListBox1.SelectedItems.Count > 0 Then
                Dim NomeDoPrivilegio50 As String = Me.ListBox1.SelectedItem.ToString

                ADICIONAR_UM_REGISTO(NomeDoPrivilegio50)

            Else
                MessageBox.Show("Por favor, seleccione um privilégio!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Não existem privilégios para adicionar!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region "EVENTOS PARA OS BOTÕES"

    Private Sub botaoAdicionarTodosRegistos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoAdicionarTodosRegistos.Click
        ' Grant-all is refused only when ListBox1 is empty; ADICIONAR_TODOS receives no module
        ' code, so the filter in comboModulo is not passed on.
        If ListBox1.Items.Count > 0 Then

            ADICIONAR_UM_REGISTO("Todos")

        Else
            MessageBox.Show("Não existem privilégios para adicionar!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub botaoExcluirTodosRegistos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoExcluirTodosRegistos.Click

        ' Revoke-all runs only when the user holds at least one right.
        If ListBox2.Items.Count > 0 Then

            EXCLUIR_UM_PRIVILEGIO("Todos")

        Else
            MessageBox.Show("Não existem privilégios para excluir!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub botaoAdicionarUmRegisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoAdicionarUmRegisto.Click
        ADICIONAR_UM_PRIVILEGIO()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ADICIONAR_UM_PRIVILEGIO()
    End Sub

    Private Sub botaoExcluirUmRegisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoExcluirUmRegisto.Click
        EXCLUIR_PRIVILEGIOS()
    End Sub


    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        EXCLUIR_PRIVILEGIOS()
    End Sub

    ''' <summary>
    ''' Resets the user to the category's rights: all of the user's rights are removed, then the
    ''' category's privileges are added for the user, using the code BUSCAR_UM_UTILIZARO stored in
    ''' rodapeCodigoCategoria.
    ''' </summary>
    Private Sub botaoRestaurarPrivilegio_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles botaoRestaurarPrivilegio.LinkClicked
        Dim UserString As String = rodapeStringDeConexao.Text

        Dim CodigoCategoria50 As String = rodapeCodigoCategoria.Text
        Dim NomeDeUsuario As String = textoNomedeUsuario.Text

        Dim EhExcluido As Boolean = DireitosDoUsuario.EXCLUIR_PRIVILEGIO_DO_USUARIO(UserString, "Todos", NomeDeUsuario)

        ' Runs even when the removal returned False; success is reported only when both calls
        ' return True.
        Dim Restaurado As Boolean = DireitosDaCategoria.ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR(UserString, CodigoCategoria50, NomeDeUsuario)

        If EhExcluido And Restaurado Then
            CARREGAR_TODO_MAS_TUDO_MESMO1("Todos")
            MessageBox.Show("Os privilégios foram restaurados com sucesso!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Falha ao tentar restaurar!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Refreshes only ListBox1, because ListBox2 lists held rights across all modules.
    ''' </summary>
    Private Sub comboModulo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboModulo.SelectedIndexChanged
        Dim CodigoModulo As String
        Dim DesignacaoModulo As String = Me.comboModulo.Text

        CodigoModulo = "Todos"

        If UCase(DesignacaoModulo) <> "TODOS" And DesignacaoModulo <> "" Then
            CodigoModulo = ModulosDoSoftware.BUSCAR_CODIGO_POR_DESIGNACAO1(rodapeStringDeConexao.Text, DesignacaoModulo)
        End If

        CARREGAR_TODOS_DIREITOS1(CodigoModulo)

    End Sub
#End Region

End Class
