' Lets the user choose a company logo image, store it in the company photo folder and see the
' stored logo with a validation message. On load and after each store, CARREGAR_FOTO refreshes the
' preview from Navegacao.CaminhoCompletoDoLogotipo80 and then calls VALIDAR_CAMPOS, which sets the
' label text, its colour, the warning control and whether botaoGravar is enabled. The logo is
' stored as soon as a file is picked, so both buttons just close the form.
Imports Torvalor
Imports Torvalor.JalviZa

Public Class F00EmpresaLogoTipoSimplifica

    Dim ff As New ConstantesDaEmpresaParte2(Navegacao.BUSCAR_STRING_DE_CONEXAO())
    Dim pp As New Parametros(Navegacao.BUSCAR_STRING_DE_CONEXAO())
    Dim dd As New ContaBancaria(Navegacao.BUSCAR_STRING_DE_CONEXAO())
    Dim cc As New Banco(Navegacao.BUSCAR_STRING_DE_CONEXAO())

    Dim CancelamentoManual80 As Boolean = False


    ''' <summary>
    ''' Both branches return True, so the result is shown only through the label, the warning
    ''' control and botaoGravar.
    ''' </summary>
    Private Function VALIDAR_CAMPOS() As Boolean
        Dim texto As String = "Os campos estão correctamente preenchidos!"
        Dim cor As Color = Color.Black
        Dim valor As Boolean = True

        If Validar.FotoQueExisteMesmo(Navegacao.CaminhoCompletoDoLogotipo80) Then

            texto = "Os campos obrigatórios estão correctamente preenchido!"
            cor = Color.Blue
            validadorDeLogo.Visible = False
            botaoGravar.Enabled = True
            valor = True

        Else

            texto = "A logomarca não foi carregada! Neste caso, os relatórios não terão logomarca."
            cor = Color.Green
            validadorDeLogo.Visible = True
            botaoGravar.Enabled = False
            valor = True

        End If

        legendaValidacao.Text = texto
        legendaValidacao.ForeColor = cor

        Return valor
    End Function

    Private Sub CARREGAR_FOTO()
        Dim foiValidada As Boolean

        rodape.Visible = Navegacao.EstamosEmTeste
        foiValidada = My.Computer.FileSystem.FileExists(Navegacao.CaminhoCompletoDoLogotipo80)

        If foiValidada = True Then

            botaoGravar.Enabled = True

            Try
                ' Any load error is swallowed, which leaves the previous image in the preview.
                PictureBox1.Load(Navegacao.CaminhoCompletoDoLogotipo80)
            Catch ex As Exception
            End Try

        Else

            botaoGravar.Enabled = False
            PictureBox1.Image = Nothing

        End If

        ' This runs last and sets botaoGravar again, so its own check decides the final enabled
        ' state.
        VALIDAR_CAMPOS()

    End Sub

    Private Sub CARREGAR_FOTO_GRAVANDO_DADOS()

        '#### COLOCAR A FOTO DA EMPRESA
        OpenFileDialog1.Filter = "Imagem PNG|*.png; *.jpg"

        If (OpenFileDialog1.ShowDialog = DialogResult.OK) Then

            Dim nomeDaFoto As String = OpenFileDialog1.FileName
            ' The file is loaded into the picture box first because the store call below reads the
            ' image from PictureBox1, not from the chosen path.
            PictureBox1.Load(nomeDaFoto)

            Torvalor.JalviZa.Fotografia.SALVAR_UMA_IMAGEM_PNG_A_PARTIR_DE_UM_PICTURBOX(PictureBox1, Navegacao.Pasta_de_Fotos_da_Empresa, "Logo")

            ' Reloading from the stored path makes the preview and validation reflect the stored
            ' file rather than the chosen one.
            CARREGAR_FOTO()

        Else

            MessageBox.Show("A Imegem não foi carregada!", "Renletec Gestão/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    Private Sub botaoIngnorar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoIngnorar.LinkClicked
        Me.Close()
    End Sub

    Private Sub F00EmpresaLogoTipoSimplifica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loads the stored logo into the preview, then validates.
        CARREGAR_FOTO()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        Me.Close()
    End Sub

    Private Sub botaoCarregar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoCarregar.LinkClicked
        CARREGAR_FOTO_GRAVANDO_DADOS()
    End Sub

End Class
