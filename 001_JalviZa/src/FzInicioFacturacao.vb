' Shows the logged-in user's session details and till state on a billing start screen, and offers
' a link to reopen or open a till. The form load and every link click run the same loader, which
' refreshes the session variables and then the labels, so the screen shows the state left by the
' last till action.
Imports Torvalor.JalviZa
Imports Torvalor

Public Class FzInicioFacturacao
    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Dim hoje As Date = Now.Date

        ' Session values are reloaded first, because every label set below reads them.
        CARREGAR_VARIAVEIS_COM_LOGIN2(NOS_ESTAMOS_EM_TESTES, UsernameLogado, CaminhoWindows80)
        legendaDiario.Text = CodigoDiario : legendaCaixageral.Text = CodigocaixaGaeral : legendaCaixaIndividual.Text = CodigocaixaIndividual
        legendaDiario.Text = CodigoDiario

        legendaNomeCompleto.Text = NomeFuncionarioLogado
        legendaUsername.Text = UsernameLogado

        legendaEstado.Text = EstadoDaMinhaCaixaPT
        legendaCategoria.Text = NomeCategoriaUtilizaodr
        LEGENDAnOMEeMPRESA.Text = NomeEmpresa
        legendaEstadoContingencia.Text = BOLEANO_para_PORTUGUES(EstamosEmContingenciaVoluntaria)

        ' UCase makes the match case-insensitive, and any other state, including an empty one,
        ' falls to the final branch, which offers "ABRIR AGORA".
        If UCase(EstadoDaMinhaCaixaPT) = "ABERTO" Then
            legendaEstado.ForeColor = Color.Green
            botaoReabrir.Visible = False
        ElseIf UCase(EstadoDaMinhaCaixaPT) = "FECHADO" Then
            legendaEstado.ForeColor = Color.Red
            botaoReabrir.Visible = True
            botaoReabrir.Text = "REABRIR"

        Else
            legendaEstado.ForeColor = Color.Black
            botaoReabrir.Visible = True
            botaoReabrir.Text = "ABRIR AGORA"
        End If

    End Sub

    Private Sub FzInicioFacturacao_Load(sender As Object, e As EventArgs) Handles Me.Load
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
    End Sub

    Private Sub botaoReabrir_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoReabrir.LinkClicked
        ' An existing individual till goes to the closed-till call; without one, a new shift is
        ' started for today's date.
        If ExisteMinhaCaixaIndividual = True Then
            A_MINHA_CAIXA_JA_FOI_FECHADA(UsernameLogado)
            ' Reloading afterwards brings the labels and link text in line with the changed till
            ' state.
            IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        Else
            ABRIR_NOVO_TURNO_AGORA1(UsernameLogado, Now.Date, False)
            IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        End If
    End Sub
End Class
