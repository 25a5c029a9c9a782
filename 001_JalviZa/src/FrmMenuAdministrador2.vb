' A borderless administrator menu that opens other forms modally and checks the server connection.
' Licences open only after ConexaoComMYSQL.TESTAR_CONEXAO returns True; otherwise a warning is
' shown. The other menu items open their dialogs directly. The statistics item hides this form
' while its dialog runs and restores it afterwards. One button updates this computer's stored MAC
' address on a single fixed day and month, and exit asks for confirmation first.
Imports Torvalor
Imports System.Deployment.Application
Imports Bunifu

Public Class FrmMenuAdministrador2
    ' ***************   OS PROCEDIMENTOS E AS FUNÇÕES   ****************

    Private Sub IR_PARA_MINHAS_LICENCAS()
        ' Testing first keeps the licence menu from opening when the server is unreachable. The
        ' user gets a warning instead and stays on this menu.
        Dim TEM_CONEXAO As Boolean = ConexaoComMYSQL.TESTAR_CONEXAO
        If TEM_CONEXAO = True Then
            Dim Menu As New FrmMenuLicenca
            Menu.ShowDialog()
        Else
            Dim Mensagem = "Não é possível conectar com o servidor!" & vbNewLine & "Verifique sua conexão e tente novamente."
            MessageBox.Show(Mensagem, "Validação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub TESTAR_CONEXAO()
        ' This is the same test as the licence path, but the result is only reported: an
        ' information icon on success, a warning icon otherwise.
        Dim CONEXAO_DISPONIVEL As Boolean = ConexaoComMYSQL.TESTAR_CONEXAO()
        If CONEXAO_DISPONIVEL = True Then
            Dim Mensagem As String = "A CONEXÃO COM O SERVIDOR ESTÁ EM DIA!"
            MessageBox.Show(Mensagem, "Validação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim Mensagem = "Não há conexão com a Internte!"
            MessageBox.Show(Mensagem, "Validação", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub TESTAR_CONEXAO_DETALHES()

    End Sub

    ' ***************   OS EVENTOS   ****************

    Private Sub FrmMenuAdministrador2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With the border removed at load, the form has no title bar or close box, so leaving
        ' normally goes through the exit item.
        Me.FormBorderStyle = FormBorderStyle.None
        TESTAR_CONEXAO_DETALHES()
    End Sub

    Private Sub menuEstatistica_Click(sender As Object, e As EventArgs) Handles menuEstatistica.Click
        ' The menu is hidden and taken off the taskbar before the statistics dialog opens, and is
        ' shown again after that dialog closes.
        Dim MENU As New FrmMenuAdministrador
        Me.ShowInTaskbar = False
        Me.Hide()
        MENU.ShowDialog()
        ' ShowDialog blocks until the statistics form closes. If this form was disposed meanwhile,
        ' showing it again would throw, so it is restored only while it is still alive.
        If Not Me.IsDisposed Then
            Me.ShowInTaskbar = True
            Me.Show()
        End If
    End Sub

    Private Sub menuLicencas_Click(sender As Object, e As EventArgs) Handles menuLicencas.Click
        IR_PARA_MINHAS_LICENCAS()
    End Sub

    Private Sub menuUtilizadores_Click(sender As Object, e As EventArgs) Handles menuUtilizadores.Click
        Dim Menu As New FrmMenuUtilizadores
        ' The dialog is modal, so this menu stays open but cannot be used until the users dialog
        ' closes.
        Menu.ShowDialog()
    End Sub

    Private Sub menuSair_Click(sender As Object, e As EventArgs) Handles menuSair.Click
        Dim Mensagem = "Tem certeza de que deseja Sair do aplicativo?" & vbNewLine & "Confirmação de saída"
        Dim resposta = MessageBox.Show(Mensagem, "Renletec Gestão/Cancelando uma venda!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Any answer other than Yes leaves the application running.
        If resposta = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub menuDocumentos_Click(sender As Object, e As EventArgs) Handles menuDocumentos.Click
        Dim Menu As New FrmMenuDocumentos
        Menu.ShowDialog()
    End Sub

    Private Sub botaoTesteConexao_Click(sender As Object, e As EventArgs) Handles botaoTesteConexao.Click
        TESTAR_CONEXAO()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Only the day and month of the current clock are compared. On any other day the update is
        ' skipped and an error message is shown.
        If Now.Day = 21 And Now.Month = 11 Then

            '*****************************************************************************************************************
            '****  ESTA PARTE PODE SER COMENTADA DOPOIS DE RESOLVIDO O PROBLEMA DO MAC                                    ****
            Dim MACADERESS_DESTE_PC = Torvalor.Computador.BUSCAR_ENDERECO_MAC_ETHERNET_DESTE_COMPUTADOR
            ' The connection string comes from Navegacao, and the Ethernet MAC address of this
            ' computer comes from Torvalor. Both go to ACTUALIZAR_ENDERECO_MAC, whose Boolean
            ' result picks which message appears.
            Dim CADEIA_DE_CONEXAO = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            Dim MAC_ALTERADO = LicencaDoAplicativo.ACTUALIZAR_ENDERECO_MAC(CADEIA_DE_CONEXAO, MACADERESS_DESTE_PC)
            If MAC_ALTERADO = True Then
                Dim AVISO As String = "O ENDEREÇO MAC FOI ACTUALIZADO"
                Dim COMPLEMENTO As String = "".ToString
                Dim MSG As String = AVISO & vbNewLine & vbNewLine & COMPLEMENTO
                MessageBox.Show(MSG, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Falha ao Actualizar endereço MAC", "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            '****  ESTA PARTE PODE SER COMENTADA DOPOIS DE RESOLVIDO O PROBLEMA DO MAC                                    ****
            '*****************************************************************************************************************

        Else
            MessageBox.Show("ESTÁ FUNÇÃO É APENA PARA USO NO DIA 21 DE NOVEMBRO DE 2025", "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub botaoFacturacao_Click(sender As Object, e As EventArgs) Handles botaoFacturacao.Click
        ' The facturation menu is also modal, so control returns here only after it closes.
        Dim MENU As New FrmMenuFacturacaoVD
        MENU.ShowDialog()

    End Sub
End Class
