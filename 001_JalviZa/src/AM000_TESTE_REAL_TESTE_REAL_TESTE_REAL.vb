' Main test form. On load it sets the server path, loads a session for the "admin" login, and
' fills an info panel with a license and footer control. It then shows a management menu in the
' central panel. Buttons either replace the central panel's content or open other forms as modal
' dialogs. Most values come from the shared Navegacao members, so those must be loaded before any
' panel is built.
Imports Torvalor.EmpresaGERAL
Imports Torvalor.AGT

Public Class AM000_TESTE_REAL_TESTE_REAL_TESTE_REAL

    ''' <summary>
    ''' Holds "Vazio" until Load replaces it with the connection string.
    ''' </summary>
    Dim St80 As String = "Vazio"


#Region "Secao de rotinas privadas 1_____________________________________"

    ''' <summary>
    ''' Builds the info panel. It looks up the license for module code "VD" using the connection
    ''' string and private key, then copies the Navegacao values and the license's remaining time
    ''' into the control's footer labels.
    ''' </summary>
    Private Sub IR_PARA_INFORMACAO_AGT()

#Region "CALCULAR DIAS RESTANTES PARA EXPIRAR A LICENSA"

        Dim CodigoModulo80 As String = "VD"
        Dim ChavePrivada As String = Navegacao.BUSCAR_CHAVE_PRIVADA_XML_SAFT
        Dim licenca As New LicencaControladorACC
        ' Load calls this method only after it has set the server path and loaded the login
        ' variables, so the connection string is filled by the time this lookup runs.
        licenca = Torvalor.EmpresaGERAL.LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(Navegacao.BUSCAR_STRING_DE_CONEXAO, CodigoModulo80, ChavePrivada)

#End Region

        'FASE O: LIMPARON DE DESIGN

        panelInformacaoAGT.Controls.Clear()

        'FASE A: INSTACIANCAO FAZ NJM OBJECTO CLASSE USER CONTROL SEPARADO.DESIGNER

        Dim menuVendas As New Torvalor.EmpresaGERAL.FrmDistintivoDeFE 'FACTURAÇÃO

        ' DIAS RESTANTES PARA EXPIRAR A LICENSA DO MODULO
        ' DIAS RESTANTE

        menuVendas.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        menuVendas.rodapeLoAGT.Text = Navegacao.CaminhoCompletoLogoAGT80
        menuVendas.rodapeAmbiente.Text = Navegacao.cyvatix.Ambiente80
        menuVendas.rodapeNomeEmpresa.Text = Navegacao.NomeEmpresa
        menuVendas.rodapeTipoFacturacao.Text = Navegacao.cyvatix.TipoFacturacao80

        menuVendas.rodapeCodigoModuloJalnevan.Text = CodigoModulo80
        menuVendas.rodapediasRestantes.Text = licenca.Tempo_Restante

        'FASE D: ADICIONO O ELEMENTO NO LUGAR ONDE O QUER VER

        menuVendas.Dock = DockStyle.Fill


        'FASE E: AFTER ADD DISPLAY

        panelInformacaoAGT.Controls.Add(menuVendas)

    End Sub
    ''' <summary>
    ''' Reloads the session variables, passing the combo's text as the path argument, and shows the
    ''' resulting test flag in a label.
    ''' </summary>
    Private Sub IR_PARA_CARREGAR_DADOS_DE_SESSAO()

#Region "BUSCAR DADOS DO SESSAO"

        Dim data20 As DateTime

        data20 = Now.Date
        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES_REAL_ESTATICO, "admin", comboCaminhoWindows.Text)
        legendaEstamosEmTestes.Text = Navegacao.EstamosEmTeste

