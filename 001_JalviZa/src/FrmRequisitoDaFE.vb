' Checks three prerequisites for electronic invoicing and shows any that are missing. The
' application's private key is read from preference "MinhaFE" and the company's from
' "ClientePrivFE", and both must pass a PEM format check. The third is the AGT logo file at
' CaminhoCompletoLogoAGT80. LISTAR_REQUISITOS rebuilds the error list and logo preview on load and
' again after each link action that downloads the logo or saves keys, so the screen always
' reflects what is stored.
Imports Torvalor.ACCESS
Imports FacturacaoElectronica.FicheiroAGT
Imports Torvalor.JalviZa.Ficheiro
Imports Eldatix.Validar

Public Class FrmRequisitoDaFE
    ''' <summary>
    ''' Ends the whole application, not just this form, whether or not requirements are met.
    ''' </summary>
    Private Sub botaoContinuar_Click(sender As Object, e As EventArgs) Handles botaoContinuar.Click
        Application.Exit()
    End Sub

    Private Sub LISTAR_REQUISITOS()
        'Vamos a verificar se todos os requisitos estão cumpridos. 
        listaDeErros.Items.Clear()

        'Requisito1: Chave Privada da Aplicação
        Dim tttt As String = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(BUSCAR_STRING_DE_CONEXAO, "MinhaFE")
        ' Requirement 1 counts as met only when ESTA_NO_FORMATO_PEM returns True for the stored
        ' text.
        Dim EstaNoFormatoPEM1 As Boolean = ESTA_NO_FORMATO_PEM(tttt)


        'Requisito2: Chave Privada da Empresa
        Dim EstaNoFormatoPEM2 As Boolean = ESTA_NO_FORMATO_PEM(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(BUSCAR_STRING_DE_CONEXAO, "ClientePrivFE"))

        'Requisito3: Logo da AGT
        Dim tem_logo_da_agt = VERIFICAR_SE_UM_FICHEIRO_EXISTE(CaminhoCompletoLogoAGT80)


        'Vamos a listar os requisitos. 

        Dim texto As String = ""

        'Requisito 1.


        If EstaNoFormatoPEM1 = False Then
            listaDeErros.Items.Add("A chave privada da aplicação não foi definida. Contacte o Desenvolvedor!")
        End If


        'Requisito 2.
        If EstaNoFormatoPEM2 = False Then
            listaDeErros.Items.Add(vbCrLf + "A chave privada da Empresa não foi definida. Contacte a AGT ou o seu Contabilista!")
        End If

        'Requisito 3.
        If tem_logo_da_agt = False Then
            listaDeErros.Items.Add(vbCrLf + "O Logotipo da AGT não está disponível. Baixe-a, por favor!")
        End If

        ' PictureBox.Load throws on a missing path, so the file is tested first; otherwise any
        ' earlier image is cleared.
        If IO.File.Exists(CaminhoCompletoLogoAGT80) Then
            PictureBox1.Load(CaminhoCompletoLogoAGT80)
        Else
            PictureBox1.Image = Nothing
        End If
        ' The download link appears only while the logo requirement is unmet.
        LinkLabel1.Visible = Not tem_logo_da_agt

    End Sub

    Private Sub FrmRequisitoDaFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_REQUISITOS()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Rebuilding afterwards updates the logo message, preview and link visibility.
        BAIXAR_LOGO_DA_AGT(CaminhoCompletoLogoAGT80)
        LISTAR_REQUISITOS()

    End Sub

    Private Sub botaoActualizarChavesDoProdutor_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoActualizarChavesDoProdutor.LinkClicked
        ' Saves the text of the hidden boxes, which is set from the form's resources. Requirement
        ' 1 reads back "MinhaFE".
        ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(BUSCAR_STRING_DE_CONEXAO, "MinhaFE", textoChavePrivada.Text)
        ' "NossaFE" is saved here, but none of the three checks reads it.
        ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(BUSCAR_STRING_DE_CONEXAO, "NossaFE", textoChavePublica.Text)

        LISTAR_REQUISITOS()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

    End Sub
End Class
