' Checks that the producer key pair typed on this form belongs together. Both keys are first saved
' as preferences for the connection shown in the footer. A fixed text is then signed with the
' private key and verified with the public one. The outcome decides whether the user may go on to
' the logo setup form or must retry from the link.
Imports Torvalor.JalviZa.ProcuradorDePreferencias
Imports Eldatix

Public Class FrmConfigChavePRODUTOR

    Private Sub BUSCAR_E_ESCREVER_DADOS_DA_ASSINATURA_DO_PRODUTOR()
        Try
            '-----------COPIAR AS CHAVES DO DESIGN PARA FRENTE DO SISTEMA
            Dim PRIVADA = Me.textoChavePrivada.Text
            Dim PUBLICA = Me.textoChavePublica.Text
            ' The keys are stored before the check, so they stay saved even when verification
            ' later fails.
            ACTUALIZAR_PREFERENCIA_STRING_BIG(Me.rodapeConexao.Text, "MinhaFE", PRIVADA)
            ACTUALIZAR_PREFERENCIA_STRING_BIG(Me.rodapeConexao.Text, "NossaFE", PUBLICA)

            Dim nome_do_produtor As String = "Torvalor"
            ' Signing and then verifying the same fixed name is a round-trip test that passes only
            ' when the public key matches the private key.
            Dim ASSINATURA = AssinaturaDigitalSHA256.ASSINAR_TEXTO_RSA_SHA256_NOVO(nome_do_produtor, PRIVADA)
            Dim VERFICACAO As String = AssinaturaDigitalSHA256.VERIFICAR_ASSINATURA_RSA_SHA256_NOVO(nome_do_produtor, ASSINATURA, PUBLICA)

            If VERFICACAO Then
                'ESCREVER MENSAGEM DE QUE ESTÁ TUDO BEM
                Label3.Text = "OS DADOS DO PRODUTOR ESTÃO EM CONFORMIDADE!"
                Label3.BackColor = Color.Green
                Label3.ForeColor = Color.White
                ' Only one action is visible at a time: Enter after success, and the retry link
                ' after failure.
                botaoEntrar.Visible = True
                LinkLabel1.Visible = False
            Else
                'ESCREVER MENSAGEM DE QUE ESTÁ TUDO MAL
                Label3.Text = "OS DADOS DO PRODUTOR NÃO ESTÃO EM CONFORMIDADE!"
                Label3.BackColor = Color.White
                Label3.ForeColor = Color.Red
                botaoEntrar.Visible = False
                LinkLabel1.Visible = True
            End If


        Catch ex As Exception
            'ESCREVER MENSAGEM DE QUE ESTÁ TUDO MAL
            Label3.Text = "OS DADOS DO PRODUTOR NÃO ESTÃO EM CONFORMIDADE!"
            Label3.BackColor = Color.White
            Label3.ForeColor = Color.Red
            botaoEntrar.Visible = False
            LinkLabel1.Visible = True
        End Try

    End Sub

    Private Sub FrmConfigChavePRODUTOR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER_DADOS_DA_ASSINATURA_DO_PRODUTOR()
    End Sub

    Private Sub botaoSair_Click(sender As Object, e As EventArgs) Handles botaoSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-runs the whole check after the user edits the keys, and is reachable once the link is
    ''' shown on failure.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        '-----------COPIAR AS CHAVES DO DESIGN PARA FRENTE DO SISTEMA
        Dim PRIVADA = Me.textoChavePrivada.Text
        Dim PUBLICA = Me.textoChavePublica.Text
        ACTUALIZAR_PREFERENCIA_STRING_BIG(Me.rodapeConexao.Text, "MinhaFE", PRIVADA)
        ACTUALIZAR_PREFERENCIA_STRING_BIG(Me.rodapeConexao.Text, "NossaFE", PUBLICA)
        '----------EM SEGUIDA, BUSCA AS CHAVES E VALIDA A ASSINATURA
        BUSCAR_E_ESCREVER_DADOS_DA_ASSINATURA_DO_PRODUTOR()
    End Sub

    Private Sub botaoEntrar_Click(sender As Object, e As EventArgs) Handles botaoEntrar.Click
        Dim form As New FrmConfigLogoAGT
        ' The next form receives this form's logo path and the same connection text.
        form.rodapeCominhoLogoAGT.Text = Me.legendaCaminhoDaLogo.Text
        form.rodapeConexao.Text = Me.rodapeConexao.Text
        Me.Hide()
        ' ShowDialog blocks until the next form closes, and this form stays hidden meanwhile
        ' before being closed.
        form.ShowDialog()
        Me.Close()
    End Sub

End Class
