' A form for creating or editing a product micro-category that belongs to a parent category. On
' load it fills the category combo through CategoriaProdutos22. Unless the hidden micro-category
' code reads "Novo", it then reads the stored record through ProdutoMicroCategoria22 and writes it
' into the fields. Choosing a combo entry looks up that category's code and expiry flag into
' rodapeCodigoCategoria and selectorEspiracao, which saving reads later. Saving, from the button
' or Enter in the designation box, either updates or adds the record and closes the form on
' success. Every database object is built from the connection string held in
' rodapeStringDeConexao.
Imports System.Data.SqlClient
Imports System.Collections.Generic

Public Class F02MicroCategoriaProdutoSoN2

    ''' <summary>
    ''' Preenche a lista com todas as categorias
    ''' </summary>
    Private Sub LISTAR_todas_CATEGORIAS()


        ' Each call builds a fresh data object from the footer connection string instead of
        ' keeping one on the form.
        Dim lista_de_categoria As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim Lista As New List(Of String)

        Lista = lista_de_categoria.LISTAR_NOME_DE_CATEGORIA()

        ' Clearing first lets this be called again, as botaoCategoria_Click does, without
        ' duplicating names.
        ComboCategorias.Items.Clear()
        For Each s As String In Lista
            ComboCategorias.Items.Add(s)

        Next

    End Sub
    ''' <summary>
    ''' Same filling as LISTAR_todas_CATEGORIAS, but limited to one super-category code. It also
    ''' shows legendaNenhumaCategoria when the query returns no names.
    ''' </summary>
    Private Sub LISTAR_CATEGORIAS_desta_super_categoria(ByVal Codigo_Super_Categoria50 As String)
        Dim lista_de_categoria As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim Lista As New List(Of String)

        Lista = lista_de_categoria.LISTAR_NOMES_DE_CATEGORIAS_DESTA_SUPER_CATEGORIA(Codigo_Super_Categoria50)

        ComboCategorias.Items.Clear()
        For Each s As String In Lista
            ComboCategorias.Items.Add(s)

        Next

        legendaNenhumaCategoria.Visible = Lista.Count < 1
    End Sub


    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA()
        ' "Novo" marks a record that does not exist yet, so the fields stay empty for typing.
        If rodapeCodigoMicroCategoria.Text = "Novo" Then
            Return
        End If

        Dim CategoriaProdutos As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
        Dim CategoriaView As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)


        CategoriaView = CategoriaProdutos.Busca_uma_Categoria_por_codigo(rodapeCodigoMicroCategoria.Text)

        textoDesignacao.Text = CategoriaView.Designacao
        ' Setting Text to a listed name selects it and raises SelectedIndexChanged, which rewrites
        ' the category code and the expiry box; the next lines then restore the stored values.
        ComboCategorias.Text = CategoriaView.Nome_Categoria

        rodapeCodigoCategoria.Text = CategoriaView.Codigo_Categoria
        selectorEspiracao.Checked = CategoriaView.Expira
        ' The code is written back from the fetched record rather than kept as it was.
        rodapeCodigoMicroCategoria.Text = CategoriaView.Codigo_micro_Categoria


    End Sub
    ''' <summary>
    ''' Saves in the same order of checks as the button: designation longer than two characters,
    ''' then a parent category code that is neither empty nor "VAZIO". The hidden micro-category
    ''' code then picks update or insert.
    ''' </summary>
    Private Sub CADASTRAR_OU_ACTUALIZAR()
        Dim COD_MICRO_CAT As String
        Dim Categoria_Produto_Nome As String
        Dim Categoria_Produto_Expira As Boolean
        Dim Descricao As String
        Dim Categoria_Produto_Codigo_Categoria As String


        If textoDesignacao.Text.Length > 2 Then
            ' UCase makes the "VAZIO" test ignore case, so "vazio" is rejected too.
            Dim codigoCategoria = UCase(rodapeCodigoCategoria.Text)


            If codigoCategoria <> "VAZIO" And codigoCategoria <> "" Then
                Dim cadastro As New ProdutoMicroCategoria22(rodapeStringDeConexao.Text)
                ' Despite its name, COD_MICRO_CAT holds the parent category code and is the last
                ' argument to both ACTUALIZAR and ADICIONAR.
                COD_MICRO_CAT = rodapeCodigoCategoria.Text

                If textoDesignacao.Text <> "" And textoDesignacao.Text <> " " Then
                    If rodapeCodigoMicroCategoria.Text <> "Novo" Then
                        Categoria_Produto_Expira = selectorEspiracao.Checked
                        Dim COD_CAT As String = rodapeCodigoMicroCategoria.Text

                        Categoria_Produto_Nome = textoDesignacao.Text


                        ' The update is keyed by the micro-category code, and its description is
                        ' always the fixed text "Sem comentário". ACTUALIZAR reports success as a
                        ' Boolean.
                        Dim resulto = cadastro.ACTUALIZAR(COD_CAT, Categoria_Produto_Nome, "Sem comentário", Categoria_Produto_Expira, COD_MICRO_CAT)
                        If resulto = True Then
                            Dim msg = "CATEGORIA ACTUALIZADA COM SUCESSO!"
                            MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            Dim msg = "A operação não foi bem sucedida!" + vbNewLine + "Tente novamente."
                            MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        Categoria_Produto_Expira = selectorEspiracao.Checked
                        Categoria_Produto_Nome = textoDesignacao.Text
                        Descricao = "Sem Comentário"


                        Dim resulto = cadastro.ADICIONAR(Categoria_Produto_Nome, Descricao, Categoria_Produto_Expira, COD_MICRO_CAT)
                        ' ADICIONAR returns a string, and any non-empty result counts as success.
                        ' An empty string shows the error and leaves the form open for another
                        ' try.
                        If resulto.Length > 0 Then
                            Dim msg = "CATEGORIA ADICIONADA COM SUCESSO!"
                            MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            Dim msg = "A operação não foi bem sucedida!" + vbNewLine + "Tente novamente."
                            MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                    End If

                Else

                    MessageBox.Show("Você deve informar o nome da Categoria!")
                    textoDesignacao.Focus()
                End If

            Else

                Dim msg = "Por favor seleccione a categoria!"

                MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)


            End If

        Else

            Dim msg = "Por favor Escrva o nome da sub-categoria!"
            MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If


    End Sub



    ''' <summary>
    ''' Fills the combo before loading the record. Setting ComboCategorias.Text to a stored name
    ''' only selects it if that name is already listed.
    ''' </summary>
    Private Sub CONTROLO_GERAL()

        Me.LISTAR_todas_CATEGORIAS()
        Me.BUSCAR_E_ESCREVER_UMA_CATEGORIA()
    End Sub
    Private Sub F_Categorias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Boolean property takes the footer text here, so that text must convert to a Boolean,
        ' such as "True" or "False".
        StatusStrip1.Visible = rodapeEstamosEmTeste.Text
        CONTROLO_GERAL()
        BUSCAR_E_ESCREVER_UMA_CATEGORIA()
    End Sub
    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub botaoAdd_Click(sender As Object, e As EventArgs) Handles botaoAdd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Repeats the checks that CADASTRAR_OU_ACTUALIZAR makes, so the same messages appear whichever
    ''' path is taken.
    ''' </summary>
    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        Dim codigoCategoria = UCase(rodapeCodigoCategoria.Text)

        If textoDesignacao.Text.Length > 2 Then
            If codigoCategoria <> "VAZIO" And codigoCategoria <> "" Then

                Me.CADASTRAR_OU_ACTUALIZAR()
            Else
                Dim msg = "Por favor seleccione a categoria!"
                MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)


            End If
        Else
            Dim msg = "Por favor Escrva o nome da sub-categoria!"
            MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    Private Sub textoDesignacao_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Me.CADASTRAR_OU_ACTUALIZAR()


        End If

    End Sub

    ''' <summary>
    ''' Also fires when code sets ComboCategorias.Text. Both lookups go by the displayed name, so
    ''' the code and expiry flag come from whichever category has that name.
    ''' </summary>
    Private Sub ComboCategorias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCategorias.SelectedIndexChanged


        Dim listaCategoriass As New CategoriaProdutos22(rodapeStringDeConexao.Text)

        Dim COD_CATEGORIA As String = listaCategoriass.BUSCAR_CODIGO_DE_CATEGORIA(ComboCategorias.Text)
        rodapeCodigoCategoria.Text = COD_CATEGORIA

        selectorEspiracao.Checked = listaCategoriass.ESTE_TIPO_DE_PRODUTO_EXPIRA(ComboCategorias.Text)
    End Sub

    Private Sub botaoCategoria_Click(sender As Object, e As EventArgs) Handles botaoCategoria.Click
        ' Opens the category form in "Novo" mode as a modal dialog, passing the same connection
        ' string.
        Dim novaCategoria As New F02CategoriaProdutoSoN2


        novaCategoria.rodapeCodigoCategoria.Text = "Novo"
        novaCategoria.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
        novaCategoria.ShowDialog()
        ' A name that the reload adds is the category just saved; selecting it sets its code.
        Dim nomeNovo As String = novaCategoria.textoDesignacao.Text
        ' Membership is checked before the reload. Say "Bebidas" is typed in the dialog. If
        ' "Bebidas" was already listed, nothing is selected. If it appears only after the reload,
        ' it gets selected, which fires SelectedIndexChanged and fills in its code.
        Dim jaListado As Boolean = ComboCategorias.Items.Contains(nomeNovo)
        Me.LISTAR_todas_CATEGORIAS()
        If Not jaListado And ComboCategorias.Items.Contains(nomeNovo) Then
            ComboCategorias.Text = nomeNovo
        End If
    End Sub

    Private Sub textoDesignacao_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles textoDesignacao.KeyPress
        ' Enter (character 13) saves at once, and all validation happens inside
        ' CADASTRAR_OU_ACTUALIZAR.
        If e.KeyChar = ChrW(13) Then
            Me.CADASTRAR_OU_ACTUALIZAR()


        End If
    End Sub
End Class
