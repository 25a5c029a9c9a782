' Shows the initial, received and final amounts of the cash register whose code Navegacao holds,
' and lets the user close that register. On load the labels are filled from a MinhaCaixaDinamica
' built for that code. The close button ends the register and updates its balance, opens
' FrmAdocVendasDoCAIXA modally, and may then exit the application.
Imports Torvalor.Produto.ACCESS
Imports WeltaFen

Public Class FrmFechoDeTURNO
    Private Sub BUSCAR_E_ESCREVER_MINHA_CAIXA()
        Dim codigo As String = Navegacao.CodigocaixaIndividual

        Dim MinhacaixaDinamica As New MinhaCaixaDinamica(codigo)

        ' Each amount is read from the object built above and written straight to its label, so
        ' the form shows a snapshot taken when it loads.
        legendaValorInicial.Text = MinhacaixaDinamica.ValorInicialNaCaixa
        legendaCaixa.Text = MinhacaixaDinamica.ValorRecebidoNaCaixa
        legendaBanco.Text = MinhacaixaDinamica.ValorRecebidoNoBanco
        legendaCliente.Text = MinhacaixaDinamica.ValorRecebidoNoCliente
        legendaTotal.Text = MinhacaixaDinamica.ValorRecebidoTotal
        legendaValorFinalCaixa.Text = MinhacaixaDinamica.ValorFinal
    End Sub

    Private Sub FrmFechoDeTURNO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_E_ESCREVER_MINHA_CAIXA()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub botaoLancarPS_Click(sender As Object, e As EventArgs) Handles botaoLancarPS.Click


        '1. Buscar codigo da minha caixa
        Dim codigo As String = Navegacao.CodigocaixaIndividual
        ''2. Depois de encerrar a caixa automaticamente irá exigir a confirmação da impressão
        CaixaIndividualNovo.ENCERRAR_CAIXA_E_ACTUALIZAR_SALDO(codigo)
        'Open the form
        Dim newForms As New FrmAdocVendasDoCAIXA

        newForms.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        newForms.rodapeUsername.Text = Navegacao.UsernameLogado
        newForms.rodapeUsernamePesquisa.Text = Navegacao.UsernameLogado
        newForms.rodapeCaminhoLogo.Text = Navegacao.CaminhoCompletoDoLogotipo80

        ' ShowDialog blocks until the report form closes, so disposal and the optional exit happen
        ' only afterwards.
        newForms.ShowDialog() ' modal
        newForms.Dispose()
        ''Fechar o app
        If Me.selectorFecharApp.Checked = True Then
            System.Windows.Forms.Application.Exit()
        End If
    End Sub
End Class
