Imports Torvalor.Aplicativos
Imports Torvalor.Aplicativos.Realizador2

''' <summary>
''' Form for password recovery: it looks up a user, emails them a random code, and opens the
''' password-change form once the typed code matches the code that was sent.
''' </summary>
Public Class FrmRecuperarSenha

    '--> Função buscar nome de usuario, email e reescreve-los

    Private Sub BUSCAR_E_ESCREVER(ByVal NomeDeUsuario50 As String)

        Dim Utilizador82 As New Utilizador
        ' The object created on the line above is replaced by the lookup result, which is read
        ' from the database named by the connection string in the footer label.
        Utilizador82 = Utilizador.BUSCAR_UM_UTILIZADOR(rodapeStringDeConexao.Text, NomeDeUsuario50)

        legendaNomeDeUsuario.Text = Utilizador82.NomeDeUsuario
        rodapeNomeCompleto.Text = Utilizador82.NomeCompleto
        rodapeTelefone.Text = Utilizador82.Telefone
        rodapeEmail.Text = Utilizador82.Email

    End Sub

    Private Sub ENVIAR_EMAIL()

        Dim ParteUm_Destinatario As String
        Dim ParteUm_Assunto As String
        Dim ParteUm_Mensagem As String
        Dim ParteDois_Mensagem As String
        Dim ParteTres_Mensagem As String
        Dim ParteQuatro_Mensagem As String

        Dim NomeCompleto200 As String = rodapeNomeCompleto.Text
        Dim Destinatario As String
        Dim Assunto As String = "Recuperação de senha"
        Dim Mensagem As String


        '##MENSAGEM DE CONFIRMAÇÃO
        ParteUm_Destinatario = rodapeEmail.Text

        '##SIMPLIFICAÇÃO DO CODIGO DE CONFIRMAÇÃO
        Dim geradodorDeNumeros As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim bytesAleatorios(3) As Byte
        geradodorDeNumeros.GetBytes(bytesAleatorios)
        geradodorDeNumeros.Dispose()
        ' The unsigned value of the four random bytes is reduced modulo 10000, so the code is
        ' always between 0 and 9999 before it is formatted to the requested length.
        Dim Geradodor As Integer = Convert.ToInt32(BitConverter.ToUInt32(bytesAleatorios, 0) Mod 10000UI)
        Dim CodigoDeConfirmacao200 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Geradodor, 6)

        ParteUm_Assunto = "Exmo Sr. ," & UCase(NomeCompleto200) & ", solicitou recuperação de senha."

        ParteDois_Mensagem = "Eis o seu côdigo de recuperacao: " & CodigoDeConfirmacao200

        ParteTres_Mensagem = "RENLETEC-GESTÃO: Simplificamos o seu trabalho!"

        ' The parts are joined with no separators, so the sentences run together in the email
        ' body.
        ParteQuatro_Mensagem = ParteUm_Assunto & ParteDois_Mensagem & ParteTres_Mensagem

        ' AndAlso skips sending when the address is empty, so an empty address counts as a
        ' failure.
        Dim emailEnviado As Boolean = ParteUm_Destinatario <> "" AndAlso Envio.ENVIAR_UM_EMAIL_SEM_ANEXOS(ParteUm_Destinatario, Assunto, ParteQuatro_Mensagem)

        '### MENSAGEM DE NOTIFICAÇÃO

        If emailEnviado = True Then
            ' The code is kept only after a successful send, so a resend overwrites the expected
            ' code and a failed send leaves the previous one in place.
            rodapeCodigoConfirmacao.Text = CodigoDeConfirmacao200
            MessageBox.Show("Um Côdigo de confirmação foi enviado no seu email!")
        Else
            MessageBox.Show("Falha: o email não foi enviado!")
        End If

    End Sub

    '--> Botao gravar
    Private Sub botaoGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoGravar.Click

        '---> VALIDAR CÓDIGO

        Dim vailidarCodigoDeConfirmacao As String = rodapeCodigoConfirmacao.Text = textoCodigoConfirmacao.Text

        If vailidarCodigoDeConfirmacao = True Then
            MessageBox.Show("O codigo inserido está correcto. Crie uma nova senha...")

            Dim Janela As New FrmCambioDeSenha
            Janela.rodaoeNomeDeUsuario.Text = legendaNomeDeUsuario.Text
            Janela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            ' Marks the change as a recovery for the change form.
            Janela.rodapeEhRecuperacao.Text = "True"

            Janela.ShowDialog()

            ' Runs only after the modal change form has closed.
            Me.Close()

        Else
            MessageBox.Show("Falha: O côdigo de confirmação não está correcto!")
        End If

    End Sub

    '--> Botao cancelar
    Private Sub botaoCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub FrmRecuperarSenha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '### BUSCAR INFORMACAO E ESCREVER UTILIZADOR
        BUSCAR_E_ESCREVER(rodapeNomeDeUsuario.Text)
        ' The lookup must run first, because ENVIAR_EMAIL reads the name and email that
        ' BUSCAR_E_ESCREVER writes to the footer labels.
        ENVIAR_EMAIL()

    End Sub

    Private Sub botaoReenviar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles botaoReenviar.LinkClicked
        ' Each click sends a new code, and only the most recent successfully sent code is
        ' accepted.
        ENVIAR_EMAIL()
    End Sub

End Class
