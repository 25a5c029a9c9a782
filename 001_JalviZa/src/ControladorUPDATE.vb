' Checks whether the installed ClickOnce version still needs post-update steps and opens
' FrmAfterUpDATE when it does. UP_DATE shows the form once, on the first run of a network-deployed
' install. A_VERSAO_ESTA_EM_DIA reads the connection string from Navegacao and compares the
' installed ClickOnce version with the "JALNEVAN_Versao" preference stored in the database. On a
' mismatch it warns and opens the same form, showing the given path in its footer.
Imports System.Deployment.Application
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.IO 'Para poder Utilizar o Directory .
Imports Bunifu
Imports BunifuAnimatorNS
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports BunifuAnimatorNS.Animation


Module ControladorUPDATE

#Region "UP DATE"

    Public Sub UP_DATE()


        ' ApplicationDeployment.CurrentDeployment throws when the app is not ClickOnce-deployed,
        ' so it is read only inside this guard.
        If (ApplicationDeployment.IsNetworkDeployed) Then
            Dim ad As ApplicationDeployment
            ad = ApplicationDeployment.CurrentDeployment

            ' IsFirstRun is True only on the first launch after an install or update, so the form
            ' does not reappear on later runs.
            If (ad.IsFirstRun) Then
                Dim A As New FrmAfterUpDATE()
                A.ShowDialog()
            End If
        End If

    End Sub


    Public Function A_VERSAO_ESTA_EM_DIA(Caminho50 As String) As Boolean


        Dim VersaoInstalada As String
        Dim VersaoPreferencia As String
        Dim StrConexao As String


        StrConexao = Navegacao.BUSCAR_STRING_DE_CONEXAO()


        VersaoInstalada = Torvalor.Programador.VERSAO_DO_CLICKONCE()
        VersaoPreferencia = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(StrConexao, "JALNEVAN_Versao")
        Dim flagVersao As Boolean


        flagVersao = False

        ' This is a plain string comparison with no version parsing, so any textual difference
        ' counts as out of date.
        If VersaoInstalada = VersaoPreferencia Then
            flagVersao = True
        Else


            Dim Msg As String = ""
            Dim Msg_1 As String = ""
            Msg = "Notamos que existe uma actualização que não foi concluída!"
            Msg_1 = "Queira concluí.la, agora."

            Dim StrMsg1 As String = Msg & vbCrLf & Msg_1
            MessageBox.Show(StrMsg1, "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim F As New FrmAfterUpDATE
            F.rodapeCaminho.Text = Caminho50
            ' The dialog is modal. After it closes, the function still returns False whatever the
            ' form did.
            F.ShowDialog()


        End If

        Return flagVersao


    End Function


#End Region



End Module
