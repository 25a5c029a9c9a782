<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm02Categoria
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm02Categoria))
        Me.contentorTopo = New System.Windows.Forms.Panel()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.contentorCentro = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.textoIdadeMaxima = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.textoIdadeMinima = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rodapeValidacaoDeCampos = New System.Windows.Forms.Label()
        Me.BunifuThinButton21 = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoSalvar = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BunifuSeparator1 = New Bunifu.Framework.UI.BunifuSeparator()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.textoTaxaHoraExtra = New System.Windows.Forms.NumericUpDown()
        Me.textoHorasPorDia = New System.Windows.Forms.NumericUpDown()
        Me.TextoDiasPorMes = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoS4 = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.textoS3 = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.textoS2 = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.textoS1 = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.textoTempoExperienciaMin = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.textoDesignacao = New Bunifu.Framework.UI.BunifuMaterialTextbox()
        Me.comboTempoDoSalario = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.textoObservacao = New System.Windows.Forms.RichTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCategoriaFuncionario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsarEscalao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEstamosEmTeste = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaUsoDeEscalao = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.legendaSalarioMesE4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.legendaSalarioHoraE1 = New System.Windows.Forms.Label()
        Me.legendaSalarioDiaE1 = New System.Windows.Forms.Label()
        Me.legendaSalarioMesE1 = New System.Windows.Forms.Label()
        Me.legendaSalarioHoraE2 = New System.Windows.Forms.Label()
        Me.legendaSalarioDiaE2 = New System.Windows.Forms.Label()
        Me.legendaSalarioDiaE4 = New System.Windows.Forms.Label()
        Me.legendaSalarioMesE2 = New System.Windows.Forms.Label()
        Me.legendaSalarioHoraE4 = New System.Windows.Forms.Label()
        Me.legendaSalarioHoraE3 = New System.Windows.Forms.Label()
        Me.legendaSalarioMesE3 = New System.Windows.Forms.Label()
        Me.legendaSalarioDiaE3 = New System.Windows.Forms.Label()
        Me.contentorCentro.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.textoTaxaHoraExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textoHorasPorDia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextoDiasPorMes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.SuspendLayout()
        '
        'contentorTopo
        '
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(1014, 14)
        Me.contentorTopo.TabIndex = 0
        Me.contentorTopo.Visible = False
        '
        'contentorRodape
        '
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 442)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(1014, 10)
        Me.contentorRodape.TabIndex = 1
        '
        'contentorCentro
        '
        Me.contentorCentro.BackColor = System.Drawing.Color.White
        Me.contentorCentro.Controls.Add(Me.Label24)
        Me.contentorCentro.Controls.Add(Me.Label25)
        Me.contentorCentro.Controls.Add(Me.textoIdadeMaxima)
        Me.contentorCentro.Controls.Add(Me.Label6)
        Me.contentorCentro.Controls.Add(Me.Label23)
        Me.contentorCentro.Controls.Add(Me.textoIdadeMinima)
        Me.contentorCentro.Controls.Add(Me.GroupBox3)
        Me.contentorCentro.Controls.Add(Me.GroupBox2)
        Me.contentorCentro.Controls.Add(Me.GroupBox1)
        Me.contentorCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCentro.Location = New System.Drawing.Point(0, 14)
        Me.contentorCentro.Name = "contentorCentro"
        Me.contentorCentro.Size = New System.Drawing.Size(1014, 428)
        Me.contentorCentro.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label24.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(208, 367)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 26)
        Me.Label24.TabIndex = 115
        Me.Label24.Text = "anos"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label25.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(145, 337)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 26)
        Me.Label25.TabIndex = 114
        Me.Label25.Text = "Idade Máxima:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoIdadeMaxima
        '
        Me.textoIdadeMaxima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoIdadeMaxima.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoIdadeMaxima.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoIdadeMaxima.HintForeColor = System.Drawing.Color.Empty
        Me.textoIdadeMaxima.HintText = ""
        Me.textoIdadeMaxima.isPassword = False
        Me.textoIdadeMaxima.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoIdadeMaxima.LineIdleColor = System.Drawing.Color.Gray
        Me.textoIdadeMaxima.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoIdadeMaxima.LineThickness = 1
        Me.textoIdadeMaxima.Location = New System.Drawing.Point(148, 366)
        Me.textoIdadeMaxima.Margin = New System.Windows.Forms.Padding(4)
        Me.textoIdadeMaxima.Name = "textoIdadeMaxima"
        Me.textoIdadeMaxima.Size = New System.Drawing.Size(53, 26)
        Me.textoIdadeMaxima.TabIndex = 113
        Me.textoIdadeMaxima.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(362, 367)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 26)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "anos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label23.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(299, 337)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 26)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "Idade mínima:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoIdadeMinima
        '
        Me.textoIdadeMinima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoIdadeMinima.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoIdadeMinima.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoIdadeMinima.HintForeColor = System.Drawing.Color.Empty
        Me.textoIdadeMinima.HintText = ""
        Me.textoIdadeMinima.isPassword = False
        Me.textoIdadeMinima.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoIdadeMinima.LineIdleColor = System.Drawing.Color.Gray
        Me.textoIdadeMinima.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoIdadeMinima.LineThickness = 1
        Me.textoIdadeMinima.Location = New System.Drawing.Point(302, 366)
        Me.textoIdadeMinima.Margin = New System.Windows.Forms.Padding(4)
        Me.textoIdadeMinima.Name = "textoIdadeMinima"
        Me.textoIdadeMinima.Size = New System.Drawing.Size(53, 26)
        Me.textoIdadeMinima.TabIndex = 110
        Me.textoIdadeMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(469, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(448, 81)
        Me.GroupBox3.TabIndex = 82
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Acões"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.rodapeValidacaoDeCampos)
        Me.Panel1.Controls.Add(Me.BunifuThinButton21)
        Me.Panel1.Controls.Add(Me.botaoSalvar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(442, 59)
        Me.Panel1.TabIndex = 67
        '
        'rodapeValidacaoDeCampos
        '
        Me.rodapeValidacaoDeCampos.BackColor = System.Drawing.Color.White
        Me.rodapeValidacaoDeCampos.Dock = System.Windows.Forms.DockStyle.Left
        Me.rodapeValidacaoDeCampos.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
        Me.rodapeValidacaoDeCampos.Location = New System.Drawing.Point(0, 0)
        Me.rodapeValidacaoDeCampos.Name = "rodapeValidacaoDeCampos"
        Me.rodapeValidacaoDeCampos.Size = New System.Drawing.Size(232, 55)
        Me.rodapeValidacaoDeCampos.TabIndex = 118
        Me.rodapeValidacaoDeCampos.Text = "Validação dos campos"
        Me.rodapeValidacaoDeCampos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BunifuThinButton21
        '
        Me.BunifuThinButton21.ActiveBorderThickness = 1
        Me.BunifuThinButton21.ActiveCornerRadius = 20
        Me.BunifuThinButton21.ActiveFillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuThinButton21.ActiveForecolor = System.Drawing.Color.White
        Me.BunifuThinButton21.ActiveLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuThinButton21.BackColor = System.Drawing.Color.White
        Me.BunifuThinButton21.BackgroundImage = CType(resources.GetObject("BunifuThinButton21.BackgroundImage"), System.Drawing.Image)
        Me.BunifuThinButton21.ButtonText = "Cancelar"
        Me.BunifuThinButton21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuThinButton21.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuThinButton21.ForeColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.IdleBorderThickness = 1
        Me.BunifuThinButton21.IdleCornerRadius = 20
        Me.BunifuThinButton21.IdleFillColor = System.Drawing.Color.White
        Me.BunifuThinButton21.IdleForecolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuThinButton21.IdleLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuThinButton21.Location = New System.Drawing.Point(239, 5)
        Me.BunifuThinButton21.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BunifuThinButton21.Name = "BunifuThinButton21"
        Me.BunifuThinButton21.Size = New System.Drawing.Size(89, 37)
        Me.BunifuThinButton21.TabIndex = 117
        Me.BunifuThinButton21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoSalvar
        '
        Me.botaoSalvar.ActiveBorderThickness = 1
        Me.botaoSalvar.ActiveCornerRadius = 20
        Me.botaoSalvar.ActiveFillColor = System.Drawing.Color.SeaGreen
        Me.botaoSalvar.ActiveForecolor = System.Drawing.Color.White
        Me.botaoSalvar.ActiveLineColor = System.Drawing.Color.SeaGreen
        Me.botaoSalvar.BackColor = System.Drawing.Color.White
        Me.botaoSalvar.BackgroundImage = CType(resources.GetObject("botaoSalvar.BackgroundImage"), System.Drawing.Image)
        Me.botaoSalvar.ButtonText = "Salvar"
        Me.botaoSalvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoSalvar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoSalvar.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoSalvar.IdleBorderThickness = 1
        Me.botaoSalvar.IdleCornerRadius = 20
        Me.botaoSalvar.IdleFillColor = System.Drawing.Color.White
        Me.botaoSalvar.IdleForecolor = System.Drawing.Color.SeaGreen
        Me.botaoSalvar.IdleLineColor = System.Drawing.Color.SeaGreen
        Me.botaoSalvar.Location = New System.Drawing.Point(343, 5)
        Me.botaoSalvar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.botaoSalvar.Name = "botaoSalvar"
        Me.botaoSalvar.Size = New System.Drawing.Size(85, 37)
        Me.botaoSalvar.TabIndex = 87
        Me.botaoSalvar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(460, 315)
        Me.GroupBox2.TabIndex = 81
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados gerais"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.BunifuSeparator1)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.textoTaxaHoraExtra)
        Me.Panel2.Controls.Add(Me.textoHorasPorDia)
        Me.Panel2.Controls.Add(Me.TextoDiasPorMes)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.textoS4)
        Me.Panel2.Controls.Add(Me.textoS3)
        Me.Panel2.Controls.Add(Me.textoS2)
        Me.Panel2.Controls.Add(Me.textoS1)
        Me.Panel2.Controls.Add(Me.textoTempoExperienciaMin)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.textoDesignacao)
        Me.Panel2.Controls.Add(Me.comboTempoDoSalario)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.textoObservacao)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(454, 293)
        Me.Panel2.TabIndex = 81
        '
        'BunifuSeparator1
        '
        Me.BunifuSeparator1.BackColor = System.Drawing.Color.Transparent
        Me.BunifuSeparator1.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BunifuSeparator1.LineThickness = 1
        Me.BunifuSeparator1.Location = New System.Drawing.Point(3, 202)
        Me.BunifuSeparator1.Margin = New System.Windows.Forms.Padding(4)
        Me.BunifuSeparator1.Name = "BunifuSeparator1"
        Me.BunifuSeparator1.Size = New System.Drawing.Size(436, 10)
        Me.BunifuSeparator1.TabIndex = 116
        Me.BunifuSeparator1.Transparency = 255
        Me.BunifuSeparator1.Vertical = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 221)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 26)
        Me.Label22.TabIndex = 115
        Me.Label22.Text = "Unidade:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoTaxaHoraExtra
        '
        Me.textoTaxaHoraExtra.Location = New System.Drawing.Point(331, 90)
        Me.textoTaxaHoraExtra.Name = "textoTaxaHoraExtra"
        Me.textoTaxaHoraExtra.Size = New System.Drawing.Size(65, 23)
        Me.textoTaxaHoraExtra.TabIndex = 114
        Me.textoTaxaHoraExtra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textoHorasPorDia
        '
        Me.textoHorasPorDia.Location = New System.Drawing.Point(3, 92)
        Me.textoHorasPorDia.Name = "textoHorasPorDia"
        Me.textoHorasPorDia.Size = New System.Drawing.Size(81, 23)
        Me.textoHorasPorDia.TabIndex = 113
        Me.textoHorasPorDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextoDiasPorMes
        '
        Me.TextoDiasPorMes.Location = New System.Drawing.Point(99, 91)
        Me.TextoDiasPorMes.Name = "TextoDiasPorMes"
        Me.TextoDiasPorMes.Size = New System.Drawing.Size(80, 23)
        Me.TextoDiasPorMes.TabIndex = 112
        Me.TextoDiasPorMes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(402, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 26)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "%"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 23)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Observações:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(328, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 26)
        Me.Label21.TabIndex = 109
        Me.Label21.Text = "Taxa H. extra:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(269, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 26)
        Me.Label20.TabIndex = 109
        Me.Label20.Text = "anos"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(206, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 26)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "T. Min. Exp:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoS4
        '
        Me.textoS4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoS4.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoS4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoS4.HintForeColor = System.Drawing.Color.Empty
        Me.textoS4.HintText = ""
        Me.textoS4.isPassword = False
        Me.textoS4.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoS4.LineIdleColor = System.Drawing.Color.Gray
        Me.textoS4.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoS4.LineThickness = 1
        Me.textoS4.Location = New System.Drawing.Point(349, 251)
        Me.textoS4.Margin = New System.Windows.Forms.Padding(4)
        Me.textoS4.Name = "textoS4"
        Me.textoS4.Size = New System.Drawing.Size(90, 26)
        Me.textoS4.TabIndex = 106
        Me.textoS4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textoS3
        '
        Me.textoS3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoS3.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoS3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoS3.HintForeColor = System.Drawing.Color.Empty
        Me.textoS3.HintText = ""
        Me.textoS3.isPassword = False
        Me.textoS3.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoS3.LineIdleColor = System.Drawing.Color.Gray
        Me.textoS3.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoS3.LineThickness = 1
        Me.textoS3.Location = New System.Drawing.Point(261, 251)
        Me.textoS3.Margin = New System.Windows.Forms.Padding(4)
        Me.textoS3.Name = "textoS3"
        Me.textoS3.Size = New System.Drawing.Size(81, 26)
        Me.textoS3.TabIndex = 105
        Me.textoS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textoS2
        '
        Me.textoS2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoS2.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoS2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoS2.HintForeColor = System.Drawing.Color.Empty
        Me.textoS2.HintText = ""
        Me.textoS2.isPassword = False
        Me.textoS2.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoS2.LineIdleColor = System.Drawing.Color.Gray
        Me.textoS2.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoS2.LineThickness = 1
        Me.textoS2.Location = New System.Drawing.Point(172, 251)
        Me.textoS2.Margin = New System.Windows.Forms.Padding(4)
        Me.textoS2.Name = "textoS2"
        Me.textoS2.Size = New System.Drawing.Size(81, 26)
        Me.textoS2.TabIndex = 104
        Me.textoS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textoS1
        '
        Me.textoS1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoS1.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoS1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoS1.HintForeColor = System.Drawing.Color.Empty
        Me.textoS1.HintText = ""
        Me.textoS1.isPassword = False
        Me.textoS1.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoS1.LineIdleColor = System.Drawing.Color.Gray
        Me.textoS1.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoS1.LineThickness = 1
        Me.textoS1.Location = New System.Drawing.Point(82, 251)
        Me.textoS1.Margin = New System.Windows.Forms.Padding(4)
        Me.textoS1.Name = "textoS1"
        Me.textoS1.Size = New System.Drawing.Size(81, 26)
        Me.textoS1.TabIndex = 103
        Me.textoS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textoTempoExperienciaMin
        '
        Me.textoTempoExperienciaMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoTempoExperienciaMin.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoTempoExperienciaMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoTempoExperienciaMin.HintForeColor = System.Drawing.Color.Empty
        Me.textoTempoExperienciaMin.HintText = ""
        Me.textoTempoExperienciaMin.isPassword = False
        Me.textoTempoExperienciaMin.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoTempoExperienciaMin.LineIdleColor = System.Drawing.Color.Gray
        Me.textoTempoExperienciaMin.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoTempoExperienciaMin.LineThickness = 1
        Me.textoTempoExperienciaMin.Location = New System.Drawing.Point(209, 89)
        Me.textoTempoExperienciaMin.Margin = New System.Windows.Forms.Padding(4)
        Me.textoTempoExperienciaMin.Name = "textoTempoExperienciaMin"
        Me.textoTempoExperienciaMin.Size = New System.Drawing.Size(53, 26)
        Me.textoTempoExperienciaMin.TabIndex = 102
        Me.textoTempoExperienciaMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 26)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "Horas/Dia:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoDesignacao
        '
        Me.textoDesignacao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.textoDesignacao.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.textoDesignacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoDesignacao.HintForeColor = System.Drawing.Color.Empty
        Me.textoDesignacao.HintText = ""
        Me.textoDesignacao.isPassword = False
        Me.textoDesignacao.LineFocusedColor = System.Drawing.Color.Blue
        Me.textoDesignacao.LineIdleColor = System.Drawing.Color.Gray
        Me.textoDesignacao.LineMouseHoverColor = System.Drawing.Color.Blue
        Me.textoDesignacao.LineThickness = 1
        Me.textoDesignacao.Location = New System.Drawing.Point(3, 28)
        Me.textoDesignacao.Margin = New System.Windows.Forms.Padding(4)
        Me.textoDesignacao.Name = "textoDesignacao"
        Me.textoDesignacao.Size = New System.Drawing.Size(217, 26)
        Me.textoDesignacao.TabIndex = 98
        Me.textoDesignacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'comboTempoDoSalario
        '
        Me.comboTempoDoSalario.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTempoDoSalario.FormattingEnabled = True
        Me.comboTempoDoSalario.Items.AddRange(New Object() {"Hora", "Dia", "Mês"})
        Me.comboTempoDoSalario.Location = New System.Drawing.Point(4, 252)
        Me.comboTempoDoSalario.Name = "comboTempoDoSalario"
        Me.comboTempoDoSalario.Size = New System.Drawing.Size(68, 28)
        Me.comboTempoDoSalario.TabIndex = 55
        Me.comboTempoDoSalario.Text = "Hora"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(82, 221)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 26)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "1º Escalão:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoObservacao
        '
        Me.textoObservacao.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoObservacao.Location = New System.Drawing.Point(3, 146)
        Me.textoObservacao.Name = "textoObservacao"
        Me.textoObservacao.Size = New System.Drawing.Size(436, 48)
        Me.textoObservacao.TabIndex = 82
        Me.textoObservacao.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(172, 221)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 26)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "2º Escalão:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(349, 221)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 26)
        Me.Label17.TabIndex = 64
        Me.Label17.Text = "4º Escalão:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(261, 221)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 26)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "3º Escalão:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(99, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 26)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Dias/Mes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 26)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Designação:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(469, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(533, 233)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalhes dos salários"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.rodape)
        Me.Panel4.Controls.Add(Me.legendaUsoDeEscalao)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.legendaSalarioMesE4)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.legendaSalarioHoraE1)
        Me.Panel4.Controls.Add(Me.legendaSalarioDiaE1)
        Me.Panel4.Controls.Add(Me.legendaSalarioMesE1)
        Me.Panel4.Controls.Add(Me.legendaSalarioHoraE2)
        Me.Panel4.Controls.Add(Me.legendaSalarioDiaE2)
        Me.Panel4.Controls.Add(Me.legendaSalarioDiaE4)
        Me.Panel4.Controls.Add(Me.legendaSalarioMesE2)
        Me.Panel4.Controls.Add(Me.legendaSalarioHoraE4)
        Me.Panel4.Controls.Add(Me.legendaSalarioHoraE3)
        Me.Panel4.Controls.Add(Me.legendaSalarioMesE3)
        Me.Panel4.Controls.Add(Me.legendaSalarioDiaE3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 19)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(527, 211)
        Me.Panel4.TabIndex = 67
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoCategoriaFuncionario, Me.ToolStripStatusLabel2, Me.rodapeUsarEscalao, Me.ToolStripStatusLabel3, Me.rodapeEstamosEmTeste, Me.ToolStripStatusLabel4, Me.rodapeStringDeConexao})
        Me.rodape.Location = New System.Drawing.Point(0, 147)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(523, 22)
        Me.rodape.TabIndex = 89
        Me.rodape.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel1.Text = "Func: "
        '
        'rodapeCodigoCategoriaFuncionario
        '
        Me.rodapeCodigoCategoriaFuncionario.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCategoriaFuncionario.Name = "rodapeCodigoCategoriaFuncionario"
        Me.rodapeCodigoCategoriaFuncionario.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCategoriaFuncionario.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(81, 17)
        Me.ToolStripStatusLabel2.Text = " Usar escalão: "
        '
        'rodapeUsarEscalao
        '
        Me.rodapeUsarEscalao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeUsarEscalao.ForeColor = System.Drawing.Color.Blue
        Me.rodapeUsarEscalao.Name = "rodapeUsarEscalao"
        Me.rodapeUsarEscalao.Size = New System.Drawing.Size(34, 17)
        Me.rodapeUsarEscalao.Text = "False"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel3.Text = "Em teste: "
        '
        'rodapeEstamosEmTeste
        '
        Me.rodapeEstamosEmTeste.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEstamosEmTeste.ForeColor = System.Drawing.Color.Red
        Me.rodapeEstamosEmTeste.Name = "rodapeEstamosEmTeste"
        Me.rodapeEstamosEmTeste.Size = New System.Drawing.Size(36, 17)
        Me.rodapeEstamosEmTeste.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(23, 17)
        Me.ToolStripStatusLabel4.Text = "St: "
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Size = New System.Drawing.Size(35, 17)
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'legendaUsoDeEscalao
        '
        Me.legendaUsoDeEscalao.BackColor = System.Drawing.Color.White
        Me.legendaUsoDeEscalao.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.legendaUsoDeEscalao.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUsoDeEscalao.ForeColor = System.Drawing.Color.Blue
        Me.legendaUsoDeEscalao.Location = New System.Drawing.Point(0, 169)
        Me.legendaUsoDeEscalao.Name = "legendaUsoDeEscalao"
        Me.legendaUsoDeEscalao.Size = New System.Drawing.Size(523, 38)
        Me.legendaUsoDeEscalao.TabIndex = 56
        Me.legendaUsoDeEscalao.Text = "O uso de escalão está inactivo. Por isso todos escalões tem o mesmo salário. Para" & _
    " activar, vá até as configurações."
        Me.legendaUsoDeEscalao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.legendaUsoDeEscalao.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 22)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "Escalão"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaSalarioMesE4
        '
        Me.legendaSalarioMesE4.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioMesE4.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioMesE4.Location = New System.Drawing.Point(295, 119)
        Me.legendaSalarioMesE4.Name = "legendaSalarioMesE4"
        Me.legendaSalarioMesE4.Size = New System.Drawing.Size(133, 22)
        Me.legendaSalarioMesE4.TabIndex = 54
        Me.legendaSalarioMesE4.Text = "0"
        Me.legendaSalarioMesE4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 22)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "1º Escalão:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 22)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "2º Escalão:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 22)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "3º Escalão:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 22)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "4º Escalão:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(84, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 22)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Salário/Hora:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(185, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 22)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Salário/Dia:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(295, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 22)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Salário/Mês"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioHoraE1
        '
        Me.legendaSalarioHoraE1.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioHoraE1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioHoraE1.Location = New System.Drawing.Point(85, 32)
        Me.legendaSalarioHoraE1.Name = "legendaSalarioHoraE1"
        Me.legendaSalarioHoraE1.Size = New System.Drawing.Size(93, 22)
        Me.legendaSalarioHoraE1.TabIndex = 43
        Me.legendaSalarioHoraE1.Text = "0"
        Me.legendaSalarioHoraE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioDiaE1
        '
        Me.legendaSalarioDiaE1.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioDiaE1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioDiaE1.Location = New System.Drawing.Point(185, 32)
        Me.legendaSalarioDiaE1.Name = "legendaSalarioDiaE1"
        Me.legendaSalarioDiaE1.Size = New System.Drawing.Size(104, 22)
        Me.legendaSalarioDiaE1.TabIndex = 44
        Me.legendaSalarioDiaE1.Text = "0"
        Me.legendaSalarioDiaE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioMesE1
        '
        Me.legendaSalarioMesE1.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioMesE1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioMesE1.Location = New System.Drawing.Point(295, 32)
        Me.legendaSalarioMesE1.Name = "legendaSalarioMesE1"
        Me.legendaSalarioMesE1.Size = New System.Drawing.Size(133, 22)
        Me.legendaSalarioMesE1.TabIndex = 45
        Me.legendaSalarioMesE1.Text = "0"
        Me.legendaSalarioMesE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioHoraE2
        '
        Me.legendaSalarioHoraE2.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioHoraE2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioHoraE2.Location = New System.Drawing.Point(85, 60)
        Me.legendaSalarioHoraE2.Name = "legendaSalarioHoraE2"
        Me.legendaSalarioHoraE2.Size = New System.Drawing.Size(93, 22)
        Me.legendaSalarioHoraE2.TabIndex = 46
        Me.legendaSalarioHoraE2.Text = "0"
        Me.legendaSalarioHoraE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioDiaE2
        '
        Me.legendaSalarioDiaE2.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioDiaE2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioDiaE2.Location = New System.Drawing.Point(185, 60)
        Me.legendaSalarioDiaE2.Name = "legendaSalarioDiaE2"
        Me.legendaSalarioDiaE2.Size = New System.Drawing.Size(104, 22)
        Me.legendaSalarioDiaE2.TabIndex = 47
        Me.legendaSalarioDiaE2.Text = "0"
        Me.legendaSalarioDiaE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioDiaE4
        '
        Me.legendaSalarioDiaE4.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioDiaE4.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioDiaE4.Location = New System.Drawing.Point(185, 119)
        Me.legendaSalarioDiaE4.Name = "legendaSalarioDiaE4"
        Me.legendaSalarioDiaE4.Size = New System.Drawing.Size(104, 22)
        Me.legendaSalarioDiaE4.TabIndex = 53
        Me.legendaSalarioDiaE4.Text = "0"
        Me.legendaSalarioDiaE4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioMesE2
        '
        Me.legendaSalarioMesE2.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioMesE2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioMesE2.Location = New System.Drawing.Point(295, 60)
        Me.legendaSalarioMesE2.Name = "legendaSalarioMesE2"
        Me.legendaSalarioMesE2.Size = New System.Drawing.Size(133, 22)
        Me.legendaSalarioMesE2.TabIndex = 48
        Me.legendaSalarioMesE2.Text = "0"
        Me.legendaSalarioMesE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioHoraE4
        '
        Me.legendaSalarioHoraE4.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioHoraE4.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioHoraE4.Location = New System.Drawing.Point(85, 119)
        Me.legendaSalarioHoraE4.Name = "legendaSalarioHoraE4"
        Me.legendaSalarioHoraE4.Size = New System.Drawing.Size(93, 22)
        Me.legendaSalarioHoraE4.TabIndex = 52
        Me.legendaSalarioHoraE4.Text = "0"
        Me.legendaSalarioHoraE4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioHoraE3
        '
        Me.legendaSalarioHoraE3.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioHoraE3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioHoraE3.Location = New System.Drawing.Point(85, 89)
        Me.legendaSalarioHoraE3.Name = "legendaSalarioHoraE3"
        Me.legendaSalarioHoraE3.Size = New System.Drawing.Size(93, 22)
        Me.legendaSalarioHoraE3.TabIndex = 49
        Me.legendaSalarioHoraE3.Text = "0"
        Me.legendaSalarioHoraE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioMesE3
        '
        Me.legendaSalarioMesE3.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioMesE3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioMesE3.Location = New System.Drawing.Point(295, 89)
        Me.legendaSalarioMesE3.Name = "legendaSalarioMesE3"
        Me.legendaSalarioMesE3.Size = New System.Drawing.Size(133, 22)
        Me.legendaSalarioMesE3.TabIndex = 51
        Me.legendaSalarioMesE3.Text = "0"
        Me.legendaSalarioMesE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaSalarioDiaE3
        '
        Me.legendaSalarioDiaE3.BackColor = System.Drawing.Color.Transparent
        Me.legendaSalarioDiaE3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSalarioDiaE3.Location = New System.Drawing.Point(185, 89)
        Me.legendaSalarioDiaE3.Name = "legendaSalarioDiaE3"
        Me.legendaSalarioDiaE3.Size = New System.Drawing.Size(104, 22)
        Me.legendaSalarioDiaE3.TabIndex = 50
        Me.legendaSalarioDiaE3.Text = "0"
        Me.legendaSalarioDiaE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm02Categoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.contentorCentro)
        Me.Controls.Add(Me.contentorRodape)
        Me.Controls.Add(Me.contentorTopo)
        Me.Name = "Frm02Categoria"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Registo de categorias de funcionários"
        Me.contentorCentro.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.textoTaxaHoraExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textoHorasPorDia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextoDiasPorMes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents contentorTopo As System.Windows.Forms.Panel
    Friend WithEvents contentorRodape As System.Windows.Forms.Panel
    Friend WithEvents contentorCentro As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents legendaUsoDeEscalao As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioMesE4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioHoraE1 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioDiaE1 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioMesE1 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioHoraE2 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioDiaE2 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioDiaE4 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioMesE2 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioHoraE4 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioHoraE3 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioMesE3 As System.Windows.Forms.Label
    Friend WithEvents legendaSalarioDiaE3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents botaoSalvar As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents textoS4 As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents textoS3 As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents textoS2 As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents textoS1 As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents textoTempoExperienciaMin As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents textoDesignacao As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents comboTempoDoSalario As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents textoObservacao As System.Windows.Forms.RichTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textoTaxaHoraExtra As System.Windows.Forms.NumericUpDown
    Friend WithEvents textoHorasPorDia As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextoDiasPorMes As System.Windows.Forms.NumericUpDown
    Friend WithEvents BunifuSeparator1 As Bunifu.Framework.UI.BunifuSeparator
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents BunifuThinButton21 As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rodape As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeValidacaoDeCampos As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents textoIdadeMaxima As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents textoIdadeMinima As Bunifu.Framework.UI.BunifuMaterialTextbox
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoCategoriaFuncionario As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeEstamosEmTeste As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeUsarEscalao As System.Windows.Forms.ToolStripStatusLabel
End Class
