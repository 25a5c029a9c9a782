''' <summary>
''' Creates or edits one product category. On load it fills the designation and expiry toggle from
''' the stored record when the footer code field holds anything other than "Novo" or empty. Saving,
''' from the button or the Enter key, first checks for a duplicate name, then updates the existing
''' code or adds a new record, and closes the form on success. The duplicate check also runs on
''' every text change, colouring the name red and showing a legend while a clash exists. Every data
''' call takes its connection string from a footer text field.
''' </summary>
Public Class F02CategoriaProdutoSoN2
    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA()
        ' "Novo" marks a new category, so only a real code triggers a lookup; an empty code is
        ' skipped too.
        If (rodapeCodigoCategoria.Text <> "Novo") And (rodapeCodigoCategoria.Text <> "") Then
            Dim justCat As New CategoriaProdutos22(rodapeStringDeConexao.Text)
            Dim cat As New CategoriaProdutos22(rodapeStringDeConexao.Text)

            ' The instance built on the line above is replaced here; only the returned category's
            ' fields reach the form.
            cat = justCat.Busca_uma_Categoria(rodapeCodigoCategoria.Text)
            textoDesignacao.Text = cat.Designacao
            selectorEspiracao.Checked = cat.Expira

        End If
    End Sub
    Private Sub CADASTRAR_OU_ACTUALIZAR()
        Dim Stg_designacao As String = textoDesignacao.Text
        Dim laBago As String = "0"
        ' Only empty text and a single space are rejected; a name of two spaces passes this check.
        If ((Stg_designacao <> "") And (Stg_designacao <> " ")) Then
            ' The duplicate check runs before either branch, so neither update nor insert proceeds
            ' while the name clashes; it also repaints the field.
            Dim jaExiste As Boolean = EXISTE_DUPLICIDADE()
            If jaExiste = False Then

                ' Any code other than "Novo" is taken as an existing record and updated.
                If (rodapeCodigoCategoria.Text <> "Novo") Then

                    Dim actualizar2 As Boolean
                    Dim objecto As New CategoriaProdutos22(rodapeStringDeConexao.Text)
                    Dim expira As Boolean = selectorEspiracao.Checked
                    actualizar2 = objecto.ACTUALIZAR(rodapeCodigoCategoria.Text, textoDesignacao.Text, "Sem comentário", expira, laBago)
                    If (actualizar2 = True) Then
                        MessageBox.Show("CATEGORIA ACTUALIZADA COM SUCESSO!", "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Me.Close()
                    Else
                        MessageBox.Show("A operação não foi bem sucedida!" & vbCrLf & "Tente novamente.", "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Else
                    Dim casaFechada As Boolean = selectorEspiracao.Checked
                    Dim designacao As String = textoDesignacao.Text
                    Dim obj As New CategoriaProdutos22(rodapeStringDeConexao.Text)
                    ' ADICIONAR1 returns the new code as a string, and an empty result is treated
                    ' as failure.
                    Dim codigo As String = obj.ADICIONAR1(designacao, "Sem Comentário", casaFechada, laBago)

                    If codigo.Length > 0 Then

                        MessageBox.Show("CATEGORIA ADICIONADA COM SUCESSO!", "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Me.Close()
                    Else

                        MessageBox.Show("A operação não foi bem sucedida!" & vbCrLf & "Tente novamente.", "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                MessageBox.Show("A categoria " & UCase(Stg_designacao) & " já existe no sistema!" & vbCrLf & vbCrLf & "Por favor, informe uma outra designação.", "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Você deve informar o nome da Categoria!")
            textoDesignacao.Focus()
        End If
    End Sub
    Private Function EXISTE_DUPLICIDADE() As Boolean

        Dim cat As New CategoriaProdutos22(rodapeStringDeConexao.Text)
        Dim nome As String = textoDesignacao.Text
        Dim jaExiste As Boolean = cat.JA_EXISTE_CATEGORIA_COM_ESTE_NOME(rodapeCodigoCategoria.Text, nome)
        If jaExiste = True Then
            textoDesignacao.ForeColor = Color.Red
            legendaNenhumaCategoria.Visible = True

        Else
            textoDesignacao.ForeColor = Color.Black
            legendaNenhumaCategoria.Visible = False
        End If
        Return jaExiste
    End Function
    Private Sub F_Categorias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The test-flag field's text is converted to Boolean for the footer's visibility; text
        ' that does not convert throws during load.
        rodape.Visible = rodapeEstamosEmTeste.Text
        BUSCAR_E_ESCREVER_UMA_CATEGORIA()
    End Sub
    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        CADASTRAR_OU_ACTUALIZAR()

    End Sub
    Private Sub textoDesignacao_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoDesignacao.KeyPress
        ' Chr(13) is Enter, so pressing it in the name field saves exactly as the button does.
        If e.KeyChar = Chr(13) Then CADASTRAR_OU_ACTUALIZAR()
    End Sub
    Private Sub botaoAdd_Click(sender As Object, e As EventArgs) Handles botaoAdd.Click
        ' Closes the form without saving anything.
        Me.Close()
    End Sub
    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged
        ' The Boolean result is ignored; the call runs only for its colour and legend updates.
        EXISTE_DUPLICIDADE()
    End Sub
End Class
