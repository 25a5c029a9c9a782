' Lets a company join electronic invoicing by entering an RSA key pair in PEM text, checking that
' the two keys belong together, and saving them. On load, the keys stored as preferences for the
' company id shown in rodapeConexao are copied into the two boxes and checked without any dialog.
' The check signs a fixed text with the private key and verifies that signature with the public
' key, reporting the outcome in Label1. Saving writes both keys and the joined flag, then changes
' the document series only if all three writes succeed; success closes the form.
Imports Torvalor.ACCESS
Imports Eldatix

Public Class FrmAdrirFE

    ''' <summary>
    ''' A stored value of 50 characters or fewer is treated as no key and leaves its box empty.
    ''' Setting Text here fires the TextChanged handlers, which colour each box.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()

        Dim id_ = rodapeConexao.Text
        Dim ChavePrivada = CStr(GestorDepreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(id_, "ClientePrivFE"))
        Dim ChavePublica = CStr(GestorDepreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(id_, "ClientePubFE"))

        If ChavePrivada.Length > 50 Then
            textoChavePrivada.Text = ChavePrivada
        Else
            textoChavePrivada.Text = ""
        End If
        If ChavePublica.Length > 50 Then
            textoChavePublica.Text = ChavePublica
        Else
            textoChavePublica.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' MostrarSms80 only decides whether a dialog appears when either box fails the PEM test. On
    ''' load it is False, so an empty form opens silently, and Label1 keeps its current text in that
    ''' case.
    ''' </summary>
    Private Sub VERIFICAR_ASSINATURA(MostrarSms80 As Boolean)


        Dim InformouChavePrivada = Validar.ESTA_NO_FORMATO_PEM(textoChavePrivada.Text)
        Dim InformouChavePublica = Validar.ESTA_NO_FORMATO_PEM(textoChavePublica.Text)

        If InformouChavePrivada = True And InformouChavePublica = True Then
            Try
                Dim ChavePrivada = textoChavePrivada.Text
                Dim ChavePublica = textoChavePublica.Text
                Dim TextoOriginal = "Torvalor"
                ' The pair verifies only if the signature made with the private key over this text
                ' checks out against the same text with the public key. Any exception from signing
                ' or from reading the keys goes to the Catch and is shown in Label1 instead of
                ' propagating.
                Dim AssinaturaBASE64 = AssinaturaDigitalSHA256.ASSINAR_TEXTO_RSA_SHA256_NOVO(TextoOriginal, ChavePrivada)
                Dim EstaVerificada = AssinaturaDigitalSHA256.VERIFICAR_ASSINATURA_RSA_SHA256_NOVO(TextoOriginal, AssinaturaBASE64, ChavePublica)
                If EstaVerificada = True Then
                    Label1.Text = "AS CHAVES FORAM VERIFICADAS!"
                    Label1.ForeColor = Color.Green
                Else
                    Label1.Text = "AS CHAVES NÃO FORAM VERIFICADAS!"
                    Label1.ForeColor = Color.Red
                End If
            Catch ex As Exception
                Label1.Text = "Não foi possivel verificar a consistência das chaves!"
                Label1.ForeColor = Color.Red
            End Try
        Else

            If MostrarSms80 = True Then

                Dim Pergunta = "Para verificar as chaves, deverá inserir as duas chaves no formato PEM."
                Dim TitDialogo = "ANGOGESTÃO/Notificação"
                Dim BTN = MessageBoxButtons.OK
                Dim Ico = MessageBoxIcon.Error

                MessageBox.Show(Pergunta, TitDialogo, BTN, Ico)
            End If


        End If

    End Sub

    Private Sub GRAVAR_OS_DADOS()

        Dim id_ = rodapeConexao.Text
        ' The new series name is created before any preference is written, so it is produced even
        ' when a later write fails.
        Dim NovoNomeSerie = Serie2026.CRIAR_SERIE_PARANADA_PADRAO(id_)
        Dim idEmpresa = rodapeConexao.Text
        Dim ChavePrivada = textoChavePrivada.Text
        Dim ChavePublica = textoChavePublica.Text
        Dim AderiuNaFE = True
        Dim Gestor As New GestorDepreferencias
        Dim Rs1 = GestorDepreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(idEmpresa, "ClientePrivFE", ChavePrivada)
        Dim Rs2 = GestorDepreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(idEmpresa, "ClientePubFE", ChavePublica)
        Dim Rs3 = GestorDepreferencias.ACTUALIZAR_PREFERENCIA_booleana(idEmpresa, "AderiuNaFE", AderiuNaFE)

        Dim RsActulizarTipos = False
        ' The series changes run only when all three preference writes reported success. Otherwise
        ' RsActulizarTipos stays False and the join is reported as failed.
        If Rs1 And Rs2 And Rs3 Then
            Dim RsDepreciarSeries = CStr(SerieDeDocumentos19.DEPRECIAR_TODAS_SERIES(idEmpresa))
            RsActulizarTipos = TiposDeDocumentos19.ACTUALIZAR_SERIE_DE_TODOS_TIPO(idEmpresa, NovoNomeSerie)
        End If

        ' The join succeeds when the three preference writes did and the document types took the new
        ' series. Retiring the other series may retire none (a company with no other series).
        Dim resp = Rs1 And Rs2 And Rs3 And RsActulizarTipos
        If resp = True Then

            Dim Pergunta = "A ADESÃO À FACTURAÇÃO ELECTRÓNICA FOI REALIZADA COM SUCESSO!"
            Dim TitDialogo = "ANGOGESTÃO/Notificação"
            Dim BTN = MessageBoxButtons.OK
            Dim Ico = MessageBoxIcon.Information

            MessageBox.Show(Pergunta, TitDialogo, BTN, Ico)
            ' The form closes only on success, so after a failure the keys stay in the boxes for
            ' another attempt.
            Me.Close()

        Else
            Dim Pergunta = "NÃO FOI POSSÍVEL ADERIR À FACTURAÇÃO ELECTRÓNICA."
            Dim TitDialogo = "ANGOGESTÃO/Notificação"
            Dim BTN = MessageBoxButtons.OK
            Dim Ico = MessageBoxIcon.Exclamation

            MessageBox.Show(Pergunta, TitDialogo, BTN, Ico)
        End If
    End Sub

    ''' <summary>
    ''' The boxes are filled first so that the silent check runs on the stored keys.
    ''' </summary>
    Private Sub FrmAdrirFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER()
        Call VERIFICAR_ASSINATURA(False)
    End Sub

    Private Sub botaoCalcelar_Click(sender As Object, e As EventArgs) Handles botaoCalcelar.Click
        Me.Close()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click

        Dim ChavePrivada = textoChavePrivada.Text
        Dim EstaPEM = Validar.ESTA_NO_FORMATO_PEM(ChavePrivada)


        ' Saving depends on the private key text passing the PEM test. Otherwise the error dialog
        ' is shown and nothing is written.
        If EstaPEM = True Then
            Call GRAVAR_OS_DADOS()
        Else

            Dim Pergunta = "As chaves devem estar no formato PEM."
            Dim TitDialogo = "ANGOGESTÃO/Notificação"
            Dim BTN = MessageBoxButtons.OK
            Dim Ico = MessageBoxIcon.Error

            MessageBox.Show(Pergunta, TitDialogo, BTN, Ico)
        End If
    End Sub

    Private Sub textoChavePrivada_TextChanged(sender As Object, e As EventArgs) Handles textoChavePrivada.TextChanged
        ' The colour is recomputed on every change, including the assignments made on load, giving
        ' immediate PEM feedback while typing.
        If Validar.ESTA_NO_FORMATO_PEM(textoChavePrivada.Text) = True Then
            textoChavePrivada.ForeColor = Color.Green
        Else
            textoChavePrivada.ForeColor = Color.Red
        End If
    End Sub

    Private Sub textoChavePublica_TextChanged(sender As Object, e As EventArgs) Handles textoChavePublica.TextChanged
        If Validar.ESTA_NO_FORMATO_PEM(textoChavePublica.Text) = True Then
            textoChavePublica.ForeColor = Color.Green
        Else
            textoChavePublica.ForeColor = Color.Red
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The link runs the check with the dialog enabled, so a user who clicks it with a missing
        ' or malformed key is told why nothing was verified.
        Call VERIFICAR_ASSINATURA(True)
    End Sub
End Class
