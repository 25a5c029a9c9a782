' Lets the user enter an RSA key pair for electronic invoicing, check that the two keys match, and
' save them as preferences of the database named in the footer. On load, the stored keys are read
' into the two text boxes and checked silently. The link runs the same check again and shows a
' prompt when the keys are not in PEM form. Saving writes both keys and the enrolment flag; on a
' new enrolment it also retires the existing document series and points the document types at a
' newly created default series. The footer labels hold the connection and the new-enrolment flag
' that the other methods read.
Imports System.Data.OleDb
Imports System.Security.Cryptography.Pkcs
Imports Eldatix
Imports Torvalor
Imports Torvalor.JalviZa
Imports Validar = Torvalor.JalviZa.Validar

Public Class FrmAdrirFE

    ''' <summary>
    ''' Reads both keys from the preferences of the footer's database. Any stored value of 50
    ''' characters or fewer is treated as absent and leaves its box empty.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()
        Dim BaseDADOS = Me.rodapeConexao.Text
        Dim CHAVE_PRIVADA As String = CStr(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(BaseDADOS, "ClientePrivFE"))
        Dim CHAVE_PUBLICA As String = CStr(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(BaseDADOS, "ClientePubFE"))
        If CHAVE_PRIVADA.Length > 50 Then
            Me.textoChavePrivada.Text = CHAVE_PRIVADA
        Else
            Me.textoChavePrivada.Text = ""
        End If
        If CHAVE_PUBLICA.Length > 50 Then
            Me.textoChavePublica.Text = CHAVE_PUBLICA
        Else
            Me.textoChavePublica.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Tests whether the two boxes hold a matching pair by signing a fixed text with the private
    ''' key and verifying that signature with the public key. The label turns green only when
    ''' verification succeeds. MostrarSms80 decides whether a missing or non-PEM key raises a
    ''' message box or leaves the label as it was.
    ''' </summary>
    Private Sub VERIFICAR_ASSINATURA(MostrarSms80 As Boolean)
        Dim Temple = Me.textoChavePrivada.Text
        Dim TempuB = Me.textoChavePublica.Text
        ' And evaluates both checks, and either box failing the PEM test skips signing entirely.
        If Validar.ESTA_NO_FORMATO_PEM(Temple) And Validar.ESTA_NO_FORMATO_PEM(TempuB) Then
            Try
                Dim Dados As String = "Torvalor"
                Dim PrivKey As String = Temple
                Dim PuBKey As String = TempuB
                Dim ASSINATURA = AssinaturaDigitalSHA256_27.ASSINAR_TEXTO_RSA_SHA256_NOVO(Dados, PrivKey)
                Dim IsVerified = AssinaturaDigitalSHA256_27.VERIFICAR_ASSINATURA_RSA_SHA256_NOVO(Dados, ASSINATURA, PuBKey)
                If IsVerified Then
                    Me.Label1.Text = "AS CHAVES FORAM VERIFICADAS!"
                    Me.Label1.ForeColor = Color.Green
                Else
                    Me.Label1.Text = "AS CHAVES NÃO FORAM VERIFICADAS!"
                    Me.Label1.ForeColor = Color.Red
                End If
            Catch ex As Exception
                Me.Label1.Text = "Não foi possivel verificar a consistência das chaves!"
                Me.Label1.ForeColor = Color.Red
            End Try
        Else
            If MostrarSms80 Then
                Dim Texto As String = "Para verificar as chaves, deverá inserir as duas chaves no formato PEM."
                Dim CAption As String = "ANGOGESTÃO/Notificação"
                Dim Botoes = MessageBoxButtons.OK
                Dim Icon = MessageBoxIcon.Error
                MessageBox.Show(Texto, CAption, Botoes, Icon)
            End If

        End If
    End Sub

    Private Sub GRAVAR_OS_DADOS()
        ' The footer text is converted implicitly, so it must read as a Boolean such as "True" or
        ' "False"; other text throws before any series is created or preference written.
        Dim Ehnovaadesao As Boolean = Me.rodapeEhNovaAdesao.Text
        Dim BaseDados = Me.rodapeConexao.Text
        ' A new default series is created on every save. Only its assignment below depends on this
        ' being a new enrolment whose three preference writes succeed.
        Dim NovaSerieTaxaZero = Serie2026.CRIAR_SERIE_PARANADA_PADRAO(BaseDados)
        Dim BDados = Me.rodapeConexao.Text
        Dim ChavePrivada = Me.textoChavePrivada.Text
        Dim ChavePublica = Me.textoChavePublica.Text
        Dim AderiuNaFE As Boolean = True

        Dim PrefObj As New ProcuradorDePreferencias
        Dim Feito As Boolean
        Dim PrivGrav = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(BDados, "ClientePrivFE", ChavePrivada)
        Dim PubliGrav = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(BDados, "ClientePubFE", ChavePublica)
        Dim AderiuGrav = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(BDados, "AderiuNaFE", AderiuNaFE)
        ' An existing enrolment starts as successful here, so its outcome rests only on the three
        ' preference writes. A new enrolment replaces this value with the result of updating the
        ' document types.
        Dim RefsEHT As Boolean = Not Ehnovaadesao
        ' The three writes above have already run whatever their results; the series changes run
        ' only when all three succeeded.
        If Ehnovaadesao And PrivGrav And PubliGrav And AderiuGrav Then
            '=============DEPRECIAR TODAS AS SERIES EXISTENTES E CRIAR UMA NOVA
            Dim Depreciar As String = CStr(SerieDeDocumentos19.DEPRECIAR_TODAS_SERIES(BDados))
            RefsEHT = TiposDeDocumentos19.ACTUALIZAR_SERIE_DE_TODOS_TIPO(BDados, NovaSerieTaxaZero)
        End If
        ' Success needs the three preference writes and, on a new enrolment, the document types
        ' taking the new series. Retiring the other series may retire none.
        Feito = PrivGrav And PubliGrav And AderiuGrav And RefsEHT
        If Feito Then
            Dim Texto As String = "A ADESÃO À FACTURAÇÃO ELECTRÓNICA FOI REALIZADA COM SUCESSO!"
            Dim CAption As String = "ANGOGESTÃO/Notificação"
            Dim Botoes = MessageBoxButtons.OK
            Dim Icon = MessageBoxIcon.Information
            MessageBox.Show(Texto, CAption, Botoes, Icon)
            ' Closing only on success keeps the form open after a failure so the user can save
            ' again.
            Me.Close()
        Else
            Dim Texto As String = "NÃO FOI POSSÍVEL ADERIR À FACTURAÇÃO ELECTRÓNICA."
            Dim CAption As String = "ANGOGESTÃO/Notificação"
            Dim Botoes = MessageBoxButtons.OK
            Dim Icon = MessageBoxIcon.Exclamation
            MessageBox.Show(Texto, CAption, Botoes, Icon)

        End If

    End Sub

    ''' <summary>
    ''' Filling the boxes before the check lets the label reflect the stored keys, and passing False
    ''' keeps the load silent when no keys are stored yet.
    ''' </summary>
    Private Sub FrmAdrirFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER()

        VERIFICAR_ASSINATURA(False)
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        Dim Temple = Me.textoChavePrivada.Text
        ' A private key not in PEM form stops the save before any series is created or preference
        ' written.
        If Validar.ESTA_NO_FORMATO_PEM(Temple) = True Then
            GRAVAR_OS_DADOS()
        Else
            Dim Texto As String = "As chaves devem estar no formato PEM."
            Dim CAption As String = "ANGOGESTÃO/Notificação"
            Dim Botoes = MessageBoxButtons.OK
            Dim Icon = MessageBoxIcon.Error
            MessageBox.Show(Texto, CAption, Botoes, Icon)
        End If

    End Sub

    Private Sub botaoCalcelar_Click(sender As Object, e As EventArgs) Handles botaoCalcelar.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Unlike the load, a manual check tells the user when a key is missing or not in PEM form.
        VERIFICAR_ASSINATURA(True)
    End Sub

    ''' <summary>
    ''' Colours the box on every edit, green when its text passes the PEM test and red otherwise,
    ''' whether or not the pair matches.
    ''' </summary>
    Private Sub textoChavePublica_TextChanged(sender As Object, e As EventArgs) Handles textoChavePublica.TextChanged
        If Validar.ESTA_NO_FORMATO_PEM(Me.textoChavePublica.Text) Then
            Me.textoChavePublica.ForeColor = Color.Green
        Else
            Me.textoChavePublica.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Same colouring rule as the public-key box.
    ''' </summary>
    Private Sub textoChavePrivada_TextChanged(sender As Object, e As EventArgs) Handles textoChavePrivada.TextChanged
        If Validar.ESTA_NO_FORMATO_PEM(Me.textoChavePrivada.Text) Then
            Me.textoChavePrivada.ForeColor = Color.Green
        Else
            Me.textoChavePrivada.ForeColor = Color.Red
        End If
    End Sub
End Class
