''' <summary>
''' Form for adding or editing one record held through ProdutoMicroCategoria22: a designation, a
''' parent category code and an expiry flag, with the parent chosen through two linked combo boxes.
''' Hidden footer boxes carry state between methods: rodapeStringDeConexao gives every data object
''' its connection text, rodapeCodigoMicroCategoria holds "Novo" or the code being edited, and
''' rodapeCodigoCategoria holds the chosen parent code. On load, defaults come from the super
''' category with code "0", the super category list is filled and, when editing, the stored record
''' is written over those defaults. Picking a super category refills the category combo, and picking
''' a category sets the parent code and expiry flag. Saving, by button or Enter, validates the
''' input, rejects a duplicate name, then adds or updates and closes on success.
''' </summary>
Public Class F02MicroCategoriaN3
    Private Sub LISTAR_SUPER_CATEGORIAS()
        ' Each data object is built from the connection text in the hidden footer box, read at
        ' call time, as in every other method here.
        Dim _super_categoria_ As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        Dim lista_de_super_categorias_ As New List(Of String)
        lista_de_super_categorias_ = _super_categoria_.LISTAR_NOME_DE_SUPER_CATEGORIA()

        ' Clearing first makes repeated calls replace the list rather than append to it; names go
        ' in in the order the query returns them.
        comboSuperCategoria.Items.Clear()
        For Each designacao_ As String In lista_de_super_categorias_
            comboSuperCategoria.Items.Add(designacao_)
        Next
    End Sub

    ''' <summary>
    ''' Fills the category combo with every category name, whatever its super category.
    ''' </summary>
    Private Sub LISTAR_todas_CATEGORIAS()

        Dim _categoria_ As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim lista_de_categorias_ As New List(Of String)
        lista_de_categorias_ = _categoria_.LISTAR_NOME_DE_CATEGORIA()

        ComboCategorias.Items.Clear()
        For Each designacao_ As String In lista_de_categorias_
            ComboCategorias.Items.Add(designacao_)
        Next
    End Sub

    ''' <summary>
    ''' Refills the category combo with only the categories under one super category, whose code
    ''' comes from comboSuperCategoria_SelectedIndexChanged.
    ''' </summary>
    Private Sub LISTAR_CATEGORIAS_desta_super_categoria(Codigo_Super_Categoria50 As String)

        Dim _categoria_ As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim lista_de_categorias_ As New List(Of String)
        lista_de_categorias_ = _categoria_.LISTAR_NOMES_DE_CATEGORIAS_DESTA_SUPER_CATEGORIA(Codigo_Super_Categoria50)


        ComboCategorias.Items.Clear()
        For Each designacao_ As String In lista_de_categorias_
            ComboCategorias.Items.Add(designacao_)
        Next

        ' The "no category" legend shows only for an empty list, e.g. 0 names gives True;
        ' EXISTE_DUPLICIDADE toggles the same label, so whichever runs last decides its
        ' visibility.
        legendaNenhumaCategoria.Visible = (lista_de_categorias_.Count < 1)

    End Sub

    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA()
        ' For a new record the footer holds the literal "Novo" and nothing is loaded, so the
        ' defaults set by CONTROLO_GERAL stay in place.
        If rodapeCodigoMicroCategoria.Text <> "Novo" Then

            Dim _microcategoriaPARAESCREVER_ As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
            Dim _microcategoriaPARAPROCURAR_ As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)

            ' The returned object replaces the one created for this variable above; only the first
            ' instance performs the query.
            _microcategoriaPARAPROCURAR_ = _microcategoriaPARAESCREVER_.Busca_uma_Categoria_por_codigo(rodapeCodigoMicroCategoria.Text)

            textoDesignacao.Text = _microcategoriaPARAPROCURAR_.Designacao
            ComboCategorias.Text = _microcategoriaPARAPROCURAR_.Nome_Categoria
            comboSuperCategoria.Text = _microcategoriaPARAPROCURAR_.Nome_super_Categoria


            ' The stored values are written after the combo texts. Setting a combo's Text can raise
            ' its SelectedIndexChanged handler, which rewrites rodapeCodigoCategoria and the expiry
            ' box.
            rodapeCodigoCategoria.Text = _microcategoriaPARAPROCURAR_.Codigo_Categoria
            selectorEspiracao.Checked = _microcategoriaPARAPROCURAR_.Expira
            ' The footer code is overwritten with the stored code, which later makes
            ' CADASTRAR_OU_ACTUALIZAR update instead of add.
            rodapeCodigoMicroCategoria.Text = _microcategoriaPARAPROCURAR_.Codigo_micro_Categoria


        End If
    End Sub

    ''' <summary>
    ''' Validates the form, then updates when the footer code is not "Novo" or adds otherwise; on
    ''' success the form closes, on failure a message appears and the form stays open for another
    ''' try.
    ''' </summary>
    Private Sub CADASTRAR_OU_ACTUALIZAR()

        Dim _designacao_ As String = textoDesignacao.Text
        Dim _codigo_de_Categoria_ As String
        ' Upper-casing rejects the placeholder in any letter case, e.g. "vazio" becomes "VAZIO"
        ' and fails the check below; an empty code fails as well.
        _codigo_de_Categoria_ = UCase(rodapeCodigoCategoria.Text)

        ' The name needs at least three characters: "ab" (length 2) is refused, "abc" passes. The
        ' Enter-key path calls this method directly, so these checks are its only guard.
        If textoDesignacao.Text.Length > 2 Then
            If (_codigo_de_Categoria_ <> "VAZIO") And (_codigo_de_Categoria_ <> "") Then

                ' The duplicate check runs before any write and also recolours the name box
                ' through EXISTE_DUPLICIDADE.
                If EXISTE_DUPLICIDADE() = False Then

                    Dim _gestor_categorias_ As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                    Dim copy_Codigo_Categoria_ As String = rodapeCodigoCategoria.Text
                    If textoDesignacao.Text <> "" And textoDesignacao.Text <> " " Then
                        If rodapeCodigoMicroCategoria.Text <> "Novo" Then

                            Dim expira_copy As Boolean = selectorEspiracao.Checked
                            Dim copyCodigoMicroCategoria_ As String = rodapeCodigoMicroCategoria.Text
                            Dim copy_designacao_ As String = textoDesignacao.Text

                            ' ACTUALIZAR reports success as a Boolean; the comment argument is
                            ' always the fixed text "Sem comentário".
                            If _gestor_categorias_.ACTUALIZAR(copyCodigoMicroCategoria_, copy_designacao_, "Sem comentário", expira_copy, copy_Codigo_Categoria_) Then
                                Dim copia_mensagem_de_sucesso_ As String = "CATEGORIA ACTUALIZADA COM SUCESSO!"
                                MessageBox.Show(copia_mensagem_de_sucesso_, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Close()
                            Else
                                Dim copia_mensagem_de_insucesso_ As String = "A operação não foi bem sucedida!" & vbCrLf &
                                "Tente novamente."
                                MessageBox.Show(copia_mensagem_de_insucesso_, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)


                            End If

                        Else
                            Dim expira_copy As Boolean = selectorEspiracao.Checked
                            Dim copy_designacao_ As String = textoDesignacao.Text
                            Dim _resultado_ As String

                            ' ADICIONAR returns a string, and any non-empty result counts as
                            ' success; an empty string is treated as failure.
                            _resultado_ = _gestor_categorias_.ADICIONAR(copy_designacao_, "Sem Comentário", expira_copy, copy_Codigo_Categoria_)

                            If _resultado_.Length > 0 Then
                                Dim copia_mensagem_de_sucesso_ As String = "CATEGORIA ADICIONADA COM SUCESSO!"
                                MessageBox.Show(copia_mensagem_de_sucesso_, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Close()

                            Else
                                Dim copia_mensagem_de_insucesso_ As String = "A operação não foi bem sucedida!" & vbCrLf &
                                "Tente novamente."
                                MessageBox.Show(copia_mensagem_de_insucesso_, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End If
                        End If
                    Else
                        MessageBox.Show("Você deve informar o nome da Categoria!")
                        textoDesignacao.Focus()
                    End If
                Else
                    Dim msg__ As String

                    msg__ = "A Sub-categoria " & UCase(_designacao_) & " já existe no sistema!" & vbCrLf &
                   vbCrLf &
                   "Por favor, informe uma outra designação."

                    MessageBox.Show(msg__, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Else
                Dim msg__ As String

                msg__ = "Por favor seleccione a categoria!"
                MessageBox.Show(msg__, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim msg__ As String

            msg__ = "Por favor Escrva o nome da sub-categoria!"
            MessageBox.Show(msg__, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Defaults come from the super category with code "0": its designation goes into the super
    ''' category combo and the footer label, and its expiry flag into the selector. The list and the
    ''' stored record load afterwards, so an edited record overrides these defaults.
    ''' </summary>
    Private Sub CONTROLO_GERAL()
        Dim _categoria_sem_super_categoria_ As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        Dim _SUPER_categoria_PARA_ESCREVER_ As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)

        _SUPER_categoria_PARA_ESCREVER_ = _categoria_sem_super_categoria_.Busca_uma_Categoria("0")
        comboSuperCategoria.Text = _SUPER_categoria_PARA_ESCREVER_.Designacao


        Rodape.Text = _SUPER_categoria_PARA_ESCREVER_.Designacao
        selectorEspiracao.Checked = _SUPER_categoria_PARA_ESCREVER_.Expira

        comboSuperCategoria.Visible = True


        legendaSuperCategorias.Visible = True
        botaoNovaSuperCategoria.Visible = True
        ComboCategorias.Visible = True
        botaoCategoria.Visible = True
        legendaCategoria.Visible = True

        LISTAR_SUPER_CATEGORIAS()
        BUSCAR_E_ESCREVER_UMA_CATEGORIA()
    End Sub

    Private Sub F_Categorias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' CBool needs text it can convert, such as "True", "False" or a number; any other text
        ' makes the conversion throw.
        Rodape.Visible = CBool(rodapeEstamosEmTeste.Text)

        CONTROLO_GERAL()
        BUSCAR_E_ESCREVER_UMA_CATEGORIA()
    End Sub

    ''' <summary>
    ''' Closes without saving; nothing typed is written.
    ''' </summary>
    Private Sub botaoAdd_Click(sender As System.Object, e As System.EventArgs) Handles botaoAdd.Click
        Close()
    End Sub

    ''' <summary>
    ''' Asks the data class whether the typed name is already taken, passing the current micro
    ''' category code with it, and marks the answer on screen: red text and the legend for a taken
    ''' name, black text and no legend otherwise. Returns the same Boolean.
    ''' </summary>
    Private Function EXISTE_DUPLICIDADE() As Boolean
        Dim _categoriaN3_ As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim copy_designacao_ As String = textoDesignacao.Text
        Dim copy_Codigo_micro_Categoria_ As String = rodapeCodigoMicroCategoria.Text
        Dim associado_a_uma_categoria_ As Boolean

        associado_a_uma_categoria_ = _categoriaN3_.JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME(copy_Codigo_micro_Categoria_, copy_designacao_)
        If associado_a_uma_categoria_ = True Then
            textoDesignacao.ForeColor = Color.Red
            legendaNenhumaCategoria.Visible = True
        Else
            textoDesignacao.ForeColor = Color.Black
            legendaNenhumaCategoria.Visible = False
        End If
        Return associado_a_uma_categoria_
    End Function

    ''' <summary>
    ''' Save button: repeats the length and category checks before calling CADASTRAR_OU_ACTUALIZAR,
    ''' which runs them again itself.
    ''' </summary>
    Private Sub BunifuThinButton21_Click(sender As System.Object, e As System.EventArgs) Handles BunifuThinButton21.Click
        Dim _codigo_de_Categoria_ As String
        _codigo_de_Categoria_ = UCase(rodapeCodigoCategoria.Text)

        If textoDesignacao.Text.Length > 2 Then
            If (_codigo_de_Categoria_ <> "VAZIO") And (_codigo_de_Categoria_ <> "") Then
                CADASTRAR_OU_ACTUALIZAR()
            Else
                Dim msg__ As String

                msg__ = "Por favor seleccione a categoria!"
                MessageBox.Show(msg__, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim msg__ As String

            msg__ = "Por favor Escrva o nome da sub-categoria!"
            MessageBox.Show(msg__, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub textoDesignacao_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the displayed super category name to its code and relists its categories; clearing
    ''' here drops the previous category entries before the new list arrives.
    ''' </summary>
    Private Sub comboSuperCategoria_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboSuperCategoria.SelectedIndexChanged
        Dim _super_categoria_ As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        Dim super_CODIGO_de_Categoria_ As String
        ComboCategorias.Items.Clear()

        super_CODIGO_de_Categoria_ = _super_categoria_.BUSCAR_CODIGO_DE_CATEGORIA(comboSuperCategoria.Text)
        LISTAR_CATEGORIAS_desta_super_categoria(super_CODIGO_de_Categoria_)

    End Sub

    ''' <summary>
    ''' Resolves the chosen category name to its code, stores it in the footer box that saving
    ''' reads, and presets the expiry selector from that category.
    ''' </summary>
    Private Sub ComboCategorias_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboCategorias.SelectedIndexChanged

        Dim _categoria_n2_ As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim CODIGO_de_Categoria_N2 As String

        CODIGO_de_Categoria_N2 = _categoria_n2_.BUSCAR_CODIGO_DE_CATEGORIA(ComboCategorias.Text)
        rodapeCodigoCategoria.Text = CODIGO_de_Categoria_N2
        selectorEspiracao.Checked = _categoria_n2_.ESTE_TIPO_DE_PRODUTO_EXPIRA(ComboCategorias.Text)

    End Sub

    ''' <summary>
    ''' Opens the category form modally as a new entry with this form's connection text, then sets
    ''' the combo text from Aplicacao.BUSCAR_CODIGO_DO_MOMENTO once that dialog closes.
    ''' </summary>
    Private Sub botaoCategoria_Click(sender As System.Object, e As System.EventArgs) Handles botaoCategoria.Click
        Dim _fcategoria_ As New F02CategoriaProdutoN3
        _fcategoria_.rodapeCodigoCategoria.Text = "Novo"

        _fcategoria_.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        _fcategoria_.ShowDialog()

        ComboCategorias.Text = Aplicacao.BUSCAR_CODIGO_DO_MOMENTO()


    End Sub

    ''' <summary>
    ''' Opens the super category form modally as a new entry, then sets the combo text from
    ''' Aplicacao.BUSCAR_CODIGO_DO_MOMENTO after it closes.
    ''' </summary>
    Private Sub botaoNovaSuperCategoria_Click(sender As System.Object, e As System.EventArgs) Handles botaoNovaSuperCategoria.Click
        Dim _fsuper_categoria_ As New F02SuperCategoriaProdutoN3
        _fsuper_categoria_.rodapeCodigoSuperCategoria.Text = "Novo"
        _fsuper_categoria_.ShowDialog()
        comboSuperCategoria.Text = Aplicacao.BUSCAR_CODIGO_DO_MOMENTO()
    End Sub

    Private Sub textoDesignacao_KeyPress_1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles textoDesignacao.KeyPress
        ' Character 13 is Enter, which saves straight from the name box.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub

    ''' <summary>
    ''' Runs the duplicate check on every change of the name, so the red marking follows typing;
    ''' each change makes one query.
    ''' </summary>
    Private Sub textoDesignacao_TextChanged(sender As System.Object, e As System.EventArgs) Handles textoDesignacao.TextChanged
        EXISTE_DUPLICIDADE()
    End Sub
End Class
