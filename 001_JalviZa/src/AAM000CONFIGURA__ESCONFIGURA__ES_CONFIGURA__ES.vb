' A WinForms settings screen that ties together session data, the AGT invoicing badge and several
' billing and company forms. On Load it sets a default server path, loads the session through
' Navegacao, keeps the connection string and fills its panels. panelSalaCentral holds one embedded
' child form at a time, and buttons swap that form. The other buttons open modal billing or
' company dialogs.
Imports Bunifu
Imports Torvalor.UniversalForms
Imports Torvalor.EmpresaGERAL
Imports Torvalor.Produto.ACCESS

Public Class AAM000CONFIGURAÇÕESCONFIGURAÇÕES_CONFIGURAÇÕES

    ''' <summary>
    ''' Holds the connection string read from Navegacao during Load and stays "Vazio" until then.
    ''' </summary>
    Private St80 As String = "Vazio"


    ''' <summary>
    ''' Replaces the contents of panelSalaCentral with a new invoice-definitions form that fills the
    ''' panel. Both Load and Button11 use it.
    ''' </summary>
    Private Sub IR_PARA_DEFINICOES_DE_FACTURAS()


        ' Walks backwards because disposing a child removes it from the collection, so a forward
        ' index would skip every other control. Clear then empties whatever is left.
        For i As Integer = panelSalaCentral.Controls.Count - 1 To 0 Step -1
            panelSalaCentral.Controls(i).Dispose()
        Next
        panelSalaCentral.Controls.Clear()

        Dim mFrm As New FzDefinicoesDefacturas
        mFrm.Dock = Windows.Forms.DockStyle.Fill

        Me.panelSalaCentral.Controls.Add(mFrm)


    End Sub

    ''' <summary>
    ''' Swaps the central panel to the sales menu. It only clears the panel before adding the new
    ''' child and does not dispose the old children.
    ''' </summary>
    Private Sub IR_PARA_LISTAR_VENDAS()


        panelSalaCentral.Controls.Clear()

        Dim Frm As New FzMenuVendas
        ' "P" is written to the child's footer before it is shown. Button29 gives the VD menu the
        ' same letter, while Button33 uses "S".
        Frm.rodapeTipoItem.Text = "P"
        Frm.Dock = Windows.Forms.DockStyle.Fill

        Me.panelSalaCentral.Controls.Add(Frm)


    End Sub


    ''' <summary>
    ''' Rebuilds panelInformacaoAGT with a badge form and passes it the connection string, the AGT
    ''' logo path, the environment and the invoicing type as footer text.
    ''' </summary>
    Private Sub IR_PARA_INFORMACAO_AGT()

        panelInformacaoAGT.Controls.Clear()

        Dim Frm As New Torvalor.EmpresaGERAL.FrmDistintivoDeFE
        Frm.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO

        Frm.rodapeLoAGT.Text = Navegacao.CaminhoCompletoLogoAGT80
        Frm.rodapeAmbiente.Text = Navegacao.cyvatix.Ambiente80
        Frm.rodapeTipoFacturacao.Text = Navegacao.cyvatix.TipoFacturacao80
        Frm.Dock = Windows.Forms.DockStyle.Fill

        Me.panelInformacaoAGT.Controls.Add(Frm)

    End Sub



    ''' <summary>
    ''' Loads the session variables again for user "admin" and the chosen Windows path. It then
    ''' copies the journal and cash-box codes, the username and both cash-box states into the form's
    ''' fields.
    ''' </summary>
    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()

        'garante que a data do estado das caixas acompanha a data da maquina
        Dim agora As Date = Now.Date


        'CARREGAR AS VARIAVEIS DOS LOCALS

        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES, "admin", comboCaminhoWindows.Text)


        textoCodigoDiario.Text = Navegacao.CodigoDiario
        textoCodigoCaixaGeral.Text = Navegacao.CodigocaixaGaeral
        CodigoCaixaIndividual.Text = Navegacao.CodigocaixaIndividual
        legendaUsername.Text = Navegacao.UsernameLogado

        'ESTADO DA CAIXA SELECIONADA.
        textoEstadoCaixaIndividual.Text = Navegacao.EstadoDaCaixaEN  'estado da caixa individual da caixinha do dia

        'Estado da minha Caixinha de Hoje
        textoEstadoPT.Text = Navegacao.EstadoDaMinhaCaixaPT


    End Sub


    Private Sub AAM000CONFIGURAÇÕESCONFIGURAÇÕES_CONFIGURAÇÕES_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        'Garante que o sistema nunca fica sem caminho windows
        Dim texoX As String = "System32"
        ' The fixed "System32" value means the server path is never left empty when the form
        ' opens.
        Dim txtZ As String = texoX

        textoCaminhoServidorPadrao.Text = txtZ

        ' The server path is set before the session load below, so that load runs with it already
        ' in place.
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR(txtZ)


        'CARREGAR AS VARIAVEIS DOS LOCALS

        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES, "admin", comboCaminhoWindows.Text)

        Dim AD As String = textoUsername.Text

        ' Read after the session load so that it holds the connection string that load produced.
        St80 = Navegacao.BUSCAR_STRING_DE_CONEXAO


        'CARREGA FORMULÁRIO DE INFORMAÇÃO DA AGT
        IR_PARA_INFORMACAO_AGT()
        'FIZ A AMOSTRA DOS DADOS INICIAIS.
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        'CARREGA AS DEFINIÇÕES DE FACTURAS POR DEFEITO
        IR_PARA_DEFINICOES_DE_FACTURAS()

    End Sub




    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click


        IR_PARA_DEFINICOES_DE_FACTURAS()

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click

        ' Each billing menu blocks in ShowDialog until the user closes it and is disposed
        ' afterwards.
        Dim Frm As New FrmMenuFacturacaoVD
        Frm.rodapeTipoDeItem.Text = "P"
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click

        Dim Frm As New FrmMenuFacturacaoPS
        Frm.rodapeTipoDeItem.Text = "S"
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click


        Dim Frm As New FrmMenuFacturacaoMEGA
        Frm.ShowDialog()
        Frm.Dispose()

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click

        IR_PARA_LISTAR_VENDAS()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click


        '1 - verificar se já tem a configuração da empresa ANTES de 1ª vez 
        ModuloESTADO.CONTROLAR_CONFIGURACAO_DA_EMPRESA()


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        'EDITAR EMPRESA SIMPLIFICADO
        Dim Frm As New F00EmpresaSimplifica
        ' Opens the simplified company editor as a modal dialog.
        Frm.ShowDialog()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        'EDITAR A LOGO TIPO
        Dim Frm As New F00EmpresaLogoTipoSimplifica


        Frm.ShowDialog()

    End Sub


    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Opens the bank accounts form as a modal dialog.
        Dim Frm As New FrmContaBancarias
        Frm.ShowDialog()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Opens the full company form as a modal dialog.
        Dim Frm As New F00Empresa1
        Frm.ShowDialog()
    End Sub
End Class
