' Edits or creates one sub-category and ties it to a parent category chosen from a combo box.
' Hidden footer text boxes hold the shared state: the connection string that every data call
' receives, the sub-category code (the text "Novo" means a new record), the parent category code
' and a test flag. On load the combo is filled before the record is written into the controls, so
' the record's category name can be matched against the list. Choosing a category fills in its
' code and expiry flag. Saving, by button or Enter, checks for a duplicate name and then updates
' or adds.
Imports System.Drawing.Font
Public Class F02SubCategoriaN2

    ''' <summary>
    ''' Clears the combo before filling it, so calling this again, as after adding a category,
    ''' replaces the list instead of appending to it.
    ''' </summary>
    Private Sub LISTAR_todas_CATEGORIAS()
        Dim MC As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim LISTAR_CATEGORIAS As New List(Of String)
        LISTAR_CATEGORIAS = MC.LISTAR_NOME_DE_CATEGORIA()
        '--------------------------------------------------------------

        ComboCategorias.Items.Clear()

        For Each Mv As String In LISTAR_CATEGORIAS
            ComboCategorias.Items.Add(Mv)
        Next

    End Sub

    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA()
        ' Only an existing record is loaded; with the code "Novo" the controls keep what they
        ' already hold.
        If rodapeCodigoMicroCategoria.Text <> "Novo" Then
            Dim MC As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
            Dim categ As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
            categ = MC.Busca_uma_Categoria_por_codigo(rodapeCodigoMicroCategoria.Text)
            textoDesignacao.Text = categ.Designacao
            ComboCategorias.Text = categ.Nome_Categoria
            ' This comes after the combo text because setting ComboCategorias.Text fires
            ' TextChanged, which rewrites rodapeCodigoCategoria and the expiry box.
            rodapeCodigoCategoria.Text = categ.Codigo_Categoria
            selectorEspiracao.Checked = categ.Expira
            rodapeCodigoMicroCategoria.Text = categ.Codigo_micro_Categoria
        End If
    End Sub

    Private Sub CADASTRAR_OU_ACTUALIZAR()

        '-----------------------------------------------------------------


        Dim Cat As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim nome_digitado = textoDesignacao.Text
        Dim cod_cat = rodapeCodigoCategoria.Text

        ' Only an empty name or exactly one space is refused here; the length and category checks
        ' are done by the save button.
        If nome_digitado <> "" And textoDesignacao.Text <> " " Then
            ' A duplicate blocks both the update and the insert, and the check also recolours the
            ' name box.
            Dim existe_categoria = EXISTE_DUPLICIDADE()
            If existe_categoria = False Then

                ' The footer code decides the path: any value but "Novo" updates that record,
                ' while "Novo" inserts a new one.
                If rodapeCodigoMicroCategoria.Text <> "Novo" Then

                    Dim expira = selectorEspiracao.Checked
                    Dim cod_micro = rodapeCodigoMicroCategoria.Text
                    Dim nome = textoDesignacao.Text
                    Dim sucesso = Cat.ACTUALIZAR(cod_micro, nome, "Sem comentário", expira, cod_cat)
                    If sucesso = True Then
                        Dim Mensagem = "CATEGORIA ACTUALIZADA COM SUCESSO!"
                        MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        Dim Mensagem = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    Dim expira = selectorEspiracao.Checked
                    Dim nome = textoDesignacao.Text
                    Dim sucesso = Cat.ADICIONAR(nome, "Sem Comentário", expira, cod_cat)
                    ' Success on insert means a non-empty returned value, unlike the Boolean
                    ' result used for the update.
                    If sucesso.Length > 0 Then
                        Dim Mensagem = "CATEGORIA ADICIONADA COM SUCESSO!"
                        MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        Dim Mensagem = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            Else
                Dim Mensagem = "A Sub-categoria " & (UCase(nome_digitado)) & " já existe no sistema!" & vbCrLf & vbCrLf & "Por favor, informe uma outra designação."
                MessageBox.Show(Mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else

            MessageBox.Show("Você deve informar o nome da Categoria!")
            textoDesignacao.Focus()

        End If

    End Sub


    Private Sub CONTROLO_GERAL()
        ' Reads the super-category with code "0" to fill the footer caption and a starting expiry
        ' flag; that flag is overwritten when a record is loaded or a category is looked up.
        Dim ss As New ProdutoSuperCategoria22(Me.rodapeStringDeConexao.Text)
        Dim categ As New ProdutoSuperCategoria22(Me.rodapeStringDeConexao.Text)
        categ = ss.Busca_uma_Categoria("0")
        Me.Rodape.Text = categ.Designacao
        selectorEspiracao.Checked = categ.Expira
        ComboCategorias.Visible = True
        botaoCategoria.Visible = True
        legendaCategoria.Visible = True
        BUSCAR_E_ESCREVER_UMA_CATEGORIA()

    End Sub

    Private Sub F_Categorias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LISTAR_todas_CATEGORIAS()
        ' The test flag is kept as text and converted to Boolean, so it must hold a value such as
        ' True or False or the conversion throws.
        Me.Rodape.Visible = Me.rodapeEstamosEmTeste.Text
        CONTROLO_GERAL()
        BUSCAR_E_ESCREVER_UMA_CATEGORIA()
    End Sub

    Private Sub botaoAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoAdd.Click
        Me.Close()
    End Sub

    Private Sub BunifuThinButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BunifuThinButton21.Click

        ' Example: a name of "AB" (length 2) is refused, while "ABC" goes on only if a category
        ' code is set and is not "VAZIO" in any letter case.
        Dim nome = UCase(rodapeCodigoCategoria.Text)

        If textoDesignacao.Text.Length > 2 Then
            If nome <> "VAZIO" And nome <> "" Then
                CADASTRAR_OU_ACTUALIZAR()
            Else
                Dim mensagem = "Por favor seleccione a categoria!"
                MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            Dim mensagem = "Por favor Escreva um nome válido para a sub-categoria!"
            MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    Private Sub textoDesignacao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textoDesignacao.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter saves directly, so only the checks inside CADASTRAR_OU_ACTUALIZAR apply on
            ' this path, not the length and category checks of the button.
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub

    Private Sub BUSCAR_CODIGO_DESTE_NOME()
        ' Both the code and the expiry flag are looked up by the category name shown in the combo,
        ' not by a selected index.
        Dim MC As New CategoriaProdutos22(Me.rodapeStringDeConexao.Text)
        Dim CODIG_Categoria = MC.BUSCAR_CODIGO_DE_CATEGORIA(Me.ComboCategorias.Text)
        Me.rodapeCodigoCategoria.Text = CODIG_Categoria
        selectorEspiracao.Checked = MC.ESTE_TIPO_DE_PRODUTO_EXPIRA(Me.ComboCategorias.Text)
    End Sub

    Private Sub botaoCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoCategoria.Click
        Dim F = New F02CategoriaProdutoSoN2
        ' The new-category form opens in insert mode and shares this form's connection string and
        ' test flag; ShowDialog blocks until it closes.
        F.rodapeCodigoCategoria.Text = "Novo"
        F.rodapeEstamosEmTeste.Text = rodapeEstamosEmTeste.Text
        F.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        F.ShowDialog()
        ' A name that the reload adds is the category just saved; setting the combo text to it
        ' triggers the code lookup through TextChanged.
        Dim nome_novo = F.textoDesignacao.Text
        ' Example: if the dialog's name was already listed before the reload, the combo is left as
        ' it is; only a name that appears for the first time is selected.
        Dim ja_listado = ComboCategorias.Items.Contains(nome_novo)
        LISTAR_todas_CATEGORIAS()
        If Not ja_listado And ComboCategorias.Items.Contains(nome_novo) Then
            ComboCategorias.Text = nome_novo
        End If

    End Sub

    Private Sub ComboCategorias_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCategorias.SelectedIndexChanged
        BUSCAR_CODIGO_DESTE_NOME()
    End Sub

    Private Function EXISTE_DUPLICIDADE() As Boolean
        Dim Cat As New ProdutoMicroCategoria22(Me.rodapeStringDeConexao.Text)
        Dim nome = textoDesignacao.Text
        ' The current sub-category code is passed along with the name; the result turns the name
        ' box red and shows the warning label, and it is also returned to the save path.
        Dim existe_categoria = Cat.JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME(rodapeCodigoMicroCategoria.Text, nome)

        If existe_categoria Then
            textoDesignacao.ForeColor = Color.Red
            Me.legendaNenhumaCategoria.Visible = True
        Else
            textoDesignacao.ForeColor = Color.Black
            legendaNenhumaCategoria.Visible = False
        End If

        Return existe_categoria
    End Function

    Private Sub ComboCategorias_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCategorias.TextChanged
        Try
            ' Any exception from the lookup is discarded, so text typed into the combo never
            ' raises an error here.
            BUSCAR_CODIGO_DESTE_NOME()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub textoDesignacao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textoDesignacao.TextChanged
        ' Runs the database check on every keystroke so the duplicate warning follows the typed
        ' name.
        EXISTE_DUPLICIDADE()
    End Sub
End Class
