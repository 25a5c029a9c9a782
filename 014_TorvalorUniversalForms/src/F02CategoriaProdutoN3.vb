' Lets the user add or edit one product category and link it to a parent ("super") category.
' Hidden footer text boxes hold the shared state: the connection string, the category code ("Novo"
' for a new record), the parent's code and a test flag. On load the form fills the parent combo
' and, when editing, loads the stored record. The save button or Enter checks the name for blanks
' and duplicates, then updates or inserts and closes on success. Typing re-runs the duplicate
' check, and choosing a parent looks up its code and expiry setting.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class F02CategoriaProdutoN3
    ''' <summary>
    ''' Clears the combo before refilling it, so calls after load, such as after adding a parent, do
    ''' not leave duplicate names.
    ''' </summary>
    Private Sub LISTAR_SUPER_CATEGORIAS()
        Dim CLASSE As New ProdutoSuperCategoria22(Me.rodapeStringDeConexao.Text)
        Dim LISTA As New List(Of String)
        LISTA = CLASSE.LISTAR_NOME_DE_SUPER_CATEGORIA
        Me.comboSuperCategoria.Items.Clear()
        For Each linha In LISTA
            Me.comboSuperCategoria.Items.Add(linha)
        Next
    End Sub
    ''' <summary>
    ''' The record is chosen by the code in rodapeCodigoCategoria, not by the argument; "Novo" or an
    ''' empty code leaves the fields blank for a new entry.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA(ByVal Designacao50 As String)
        If Me.rodapeCodigoCategoria.Text <> "Novo" And Me.rodapeCodigoCategoria.Text <> "" Then
            Dim Classe As New CategoriaProdutos22(Me.rodapeStringDeConexao.Text)
            Dim Classe2 As New CategoriaProdutos22(Me.rodapeStringDeConexao.Text)

            Classe2 = Classe.Busca_uma_Categoria(Me.rodapeCodigoCategoria.Text)

            Me.textoDesignacao.Text = Classe2.Designacao
            ' When the name is in the list, setting Text selects it and the selection handler
            ' rewrites the parent code, so the stored code is written after it.
            Me.comboSuperCategoria.Text = Classe2.Nome_Super_Categoria
            Me.rodapeCodigoSuperCategoria.Text = Classe2.Codigo_Super_Categoria
            ' After the combo, whose selection resets the tick to the parent's setting.
            Me.selectorEspiracao.Checked = Classe2.Expira
        End If

    End Sub
    ''' <summary>
    ''' Checks run in this order: non-blank name, then duplicates, then update or insert depending
    ''' on the code. The form closes only on success, and otherwise stays open with the typed
    ''' values.
    ''' </summary>
    Private Sub CADASTRAR_OU_ACTUALIZAR()
        ' Holds the designation text, which is used only in the duplicate message.
        Dim codigo_actual As String = Me.textoDesignacao.Text

        Dim codigo_super_categoria As String = Me.rodapeCodigoSuperCategoria.Text

        ' Only "" and a single space are rejected; a name of two spaces passes.
        If Me.textoDesignacao.Text <> "" And Me.textoDesignacao.Text <> " " Then 'se designacao nao for vazia

            Dim SAIDA_EXISTE_DUPLICIDADE As Boolean
            ' Besides answering, this repaints the name red or black and shows or hides the
            ' warning label.
            SAIDA_EXISTE_DUPLICIDADE = Me.EXISTE_DUPLICIDADE
            If SAIDA_EXISTE_DUPLICIDADE = False Then


                ' Any code other than "Novo", including an empty one, takes the edit path.
                If Me.rodapeCodigoCategoria.Text <> "Novo" Then
                    'O REGISTO NAO EH NOVO. SERÁ EDITADO!
                    Dim Classe As New CategoriaProdutos22(Me.rodapeStringDeConexao.Text)
                    Dim caixa_expira As Boolean = Me.selectorEspiracao.Checked
                    ' The comment is fixed text, expiry comes from the tick box, and the parent
                    ' code comes from the footer as set by the combo.
                    Dim SaidaActualizar As Boolean = Classe.ACTUALIZAR(Me.rodapeCodigoCategoria.Text, Me.textoDesignacao.Text, "Sem comentário",
                                                         caixa_expira, codigo_super_categoria)

                    If SaidaActualizar = True Then
                        Dim mensagem As String = "CATEGORIA ACTUALIZADA COM SUCESSO!"
                        MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()

                    Else
                        Dim mensagem As String = "A operação não foi bem sucedida!" & vbNewLine &
                            "Tente novamente."
                        MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

                Else
                    'O REGISTO EH NOVO. SERÁ ADICIONADO!

                    Dim caixa_expira As Boolean = Me.selectorEspiracao.Checked

                    Dim designacao_bruto As String = Me.textoDesignacao.Text
                    Dim classe1 As New CategoriaProdutos22(Me.rodapeStringDeConexao.Text)
                    Dim saida_numero_negativo As String
                    saida_numero_negativo = classe1.ADICIONAR1(designacao_bruto, "Sem Comentário",
                                                               caixa_expira, codigo_super_categoria)

                    ' Success is judged only by the returned string having a length above zero.
                    If saida_numero_negativo.Length > 0 Then
                        Dim mensagem As String = "CATEGORIA ADICIONADA COM SUCESSO!"
                        MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        Dim mensagem As String = "A operação não foi bem sucedida!" & vbNewLine &
                            "Tente novamente."
                        MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

                End If

            Else 'Else da tentativa de registar um objeto com uma designação já existente
                ' The name is upper-cased, so "bebidas" is shown as "BEBIDAS".
                Dim mensagem As String = "A categoria " & UCase(codigo_actual) & " já existe no sistema!" & vbNewLine &
                          vbNewLine & "Por favor, informe uma outra designação."
                MessageBox.Show(mensagem, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Else 'Else para o caso de ter enviado vazio
            MessageBox.Show("Você deve informar o nome da Categoria!")
            Me.textoDesignacao.Focus()

        End If

    End Sub
    Private Sub CONTROLO_GERAL()
        ' The list must be filled before the record is loaded, so that setting the combo text can
        ' match an item.
        Me.comboSuperCategoria.Visible = True
        Me.Label2.Visible = True
        Me.botaoSuperCategoria.Visible = True
        Me.LISTAR_SUPER_CATEGORIAS()
        Me.BUSCAR_E_ESCREVER_UMA_CATEGORIA(Me.rodapeCodigoCategoria.Text)
    End Sub
    Private Sub F_Categorias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The footer's visibility comes from a hidden text field, converted from string to
        ' Boolean.
        Me.rodape.Visible = Me.rodapeEstamosEmTeste.Text
        CONTROLO_GERAL()
    End Sub
    Private Sub botaoAdd_Click(sender As Object, e As EventArgs) Handles botaoAdd.Click
        ' This button closes the form without saving.
        Me.Close()
    End Sub
    Private Function EXISTE_DUPLICIDADE() As Boolean
        Dim Classe As New CategoriaProdutos22(Me.rodapeStringDeConexao.Text)

        Dim Designacao50 As String = Me.textoDesignacao.Text
        Dim existe As Boolean
        ' The current category code is passed as the record to ignore when searching for the same
        ' name.
        Dim CODIGO_OBJECTO_A_IGNORAR As String = Me.rodapeCodigoCategoria.Text
        existe = Classe.JA_EXISTE_CATEGORIA_COM_ESTE_NOME(CODIGO_OBJECTO_A_IGNORAR, Designacao50)
        If existe = True Then
            Me.textoDesignacao.ForeColor = Color.Red
            Me.legendaNenhumaCategoria.Visible = True
        Else
            Me.textoDesignacao.ForeColor = Color.Black
            Me.legendaNenhumaCategoria.Visible = False
        End If

        Return existe
    End Function
    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        CADASTRAR_OU_ACTUALIZAR()
    End Sub
    Private Sub textoDesignacao_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub
    Private Sub comboSuperCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboSuperCategoria.SelectedIndexChanged
        Dim Classe As New ProdutoSuperCategoria22(Me.rodapeStringDeConexao.Text)
        Dim codigo As String
        ' Maps the displayed parent name back to its code for saving.
        codigo = Classe.BUSCAR_CODIGO_DE_CATEGORIA(Me.comboSuperCategoria.Text)
        Me.rodapeCodigoSuperCategoria.Text = codigo


        ' Every selection overwrites the tick with the parent's expiry setting, and the user can
        ' change it afterwards.
        Me.selectorEspiracao.Checked = Classe.ESTE_TIPO_DE_PRODUTO_EXPIRA(Me.comboSuperCategoria.Text)
    End Sub

    Private Sub botaoSuperCategoria_Click(sender As Object, e As EventArgs) Handles botaoSuperCategoria.Click
        ' The parent form opens in new mode on the same connection; ShowDialog blocks until it
        ' closes.
        Dim forma As New F02SuperCategoriaProdutoN3
        forma.rodapeCodigoSuperCategoria.Text = "Novo"
        forma.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
        forma.ShowDialog()
        ' A name that the reload adds is the parent just saved; choosing it sets its code.
        Dim ja_listado = Me.comboSuperCategoria.Items.Contains(forma.textoDesignacao.Text)
        Me.LISTAR_SUPER_CATEGORIAS()
        If Not ja_listado And Me.comboSuperCategoria.Items.Contains(forma.textoDesignacao.Text) Then
            Me.comboSuperCategoria.Text = forma.textoDesignacao.Text
        End If

    End Sub

    Private Sub textoDesignacao_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles textoDesignacao.KeyPress
        ' Pressing Enter in the name box saves, just like the button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub

    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged
        ' Each keystroke queries for duplicates and updates the colour and label at once.
        Me.EXISTE_DUPLICIDADE()
    End Sub

End Class