#End Region

    End Sub

    ''' <summary>
    ''' The controls are copied into an array before disposing them, because disposing a child also
    ''' removes it from its parent's collection. When the panel holds 0 controls, the array is
    ''' declared with upper bound -1, so it is empty and the loop does nothing.
    ''' </summary>
    Private Sub LIMPAR_SALA_CENTRAL()
        Dim anteriores(panelSalaCentral.Controls.Count - 1) As Control
        panelSalaCentral.Controls.CopyTo(anteriores, 0)
        panelSalaCentral.Controls.Clear()
        For Each anterior As Control In anteriores
            anterior.Dispose()
        Next
    End Sub

    Private Sub IR_PARA_LISTAR_VENDAS()

        ' Cleared and disposed first so each call leaves only one menu in the central panel.
        LIMPAR_SALA_CENTRAL()

        Dim menuVendas As New FzMenuVendas 'FACTURAÇÃO
        menuVendas.rodapeTipoItem.Text = "P"
        menuVendas.Dock = DockStyle.Fill

        panelSalaCentral.Controls.Add(menuVendas)

    End Sub
    ''' <summary>
    ''' Works like IR_PARA_LISTAR_VENDAS, but places the management menu with the tag "T".
    ''' </summary>
    Private Sub IR_PARA_LISTAR_GESTAO_FE()

        LIMPAR_SALA_CENTRAL()

        Dim menuVendasGestao As New FzMenuVendasGestaoFE 'FACTURAÇÃO
        menuVendasGestao.rodapeTipoItem.Text = "T"

        menuVendasGestao.Dock = DockStyle.Fill
        panelSalaCentral.Controls.Add(menuVendasGestao)

    End Sub


#End Region

    ''' <summary>
    ''' The order of calls matters: the server path is set and the login loaded before the
    ''' connection string is read and the panels are built.
    ''' </summary>
    Private Sub AM000_TESTE_REAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim linhaWindows As String = "System32"
        Navegacao.DEFINIR_CAMINHO_DO_SERVIDOR(linhaWindows)
        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES_REAL_ESTATICO, "admin", comboCaminhoWindows.Text)


        Dim user As String = textoUsername.Text
        St80 = Navegacao.BUSCAR_STRING_DE_CONEXAO
        IR_PARA_INFORMACAO_AGT()
        IR_PARA_CARREGAR_DADOS_DE_SESSAO()
        IR_PARA_LISTAR_GESTAO_FE()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks this form until the dialog is closed.
    ''' </summary>
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        Dim menuVendas As New FrmMenuFacturacaoVD
        menuVendas.rodapeTipoDeItem.Text = "P"
        menuVendas.ShowDialog()
    End Sub
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Dim menuVendas As New FrmMenuFacturacaoPS
        menuVendas.rodapeTipoDeItem.Text = "S"
        menuVendas.ShowDialog()
    End Sub
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim menuVendas As New FrmMenuFacturacaoMEGA
        menuVendas.ShowDialog()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        Dim menuVendas As New FrmFacturaPAYLOAD
        menuVendas.ShowDialog()

    End Sub

    ''' <summary>
    ''' Replaces the central panel with the sales menu.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        IR_PARA_LISTAR_VENDAS()
    End Sub

    ''' <summary>
    ''' Brings back the management menu that Load shows first.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        IR_PARA_LISTAR_GESTAO_FE()
    End Sub

    ''' <summary>
    ''' Gives the config form the current connection string and logo path before it opens.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim FRM_CONFIG_AGT As New FrmConfigChavePRODUTOR
        FRM_CONFIG_AGT.rodapeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO
        FRM_CONFIG_AGT.legendaCaminhoDaLogo.Text = Navegacao.CaminhoCompletoLogoAGT80
        FRM_CONFIG_AGT.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim frm12 As New FrmSerieDocsAGT
        frm12.ShowDialog()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim frm12 As New FrmCompararTEXTOS
        frm12.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens a form modally, in the same way as Button3.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim frm12 As New FrmSerieDocsAgtOnline
        frm12.ShowDialog()
    End Sub
End Class
