<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrtContaCorrenteCliente
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrtContaCorrenteCliente))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminho = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNomeCompletoUtilizador = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaInformacao = New System.Windows.Forms.Label()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RODAPE = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeModelo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapecaminhoLogo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.contentorZonaDATAS = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.comboTipoDocumento = New System.Windows.Forms.ComboBox()
        Me.textoDataFim = New System.Windows.Forms.DateTimePicker()
        Me.legendaTipoDocumento = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoDataInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.contentorZonaCOMANDOS = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BunifuThinButton21 = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoVisualizar = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoImprimir = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoRevisarMovimentos = New System.Windows.Forms.ToolStripMenuItem()
        Me.VotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecarregarORelatórioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.contentorZonaCONFIGURACOES = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.selectorEsconderNaoAlterados = New System.Windows.Forms.CheckBox()
        Me.selectorMundoColorido = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.RODAPE.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.contentorZonaDATAS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.contentorZonaCOMANDOS.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.contentorZonaCONFIGURACOES.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1318, 728)
        Me.Panel1.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1318, 728)
        Me.Panel3.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.StatusStrip1)
        Me.Panel4.Controls.Add(Me.legendaInformacao)
        Me.Panel4.Controls.Add(Me.ReportViewer1)
        Me.Panel4.Controls.Add(Me.RODAPE)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(180, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1138, 728)
        Me.Panel4.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.rodapeCaminho, Me.ToolStripStatusLabel5, Me.rodapeUsername, Me.ToolStripStatusLabel4, Me.rodapeNomeCompletoUtilizador})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 684)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1138, 22)
        Me.StatusStrip1.TabIndex = 116
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel6.Text = "Caminho: "
        '
        'rodapeCaminho
        '
        Me.rodapeCaminho.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCaminho.ForeColor = System.Drawing.Color.Red
        Me.rodapeCaminho.Name = "rodapeCaminho"
        Me.rodapeCaminho.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCaminho.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel5.Text = "Username: "
        '
        'rodapeUsername
        '
        Me.rodapeUsername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeUsername.ForeColor = System.Drawing.Color.Red
        Me.rodapeUsername.Name = "rodapeUsername"
        Me.rodapeUsername.Size = New System.Drawing.Size(36, 17)
        Me.rodapeUsername.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(116, 17)
        Me.ToolStripStatusLabel4.Text = "Nome do Utilizador: "
        '
        'rodapeNomeCompletoUtilizador
        '
        Me.rodapeNomeCompletoUtilizador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNomeCompletoUtilizador.ForeColor = System.Drawing.Color.Red
        Me.rodapeNomeCompletoUtilizador.Name = "rodapeNomeCompletoUtilizador"
        Me.rodapeNomeCompletoUtilizador.Size = New System.Drawing.Size(36, 17)
        Me.rodapeNomeCompletoUtilizador.Text = "Vazio"
        '
        'legendaInformacao
        '
        Me.legendaInformacao.BackColor = System.Drawing.Color.White
        Me.legendaInformacao.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaInformacao.ForeColor = System.Drawing.Color.Red
        Me.legendaInformacao.Location = New System.Drawing.Point(24, 133)
        Me.legendaInformacao.Name = "legendaInformacao"
        Me.legendaInformacao.Size = New System.Drawing.Size(510, 94)
        Me.legendaInformacao.TabIndex = 6
        Me.legendaInformacao.Text = "NÃO EXISTEM DOCUMENTOS PARA MOSTRAR"
        Me.legendaInformacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.legendaInformacao.Visible = False
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.DocumentMapWidth = 28
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "TorvalorStockManager.RelatorioVendasMODELO1.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.ServerReport.BearerToken = Nothing
        Me.ReportViewer1.ShowBackButton = False
        Me.ReportViewer1.ShowFindControls = False
        Me.ReportViewer1.ShowParameterPrompts = False
        Me.ReportViewer1.ShowProgress = False
        Me.ReportViewer1.ShowPromptAreaButton = False
        Me.ReportViewer1.ShowRefreshButton = False
        Me.ReportViewer1.ShowStopButton = False
        Me.ReportViewer1.Size = New System.Drawing.Size(1138, 728)
        Me.ReportViewer1.TabIndex = 0
        '
        'RODAPE
        '
        Me.RODAPE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel2, Me.rodapeModelo, Me.ToolStripStatusLabel8, Me.rodapecaminhoLogo, Me.ToolStripStatusLabel3, Me.rodapeTipoDocumento})
        Me.RODAPE.Location = New System.Drawing.Point(0, 706)
        Me.RODAPE.Name = "RODAPE"
        Me.RODAPE.Size = New System.Drawing.Size(1138, 22)
        Me.RODAPE.TabIndex = 3
        Me.RODAPE.Text = "StatusStrip1"
        Me.RODAPE.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel1.Text = "Cliente: "
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel2.Text = "Mdelo: "
        '
        'rodapeModelo
        '
        Me.rodapeModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeModelo.ForeColor = System.Drawing.Color.Blue
        Me.rodapeModelo.Name = "rodapeModelo"
        Me.rodapeModelo.Size = New System.Drawing.Size(36, 17)
        Me.rodapeModelo.Text = "Vazio"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(40, 17)
        Me.ToolStripStatusLabel8.Text = "Logo: "
        '
        'rodapecaminhoLogo
        '
        Me.rodapecaminhoLogo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapecaminhoLogo.ForeColor = System.Drawing.Color.Red
        Me.rodapecaminhoLogo.Name = "rodapecaminhoLogo"
        Me.rodapecaminhoLogo.Size = New System.Drawing.Size(36, 17)
        Me.rodapecaminhoLogo.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(102, 17)
        Me.ToolStripStatusLabel3.Text = "Tipo Documento: "
        '
        'rodapeTipoDocumento
        '
        Me.rodapeTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoDocumento.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoDocumento.Name = "rodapeTipoDocumento"
        Me.rodapeTipoDocumento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoDocumento.Text = "Vazio"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.contentorZonaDATAS)
        Me.Panel2.Controls.Add(Me.contentorZonaCOMANDOS)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.contentorZonaCONFIGURACOES)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(180, 728)
        Me.Panel2.TabIndex = 1
        '
        'contentorZonaDATAS
        '
        Me.contentorZonaDATAS.Controls.Add(Me.GroupBox1)
        Me.contentorZonaDATAS.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorZonaDATAS.Location = New System.Drawing.Point(0, 247)
        Me.contentorZonaDATAS.Name = "contentorZonaDATAS"
        Me.contentorZonaDATAS.Size = New System.Drawing.Size(180, 208)
        Me.contentorZonaDATAS.TabIndex = 198
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.comboTipoDocumento)
        Me.GroupBox1.Controls.Add(Me.textoDataFim)
        Me.GroupBox1.Controls.Add(Me.legendaTipoDocumento)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.textoDataInicio)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 208)
        Me.GroupBox1.TabIndex = 192
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Periíodo do extrato"
        '
        'comboTipoDocumento
        '
        Me.comboTipoDocumento.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTipoDocumento.FormattingEnabled = True
        Me.comboTipoDocumento.Items.AddRange(New Object() {"Ficha do Cliente", "Dívida do Cliente", "Extrato de Cliente (1)", "Extrato de Cliente (2)", "Relacionamento (1)"})
        Me.comboTipoDocumento.Location = New System.Drawing.Point(10, 162)
        Me.comboTipoDocumento.Name = "comboTipoDocumento"
        Me.comboTipoDocumento.Size = New System.Drawing.Size(155, 24)
        Me.comboTipoDocumento.TabIndex = 192
        Me.comboTipoDocumento.Visible = False
        '
        'textoDataFim
        '
        Me.textoDataFim.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataFim.Location = New System.Drawing.Point(6, 95)
        Me.textoDataFim.Name = "textoDataFim"
        Me.textoDataFim.Size = New System.Drawing.Size(161, 23)
        Me.textoDataFim.TabIndex = 187
        '
        'legendaTipoDocumento
        '
        Me.legendaTipoDocumento.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTipoDocumento.Location = New System.Drawing.Point(9, 136)
        Me.legendaTipoDocumento.Name = "legendaTipoDocumento"
        Me.legendaTipoDocumento.Size = New System.Drawing.Size(158, 23)
        Me.legendaTipoDocumento.TabIndex = 193
        Me.legendaTipoDocumento.Text = "TIPO DE DOCUMENTO"
        Me.legendaTipoDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.legendaTipoDocumento.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 20)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "Data fim:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoDataInicio
        '
        Me.textoDataInicio.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataInicio.Location = New System.Drawing.Point(6, 41)
        Me.textoDataInicio.Name = "textoDataInicio"
        Me.textoDataInicio.Size = New System.Drawing.Size(161, 23)
        Me.textoDataInicio.TabIndex = 186
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 20)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "Data Início:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorZonaCOMANDOS
        '
        Me.contentorZonaCOMANDOS.Controls.Add(Me.GroupBox2)
        Me.contentorZonaCOMANDOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorZonaCOMANDOS.Location = New System.Drawing.Point(0, 59)
        Me.contentorZonaCOMANDOS.Name = "contentorZonaCOMANDOS"
        Me.contentorZonaCOMANDOS.Size = New System.Drawing.Size(180, 188)
        Me.contentorZonaCOMANDOS.TabIndex = 197
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BunifuThinButton21)
        Me.GroupBox2.Controls.Add(Me.botaoVisualizar)
        Me.GroupBox2.Controls.Add(Me.botaoImprimir)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 188)
        Me.GroupBox2.TabIndex = 192
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comandos"
        '
        'BunifuThinButton21
        '
        Me.BunifuThinButton21.ActiveBorderThickness = 1
        Me.BunifuThinButton21.ActiveCornerRadius = 20
        Me.BunifuThinButton21.ActiveFillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuThinButton21.ActiveForecolor = System.Drawing.Color.White
        Me.BunifuThinButton21.ActiveLineColor = System.Drawing.Color.Red
        Me.BunifuThinButton21.BackColor = System.Drawing.Color.White
        Me.BunifuThinButton21.BackgroundImage = CType(resources.GetObject("BunifuThinButton21.BackgroundImage"), System.Drawing.Image)
        Me.BunifuThinButton21.ButtonText = "Fechar"
        Me.BunifuThinButton21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuThinButton21.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuThinButton21.ForeColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.IdleBorderThickness = 1
        Me.BunifuThinButton21.IdleCornerRadius = 20
        Me.BunifuThinButton21.IdleFillColor = System.Drawing.Color.White
        Me.BunifuThinButton21.IdleForecolor = System.Drawing.Color.Red
        Me.BunifuThinButton21.IdleLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuThinButton21.Location = New System.Drawing.Point(9, 21)
        Me.BunifuThinButton21.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BunifuThinButton21.Name = "BunifuThinButton21"
        Me.BunifuThinButton21.Size = New System.Drawing.Size(156, 41)
        Me.BunifuThinButton21.TabIndex = 183
        Me.BunifuThinButton21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoVisualizar
        '
        Me.botaoVisualizar.ActiveBorderThickness = 1
        Me.botaoVisualizar.ActiveCornerRadius = 20
        Me.botaoVisualizar.ActiveFillColor = System.Drawing.Color.Green
        Me.botaoVisualizar.ActiveForecolor = System.Drawing.Color.White
        Me.botaoVisualizar.ActiveLineColor = System.Drawing.Color.Green
        Me.botaoVisualizar.BackColor = System.Drawing.Color.White
        Me.botaoVisualizar.BackgroundImage = CType(resources.GetObject("botaoVisualizar.BackgroundImage"), System.Drawing.Image)
        Me.botaoVisualizar.ButtonText = "Recarregar"
        Me.botaoVisualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVisualizar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVisualizar.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoVisualizar.IdleBorderThickness = 1
        Me.botaoVisualizar.IdleCornerRadius = 20
        Me.botaoVisualizar.IdleFillColor = System.Drawing.Color.White
        Me.botaoVisualizar.IdleForecolor = System.Drawing.Color.Green
        Me.botaoVisualizar.IdleLineColor = System.Drawing.Color.Green
        Me.botaoVisualizar.Location = New System.Drawing.Point(8, 70)
        Me.botaoVisualizar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.botaoVisualizar.Name = "botaoVisualizar"
        Me.botaoVisualizar.Size = New System.Drawing.Size(157, 41)
        Me.botaoVisualizar.TabIndex = 182
        Me.botaoVisualizar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoImprimir
        '
        Me.botaoImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoImprimir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoImprimir.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoImprimir.Image = CType(resources.GetObject("botaoImprimir.Image"), System.Drawing.Image)
        Me.botaoImprimir.Location = New System.Drawing.Point(9, 118)
        Me.botaoImprimir.Name = "botaoImprimir"
        Me.botaoImprimir.Size = New System.Drawing.Size(156, 34)
        Me.botaoImprimir.TabIndex = 184
        Me.botaoImprimir.Text = "Imprimir"
        Me.botaoImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoImprimir.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.MenuStrip1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(180, 59)
        Me.Panel6.TabIndex = 196
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Silver
        Me.MenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpçõesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(180, 32)
        Me.MenuStrip1.TabIndex = 196
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpçõesToolStripMenuItem
        '
        Me.OpçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoRevisarMovimentos, Me.VotalToolStripMenuItem, Me.RecarregarORelatórioToolStripMenuItem})
        Me.OpçõesToolStripMenuItem.Image = CType(resources.GetObject("OpçõesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpçõesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpçõesToolStripMenuItem.Name = "OpçõesToolStripMenuItem"
        Me.OpçõesToolStripMenuItem.Size = New System.Drawing.Size(98, 28)
        Me.OpçõesToolStripMenuItem.Text = "Opções"
        '
        'botaoRevisarMovimentos
        '
        Me.botaoRevisarMovimentos.Image = CType(resources.GetObject("botaoRevisarMovimentos.Image"), System.Drawing.Image)
        Me.botaoRevisarMovimentos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoRevisarMovimentos.Name = "botaoRevisarMovimentos"
        Me.botaoRevisarMovimentos.Size = New System.Drawing.Size(329, 30)
        Me.botaoRevisarMovimentos.Text = "Revisar Movimentos deste Cliente"
        '
        'VotalToolStripMenuItem
        '
        Me.VotalToolStripMenuItem.Image = CType(resources.GetObject("VotalToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VotalToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VotalToolStripMenuItem.Name = "VotalToolStripMenuItem"
        Me.VotalToolStripMenuItem.Size = New System.Drawing.Size(329, 30)
        Me.VotalToolStripMenuItem.Text = "Voltar"
        '
        'RecarregarORelatórioToolStripMenuItem
        '
        Me.RecarregarORelatórioToolStripMenuItem.Image = CType(resources.GetObject("RecarregarORelatórioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecarregarORelatórioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RecarregarORelatórioToolStripMenuItem.Name = "RecarregarORelatórioToolStripMenuItem"
        Me.RecarregarORelatórioToolStripMenuItem.Size = New System.Drawing.Size(329, 30)
        Me.RecarregarORelatórioToolStripMenuItem.Text = "Recarregar o relatório"
        '
        'contentorZonaCONFIGURACOES
        '
        Me.contentorZonaCONFIGURACOES.Controls.Add(Me.GroupBox3)
        Me.contentorZonaCONFIGURACOES.Location = New System.Drawing.Point(0, 621)
        Me.contentorZonaCONFIGURACOES.Name = "contentorZonaCONFIGURACOES"
        Me.contentorZonaCONFIGURACOES.Size = New System.Drawing.Size(180, 107)
        Me.contentorZonaCONFIGURACOES.TabIndex = 73
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.selectorEsconderNaoAlterados)
        Me.GroupBox3.Controls.Add(Me.selectorMundoColorido)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(180, 76)
        Me.GroupBox3.TabIndex = 196
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Configurações"
        '
        'selectorEsconderNaoAlterados
        '
        Me.selectorEsconderNaoAlterados.AutoSize = True
        Me.selectorEsconderNaoAlterados.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorEsconderNaoAlterados.Location = New System.Drawing.Point(12, 20)
        Me.selectorEsconderNaoAlterados.Name = "selectorEsconderNaoAlterados"
        Me.selectorEsconderNaoAlterados.Size = New System.Drawing.Size(100, 20)
        Me.selectorEsconderNaoAlterados.TabIndex = 72
        Me.selectorEsconderNaoAlterados.Text = "Não ver tudo"
        Me.selectorEsconderNaoAlterados.UseVisualStyleBackColor = True
        '
        'selectorMundoColorido
        '
        Me.selectorMundoColorido.AutoSize = True
        Me.selectorMundoColorido.Checked = True
        Me.selectorMundoColorido.CheckState = System.Windows.Forms.CheckState.Checked
        Me.selectorMundoColorido.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorMundoColorido.Location = New System.Drawing.Point(11, 46)
        Me.selectorMundoColorido.Name = "selectorMundoColorido"
        Me.selectorMundoColorido.Size = New System.Drawing.Size(102, 20)
        Me.selectorMundoColorido.TabIndex = 195
        Me.selectorMundoColorido.Text = "Mundo colorido"
        Me.selectorMundoColorido.UseVisualStyleBackColor = True
        '
        'FrtContaCorrenteCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1318, 728)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrtContaCorrenteCliente"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Previsualizando Movimentos do Cliente"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.RODAPE.ResumeLayout(False)
        Me.RODAPE.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.contentorZonaDATAS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.contentorZonaCOMANDOS.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.contentorZonaCONFIGURACOES.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapeCaminho As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeUsername As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Public WithEvents rodapeNomeCompletoUtilizador As ToolStripStatusLabel
    Friend WithEvents legendaInformacao As Label
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RODAPE As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Public WithEvents rodapecaminhoLogo As ToolStripStatusLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents legendaTipoDocumento As Label
    Friend WithEvents comboTipoDocumento As ComboBox
    Friend WithEvents botaoImprimir As Button
    Friend WithEvents BunifuThinButton21 As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents botaoVisualizar As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents contentorZonaCONFIGURACOES As Panel
    Friend WithEvents selectorEsconderNaoAlterados As CheckBox
    Public WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    Public WithEvents rodapeModelo As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeTipoDocumento As ToolStripStatusLabel
    Friend WithEvents selectorMundoColorido As CheckBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents OpçõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoRevisarMovimentos As ToolStripMenuItem
    Friend WithEvents VotalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecarregarORelatórioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents contentorZonaDATAS As Panel
    Friend WithEvents contentorZonaCOMANDOS As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents textoDataFim As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents textoDataInicio As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox3 As GroupBox
End Class
