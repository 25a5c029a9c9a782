Public Class Fotografia

    ''' <summary>
    ''' Uses "&lt;path&gt;.png". If that is missing it falls back to 100Foto.png in the startup
    ''' folder, and if that is missing too it clears the picture box.
    ''' </summary>
    Public Shared Sub CARREGAR_UMA_IMAGEM_DO_COMPUTADOR_no_PICTURE02(ByVal Caminho_Completo_Sem_Extensao50 As String, ByVal Quadro50 As PictureBox)
        'Define o caminho completo da imagem
        Dim CaminhoComExt As String = Caminho_Completo_Sem_Extensao50 & ".png"
        Dim ImagemAnterior As Image = Quadro50.Image

        'Verifica se o ficheiro existe antes de tentar carregar a imagem
        If My.Computer.FileSystem.FileExists(CaminhoComExt) Then
            ' A Bitmap built from a file keeps that file locked while it exists, so deleting or
            ' renaming this png fails while it is shown.
            Dim imagemSaved As New Bitmap(CaminhoComExt)
            Quadro50.Image = imagemSaved
        Else
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "/100Foto.png") Then
                Dim imagemSaved As New Bitmap(Application.StartupPath & "/100Foto.png") ' Carrega a imagem no PictureBox
                Quadro50.Image = imagemSaved
            Else
                Quadro50.Image = Nothing
            End If
        End If
        ' The image shown before is released, so its file is no longer locked.
        If ImagemAnterior IsNot Nothing Then ImagemAnterior.Dispose()

    End Sub

    ''' <summary>
    ''' PictureBox.Load throws if the png is missing. There is no fallback here.
    ''' </summary>
    Public Shared Sub CARREGAR_IMAGEM_DA_CONEXAO(ByVal A_conexao_esta_Boa As Boolean, ByVal Quadro50 As PictureBox)
        Dim CaminhoCompletoDaLogo As String
        If A_conexao_esta_Boa = True Then
            CaminhoCompletoDaLogo = Application.StartupPath & "/FotoComConexao.png"
            Quadro50.Load(CaminhoCompletoDaLogo)
        Else
            CaminhoCompletoDaLogo = Application.StartupPath & "/FotoSemConexao.png"
            Quadro50.Load(CaminhoCompletoDaLogo)
        End If
    End Sub

    ''' <summary>
    ''' When the dialog is cancelled, only a message is shown and the picture box keeps its image.
    ''' </summary>
    Public Shared Sub PROCURAR_E_CARREGAR_UMA_IMAGEM_NO_PC(ByVal Quadro As PictureBox)

        'D) PROCURAR UMA IMAGEM NO PC
        'Cria uma caixa de diálogo para procurar um ficheiro sobre o computador. Neste caso procura uma imagem
        Using procurar As New OpenFileDialog

        'Só aceita imagens
        procurar.Filter = "Arquivos de Imagem|*.jpg; *.jpeg; *.png; *.gif; *.tif"

        'Abre a janela de caixa de diálogo
        If procurar.ShowDialog() = DialogResult.OK Then

            'Manda para Path o nome do endereço obtido na janela de procurar através da linha de Código (Pode-se pôr num Picturebox oculto)
            Dim Path = procurar.FileName
            'Manda este endereço a função que converte para uma imagem bitmat
            Dim imagemSaved As New Bitmap(Path)
            Dim ImagemAnterior As Image = Quadro.Image
            'Coloca a imagem bitmap no quadro ou no picturebox
            Quadro.Image = imagemSaved
            ' The image shown before is released, so its file is no longer locked.
            If ImagemAnterior IsNot Nothing Then ImagemAnterior.Dispose()
        Else
            MessageBox.Show("A operação foi cancelada!", "Relato: Operação cancelada pelo usuário")
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Never overwrites. If the file already exists, only a message is shown. Quadro.Image must be
    ''' set, because a Nothing image makes the Bitmap constructor throw before the check.
    ''' </summary>
    Public Shared Sub SALVAR_UMA_IMAGEM_PNG_A_PARTIR_DE_UM_PICTURBOX(ByVal Quadro As PictureBox,
                                                                     ByVal Pasta As String,
                                                                     ByVal Nome_Sem_Extensao50 As String)
        'Combina o caminho da pasta com o nome do novo ficheiro e a extensão .png
        Dim CaminhoCom_Extensao As String = Pasta & "/" & Nome_Sem_Extensao50 & ".png"

        'Obtém uma imagem a partir da imagem do Quadro (PictureBox)
        Dim imagemSaved As New Bitmap(Quadro.Image)

        'Usa o caminho combinado diretamente para verificar se o ficheiro já existe
        If My.Computer.FileSystem.FileExists(CaminhoCom_Extensao) Then
            MessageBox.Show("Esta imagem já existe!")
        Else
            'Salva a imagem no caminho combinado com o formato PNG
            imagemSaved.Save(CaminhoCom_Extensao, System.Drawing.Imaging.ImageFormat.Png)

        End If
        imagemSaved.Dispose()

    End Sub

    Public Shared Sub EXCLUIR_FOTO(ByVal Pasta As String,
                                   ByVal Nome_Sem_Extensao50 As String)
        'Combina o caminho da pasta com o nome do novo ficheiro e a extensão .png
        Dim CaminhoCom_Extensao As String = Pasta & "/" & Nome_Sem_Extensao50 & ".png"

        If My.Computer.FileSystem.FileExists(CaminhoCom_Extensao) Then
            ' Kill raises an error if the file is in use, for example still loaded into a Bitmap.
            Kill(CaminhoCom_Extensao)
            MessageBox.Show("Foto Excluída com sucesso!")
        Else
            MessageBox.Show("Esta foto não existe!")

        End If

    End Sub

    ''' <summary>
    ''' Deletes Logo.png and then renames Logo2.png to Logo.png. Each missing file shows a message,
    ''' but the steps still run. Returns True only if Logo.png exists and Logo2.png is gone at the
    ''' end. If Logo2.png is absent, Logo.png is still deleted and the result is False.
    ''' </summary>
    Public Shared Function RENOMEAR_A_LOGO_ALTERNATIVA(ByVal PastadEfOTOS As String) As Boolean
        Dim LOGO As String = "Logo"
        Dim CaminhoDaLogo As String = PastadEfOTOS & "/" & LOGO & ".png"
        Dim CaminhoDaLogoAlternativa As String = PastadEfOTOS & "/" & LOGO & "2.png"

        ' 1. Eliminar a logo antiga (se existir)
        If My.Computer.FileSystem.FileExists(CaminhoDaLogo) Then
            Kill(CaminhoDaLogo)
        Else
            Dim texto As String = "Erro: O logotipo antigo não foi encontrado!"

            MessageBox.Show(texto, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' 2. Renomear o logotipo alternativo para o nome oficial do logotipo
        Dim NovaLogo As String = LOGO & ".png"
        If My.Computer.FileSystem.FileExists(CaminhoDaLogoAlternativa) Then
            ' RenameFile takes a bare file name, not a path. It throws if Logo.png still exists,
            ' so the deletion above must come first.
            My.Computer.FileSystem.RenameFile(CaminhoDaLogoAlternativa, NovaLogo)

        Else
            Dim texto As String = "Erro: O logotipo antigo não foi encontrado!"

            MessageBox.Show(texto, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        'Verificar se o Logotipo antigo saiu
        Dim ExisteCaminhoDaLogo = My.Computer.FileSystem.FileExists(CaminhoDaLogo)
        Dim ExisteCaminhoDaLogoAlternativa = My.Computer.FileSystem.FileExists(CaminhoDaLogoAlternativa)
        If ExisteCaminhoDaLogo = True And ExisteCaminhoDaLogoAlternativa = False Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
