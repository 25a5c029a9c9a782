''' <summary>
''' Drives the first-time installation screen. Loading the form sets the server path. The
''' manual-install button then creates the server, writes a preference flag and starts a background
''' worker that runs ESVAZIAR_TODA_BD. The worker's completion handler switches the screen to either
''' a success state, which offers to close or restart, or a failure state, which offers a retry or
''' cancel. The buttons are hidden while the worker runs, so only one run can be in progress at a
''' time.
''' </summary>
Public Class FrmInstalacaoPrimeiraVezA

    Private Sub CONCLUIR_TODA_INSTALACAO()
        ' If CRIAR_SERVIDOR returns False, only an error box appears and the controls stay as they
        ' are, so the user can click manual install again.
        Dim servidorCriado As Boolean = Instalacao.CRIAR_SERVIDOR("Vazio", False)
        If servidorCriado Then
            Dim caminho As String = Navegacao.BUSCAR_STRING_DE_CONEXAO


            'DEFINIR QUE ESTAMOS A UM PASSO PARA TERMINAR
            Dim ainda_nao_terminamos_de_instalar As Boolean = True
            ' The flag is written under the path returned by BUSCAR_STRING_DE_CONEXAO, not under a
            ' fixed location.
            Dim definicao_efectuada As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(caminho, "AindaNaoterminamoDeInstalar", ainda_nao_terminamos_de_instalar)


            ' Hiding these buttons prevents a second click from calling RunWorkerAsync while the
            ' worker is busy, which would throw.
            botaoInstalacaoManual.Visible = False
            botaoCancelar.Visible = False
            botaoConcluirAndfechar.Visible = False

            ProgressBar1.Visible = True
            ' Marquee style is used because the worker never reports a percentage.
            ProgressBar1.Style = ProgressBarStyle.Marquee
            ProgressBar1.MarqueeAnimationSpeed = 30    'Velocidade

            Label4.Text = "PREPARANDO A BASE DE DADOS"
            Label4.ForeColor = Color.Black
            ' This call returns at once; RunWorkerCompleted later restores the buttons.
            trabalhadorEscondido.RunWorkerAsync()
        Else
            Dim msg As String = "Falha ao Concluir a Instalação"
            MessageBox.Show(msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub FrmInstalacaoPrimeiraVEZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This runs on Load, so the server path is set before any click can reach CRIAR_SERVIDOR.
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR("System32")
    End Sub

    Private Sub trabalhadorEscondido_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles trabalhadorEscondido.DoWork
        ' This runs off the UI thread, so it touches no controls and passes its result back
        ' through e.Result.
        Dim resultado As Boolean = CBool(ESVAZIAR_TODA_BD())
        e.Result = resultado
    End Sub

    Private Sub trabalhadorEscondido_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles trabalhadorEscondido.RunWorkerCompleted
        ProgressBar1.Style = ProgressBarStyle.Blocks
        ' e.Error is tested first because reading e.Result after an exception would throw.
        Dim resultado As Boolean = e.Error Is Nothing AndAlso CBool(e.Result)
        If resultado Then
            ProgressBar1.Value = 100
            Label4.ForeColor = Color.Green
            Label4.Text = "PROCESSAMENTO CONCLUÍDO!"
            botaoInstalacaoManual.Visible = False
            botaoCancelar.Visible = False
            botaoConcluirAndfechar.Visible = True
            selectorInicarAplicacao.Visible = True
        Else
            ' Failure shows the manual-install and cancel buttons again so the user can retry or
            ' quit.
            ProgressBar1.Value = 0
            Label4.Text = "FALHA NO PROCESSAMENTO!"
            Label4.ForeColor = Color.Red
            ProgressBar1.Visible = False
            botaoInstalacaoManual.Visible = True
            botaoCancelar.Visible = True
            botaoConcluirAndfechar.Visible = False
            selectorInicarAplicacao.Visible = False
        End If
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Dim msg As String = "Tem certeza de que deseja CANCELAR a instalação?"
        Dim userLutou = MessageBox.Show(msg, "Confirmação de cancelamento!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If userLutou = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub botaoInstalacaoManual_Click(sender As Object, e As EventArgs) Handles botaoInstalacaoManual.Click
        CONCLUIR_TODA_INSTALACAO()
    End Sub

    Private Sub botaoConcluirAndfechar_Click(sender As Object, e As EventArgs) Handles botaoConcluirAndfechar.Click
        If selectorInicarAplicacao.Checked Then
            ' The checkbox read here is only visible after a successful run.
            Application.Restart()
        Else
            Application.Exit()
        End If
    End Sub

End Class
