''' <summary>
''' Dialog for adding or updating one super-category. The caller sets rodapeStringDeConexao,
''' rodapeEstamosEmTeste and rodapeCodigoSuperCategoria before showing it. A code of "Novo" means
''' add; any other code means update that code.
''' </summary>
Public Class F02SuperCategoriaProdutoN3

    '************************************************************************************************************
    'Este processo:
    '   Recebe um código de categoria como parametro;
    '   Vai à Base de dados e busca informações relativas a esta categoria
    '   Passa as informações recolhidades para o ecrã
    'INPUT: Código da categoria
    'OUTPUT: Informações sobre esta categoria
    '************************************************************************************************************
    Private Sub BUSCAR_E_ESCREVER_UMA_CATEGORIA(ByVal Designacao50 As String)

        'Iniciar uma instância de SuperCategoriaProduto
        Dim variavel41 As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)

        'Verificar se estamos em modo de introdução de uma nova categoria...
        If rodapeCodigoSuperCategoria.Text <> "Novo" And rodapeCodigoSuperCategoria.Text <> "" Then

            'A Partida...
            '...significa que código pode existir na base de dados...  
            Dim cat As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)

            'Confirmando a existência dessa categoria na BD... 
            cat = variavel41.Busca_uma_Categoria(rodapeCodigoSuperCategoria.Text)

            'Capturando a designação da categoria para o ecrã...
            textoDesignacao.Text = cat.Designacao

            'Capturando se a micro categoria tem ou não um prazo de expiração
            selectorEspiracao.Checked = cat.Expira
        End If

    End Sub


    '************************************************************************************************************
    'Este processo:
    '   Realiza o trabalho de Cadastrar ou actualizar, consuante o parametro recebido
    'INPUT: Valor de confirmação de nova introdução
    'OUTPUT: Mensagem do resultado da operação
    '************************************************************************************************************
    Private Sub CADASTRAR_OU_ACTUALIZAR()

        'Cadastrar ou actualizar uma categoria?
        Dim NomeDaCategoria As String = textoDesignacao.Text

        'Mensagem
        Dim msg As String

        'Iniciando uma instância da super categoria
        Dim cat As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)


        '******************************************************************************
        'Primeiro verificar se o nome da categoria é válido...
        '******************************************************************************
        If Validar.Nome_com_mais_de_1_caracteres(NomeDaCategoria) = True Then


            '****************************************************************************
            'Quando o nome for válido, iremos verificar se não existe duplicidades
            '****************************************************************************
            Dim admissaoDuplicidade As Boolean = EXISTE_DUPLICIDADE()
            ' The check runs again on save rather than trusting the last TextChanged result. The
            ' name may have been validated against different database contents.
            If admissaoDuplicidade = False Then


                '****************************************************************************
                'Actualizar uma categoria?
                '****************************************************************************
                If rodapeCodigoSuperCategoria.Text <> "Novo" Then

                    'Capturar o valor de expiração da categoria 
                    Dim expira As Boolean = selectorEspiracao.Checked

                    'Vamos actualizar
                    Dim actualizaCategoria As Boolean = cat.ACTUALIZAR(rodapeCodigoSuperCategoria.Text, textoDesignacao.Text, "Sem comentário", expira)
                    ' ACTUALIZAR reports success as a Boolean, whereas ADICIONAR1 below reports it
                    ' through a non-empty String.
                    If actualizaCategoria = True Then
                        msg = "Gravados com sucesso!"
                        MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        'Depois de acutualizar da base de dados
                        Me.Close()

                    Else
                        msg = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(msg, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    '****************************************************************************
                    'Adicionar uma categoria?
                    '****************************************************************************
                Else
                    'Capturar o valor de expiração da categoria 
                    Dim expiraStatus As Boolean = selectorEspiracao.Checked

                    'Adicionar esta categoria
                    Dim adicionaCategoria As String = cat.ADICIONAR1(textoDesignacao.Text, "Sem Comentário", expiraStatus)

                    'Acabou de adicionar uma categoria da base de dados, mostrar uma mensagem de confirmação
                    If adicionaCategoria.Length > 0 Then
                        ' Any non-empty string from ADICIONAR1 counts as success. An empty string
                        ' is treated as failure.
                        msg = "Gravado com sucesso!"
                        MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        'Depois de acutualizar da base de dados
                        Me.Close()
                    Else
                        msg = "A operação não foi bem sucedida!" & vbCrLf & "Tente novamente."
                        MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If


                '****************************************************************************
                'Quando a categoria já existir no sistema
                '****************************************************************************
            Else
                ' UCase only affects this message. The name is sent to the database exactly as
                ' typed.
                Dim msg2 As String = "A categoria " & UCase(NomeDaCategoria) & " já existe no sistema!" & vbCrLf & vbCrLf & "Por favor, informe uma outra designação."
                MessageBox.Show(msg2, "Controlo de segurança", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            '****************************************************************************
            'Quando o nome não for válido
            '****************************************************************************
        Else
            ' This text describes the rule enforced by Validar.Nome_com_mais_de_1_caracteres: at
            ' least two characters.
            Dim msg2 As String = "Por favor, Informe um Nome de categoria válido!" & _
            vbCrLf & "O nome deve conter pelo menos dois caracteres."
            MessageBox.Show(msg2, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus returns to the name box so the user can correct it and press Enter again.
            textoDesignacao.Focus()
        End If

    End Sub

    '************************************************************************************************************
    'Este processo:
    '   Devido aos diversos formulários que chamam este, iremos chamar automaticamente um método para buscar
    '   Uma categoria para ser actualizada; o mesmo irá se repetir quando chamada por diferentes formulários.
    '   Chamada por: Ecrãs Categorias
    'INPUT: 
    'OUTPUT: 
    '************************************************************************************************************
    Private Sub F_Categorias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '"4.0 Verificar se estamos em modo de debug, e assim mostrar em ecrâ.
        rodape.Visible = CBool(rodapeEstamosEmTeste.Text)

        '"4.1 Verificar se estamos em modo de actualização, e assim puxar os detalhes de uma categoria 
        Dim ToDo As String = rodapeCodigoSuperCategoria.Text

        '"4.2 Quando verificada a condição de actualização, iremos trazer a categoria em questão para o ecrã...
        BUSCAR_E_ESCREVER_UMA_CATEGORIA(ToDo)


    End Sub

    Private Sub botaoAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoAdd.Click
        ' Despite its name, botaoAdd is the Cancelar button. It closes the dialog without saving.
        Me.Close()
    End Sub

    Private Sub BunifuThinButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BunifuThinButton21.Click
        ' BunifuThinButton21 is the Gravar button and takes the same path as Enter in the name
        ' box.
        CADASTRAR_OU_ACTUALIZAR()
    End Sub

    Private Sub textoDesignacao_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textoDesignacao.KeyPress
        ' Enter (character 13) saves, the same as the Gravar button. Any other key just edits the
        ' text.
        If e.KeyChar = Chr(13) Then
            CADASTRAR_OU_ACTUALIZAR()
        End If
    End Sub

    '************************************************************************************************************
    'Este método:
    'Verifica se já existe alguma categoria com o mesmo nome da que foi inserida
    '   Chamada por: Ecrãs Categorias
    'INPUT: 
    'OUTPUT: 
    '************************************************************************************************************
    Private Function EXISTE_DUPLICIDADE() As Boolean

        '"4.1 Verifica a existência de duplicidade na BD
        Dim variavel26 As New ProdutoSuperCategoria22(rodapeStringDeConexao.Text)
        ' This hits the database, and it runs on every TextChanged, so each keystroke makes a
        ' query. It always passes the current code along with the name.
        Dim duplicidade2 As Boolean = variavel26.JÁ_EXISTE_UMA_MICRO_CATEGORIA_COM_ESTE_NOME11(rodapeCodigoSuperCategoria.Text, textoDesignacao.Text)

        '"4.2 Mudar as cores das letras e legendas
        If duplicidade2 = True Then
            'Texto no textbox mudar para vermelho
            textoDesignacao.ForeColor = Color.Red

            'Exibir a legenda informando a classificação do nome inserido
            legendaNenhumaCategoria.Visible = True
        Else
            'Dar ao texto no textbox a cor preta
            textoDesignacao.ForeColor = Color.Black

            'Esconder a legenda informando que não existe duplicidade
            legendaNenhumaCategoria.Visible = False
        End If

        ' The red text and the legend are updated before returning, so what is on screen always
        ' matches the last check.
        Return duplicidade2

    End Function

    ''' <summary>
    ''' Setting textoDesignacao.Text while loading an existing category also raises this event, so
    ''' the duplicate check runs once on load.
    ''' </summary>
    Private Sub textoDesignacao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textoDesignacao.TextChanged

        ' The result is ignored here. Only the side effect matters: the red text and the legend
        ' give a warning while typing.
        Call EXISTE_DUPLICIDADE()
    End Sub

End Class
