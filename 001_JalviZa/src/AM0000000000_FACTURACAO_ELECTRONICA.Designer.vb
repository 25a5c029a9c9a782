<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM0000000000_FACTURACAO_ELECTRONICA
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.textoAssinatura2 = New System.Windows.Forms.RichTextBox()
        Me.textoAssinatura1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextoFicheiro = New System.Windows.Forms.RichTextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboCaminhoWindows = New System.Windows.Forms.ComboBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.textoRequisicaoFactura = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoCodgoReciboAGT = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoCodgoVendaAGT = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.botaoCopiarFicheiroFE = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ServiçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultarNIFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitarSérieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarParâmetrosDaFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListarSériesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitarEstadoDeDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoCriaFicheiro = New System.Windows.Forms.ToolStripMenuItem()
        Me.LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CriarPayloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitarSérieToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SériesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelINFOFE = New System.Windows.Forms.Panel()
        Me.legendaTipoDeAmbiente = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaNidDaEmpresa = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.textoChavePublicaCliente = New System.Windows.Forms.RichTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.textoChavePrivadaCliente = New System.Windows.Forms.RichTextBox()
        Me.botaoBuscarChaves = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.textoChavePublicaProgramador = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboAmbiente = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.textoChavePrivadaProgramador = New System.Windows.Forms.RichTextBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.panelINFOFE.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1455, 757)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(167, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1288, 757)
        Me.Panel3.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox6)
        Me.Panel6.Controls.Add(Me.GroupBox5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 40)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1288, 396)
        Me.Panel6.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.textoAssinatura2)
        Me.GroupBox6.Controls.Add(Me.textoAssinatura1)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(505, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(783, 396)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Documento Produzido"
        '
        'textoAssinatura2
        '
        Me.textoAssinatura2.BackColor = System.Drawing.SystemColors.Info
        Me.textoAssinatura2.Dock = System.Windows.Forms.DockStyle.Top
        Me.textoAssinatura2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoAssinatura2.Location = New System.Drawing.Point(3, 188)
        Me.textoAssinatura2.Name = "textoAssinatura2"
        Me.textoAssinatura2.Size = New System.Drawing.Size(777, 172)
        Me.textoAssinatura2.TabIndex = 1
        Me.textoAssinatura2.Text = "Assinatura xxxxxxxxxxxxxx"
        '
        'textoAssinatura1
        '
        Me.textoAssinatura1.BackColor = System.Drawing.SystemColors.Info
        Me.textoAssinatura1.Dock = System.Windows.Forms.DockStyle.Top
        Me.textoAssinatura1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoAssinatura1.Location = New System.Drawing.Point(3, 16)
        Me.textoAssinatura1.Name = "textoAssinatura1"
        Me.textoAssinatura1.Size = New System.Drawing.Size(777, 172)
        Me.textoAssinatura1.TabIndex = 0
        Me.textoAssinatura1.Text = "Assinatura xxxx.xxxx.xxxxx"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextoFicheiro)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(505, 396)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Documento Produzido"
        '
        'TextoFicheiro
        '
        Me.TextoFicheiro.BackColor = System.Drawing.SystemColors.Info
        Me.TextoFicheiro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextoFicheiro.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextoFicheiro.Location = New System.Drawing.Point(3, 16)
        Me.TextoFicheiro.Name = "TextoFicheiro"
        Me.TextoFicheiro.Size = New System.Drawing.Size(499, 377)
        Me.TextoFicheiro.TabIndex = 0
        Me.TextoFicheiro.Text = "O ficheiro da FE vai aparecer aqui, nesta caixa de texto"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button15)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.comboCaminhoWindows)
        Me.Panel5.Controls.Add(Me.Button14)
        Me.Panel5.Controls.Add(Me.Button13)
        Me.Panel5.Controls.Add(Me.Button12)
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.Button9)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.textoRequisicaoFactura)
        Me.Panel5.Controls.Add(Me.Button6)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.textoCodgoReciboAGT)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.textoCodgoVendaAGT)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.botaoCopiarFicheiroFE)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 436)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1288, 321)
        Me.Panel5.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(769, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 23)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Caminho:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboCaminhoWindows
        '
        Me.comboCaminhoWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCaminhoWindows.FormattingEnabled = True
        Me.comboCaminhoWindows.Items.AddRange(New Object() {"System32", "System33"})
        Me.comboCaminhoWindows.Location = New System.Drawing.Point(769, 176)
        Me.comboCaminhoWindows.Name = "comboCaminhoWindows"
        Me.comboCaminhoWindows.Size = New System.Drawing.Size(116, 28)
        Me.comboCaminhoWindows.TabIndex = 89
        Me.comboCaminhoWindows.Text = "System32"
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Trebuchet MS", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Red
        Me.Button14.Location = New System.Drawing.Point(546, 211)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(585, 85)
        Me.Button14.TabIndex = 88
        Me.Button14.Text = "VER DOCUMENTOS NÃO ENVIADOS"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(6, 201)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(250, 32)
        Me.Button13.TabIndex = 87
        Me.Button13.Text = "Painel de CONTROLO"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Red
        Me.Button12.Location = New System.Drawing.Point(6, 106)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(250, 53)
        Me.Button12.TabIndex = 86
        Me.Button12.Text = "Criar  e EnviarJson de FACTURA"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Red
        Me.Button7.Location = New System.Drawing.Point(273, 66)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(229, 57)
        Me.Button7.TabIndex = 85
        Me.Button7.Text = "OBTER ESTADO"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(546, 163)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(178, 46)
        Me.Button10.TabIndex = 84
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Red
        Me.Button9.Location = New System.Drawing.Point(538, 94)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(176, 53)
        Me.Button9.TabIndex = 83
        Me.Button9.Text = "ESTES TEXTOS SAO IGUIAIS"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Trebuchet MS", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Red
        Me.Button8.Location = New System.Drawing.Point(748, 94)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(519, 53)
        Me.Button8.TabIndex = 82
        Me.Button8.Text = "GESTÃO DE SÉRIES"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(6, 239)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(247, 40)
        Me.Button4.TabIndex = 81
        Me.Button4.Text = "Emitir Factura"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(6, 286)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(247, 32)
        Me.Button1.TabIndex = 80
        Me.Button1.Text = "Enviar factura"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Location = New System.Drawing.Point(538, 43)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(176, 45)
        Me.Button11.TabIndex = 79
        Me.Button11.Text = "Solicitar Estado"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'textoRequisicaoFactura
        '
        Me.textoRequisicaoFactura.BackColor = System.Drawing.SystemColors.Info
        Me.textoRequisicaoFactura.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoRequisicaoFactura.Location = New System.Drawing.Point(800, 22)
        Me.textoRequisicaoFactura.Name = "textoRequisicaoFactura"
        Me.textoRequisicaoFactura.Size = New System.Drawing.Size(351, 26)
        Me.textoRequisicaoFactura.TabIndex = 74
        Me.textoRequisicaoFactura.Text = "202600001366040"
        Me.textoRequisicaoFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Red
        Me.Button6.Location = New System.Drawing.Point(805, 54)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(346, 24)
        Me.Button6.TabIndex = 73
        Me.Button6.Text = "Criar Payload OBTER ESTADO"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(273, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 21)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Nº DO DOCUEMENTO AGT:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoCodgoReciboAGT
        '
        Me.textoCodgoReciboAGT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodgoReciboAGT.Location = New System.Drawing.Point(273, 34)
        Me.textoCodgoReciboAGT.Name = "textoCodgoReciboAGT"
        Me.textoCodgoReciboAGT.Size = New System.Drawing.Size(250, 26)
        Me.textoCodgoReciboAGT.TabIndex = 70
        Me.textoCodgoReciboAGT.Text = "RC 2026/9"
        Me.textoCodgoReciboAGT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(273, 129)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(250, 53)
        Me.Button3.TabIndex = 69
        Me.Button3.Text = "Criar Json de RECIBO"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 21)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Nº DO DOCUEMENTO AGT:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoCodgoVendaAGT
        '
        Me.textoCodgoVendaAGT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodgoVendaAGT.Location = New System.Drawing.Point(6, 32)
        Me.textoCodgoVendaAGT.Name = "textoCodgoVendaAGT"
        Me.textoCodgoVendaAGT.Size = New System.Drawing.Size(250, 26)
        Me.textoCodgoVendaAGT.TabIndex = 66
        Me.textoCodgoVendaAGT.Text = "FT FT7826S4960N/1"
        Me.textoCodgoVendaAGT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Red
        Me.Button5.Location = New System.Drawing.Point(6, 64)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(250, 37)
        Me.Button5.TabIndex = 65
        Me.Button5.Text = "Criar Json de FACTURA"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'botaoCopiarFicheiroFE
        '
        Me.botaoCopiarFicheiroFE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCopiarFicheiroFE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCopiarFicheiroFE.Location = New System.Drawing.Point(538, 11)
        Me.botaoCopiarFicheiroFE.Name = "botaoCopiarFicheiroFE"
        Me.botaoCopiarFicheiroFE.Size = New System.Drawing.Size(167, 26)
        Me.botaoCopiarFicheiroFE.TabIndex = 64
        Me.botaoCopiarFicheiroFE.Text = "Compiar Ficheiro FE"
        Me.botaoCopiarFicheiroFE.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(6, 165)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Menu Facturação"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.panelINFOFE)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1288, 40)
        Me.Panel4.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.MenuStrip1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(743, 40)
        Me.Panel8.TabIndex = 3
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServiçosToolStripMenuItem, Me.AcçõesToolStripMenuItem, Me.CriarPayloadToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(743, 29)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ServiçosToolStripMenuItem
        '
        Me.ServiçosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultarNIFToolStripMenuItem, Me.SolicitarSérieToolStripMenuItem, Me.ConfigurarParâmetrosDaFEToolStripMenuItem, Me.ListarSériesToolStripMenuItem, Me.SolicitarEstadoDeDocumentosToolStripMenuItem})
        Me.ServiçosToolStripMenuItem.Name = "ServiçosToolStripMenuItem"
        Me.ServiçosToolStripMenuItem.Size = New System.Drawing.Size(84, 25)
        Me.ServiçosToolStripMenuItem.Text = "Serviços"
        '
        'ConsultarNIFToolStripMenuItem
        '
        Me.ConsultarNIFToolStripMenuItem.Name = "ConsultarNIFToolStripMenuItem"
        Me.ConsultarNIFToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.ConsultarNIFToolStripMenuItem.Text = "Consultar NIF"
        '
        'SolicitarSérieToolStripMenuItem
        '
        Me.SolicitarSérieToolStripMenuItem.Name = "SolicitarSérieToolStripMenuItem"
        Me.SolicitarSérieToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.SolicitarSérieToolStripMenuItem.Text = "Solicitar Série"
        '
        'ConfigurarParâmetrosDaFEToolStripMenuItem
        '
        Me.ConfigurarParâmetrosDaFEToolStripMenuItem.Name = "ConfigurarParâmetrosDaFEToolStripMenuItem"
        Me.ConfigurarParâmetrosDaFEToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.ConfigurarParâmetrosDaFEToolStripMenuItem.Text = "Configurar Parâmetros da FE"
        '
        'ListarSériesToolStripMenuItem
        '
        Me.ListarSériesToolStripMenuItem.Name = "ListarSériesToolStripMenuItem"
        Me.ListarSériesToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.ListarSériesToolStripMenuItem.Text = "Listar Séries"
        '
        'SolicitarEstadoDeDocumentosToolStripMenuItem
        '
        Me.SolicitarEstadoDeDocumentosToolStripMenuItem.Name = "SolicitarEstadoDeDocumentosToolStripMenuItem"
        Me.SolicitarEstadoDeDocumentosToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.SolicitarEstadoDeDocumentosToolStripMenuItem.Text = "Solicitar Estado de Documentos"
        '
        'AcçõesToolStripMenuItem
        '
        Me.AcçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoCriaFicheiro, Me.LToolStripMenuItem})
        Me.AcçõesToolStripMenuItem.Name = "AcçõesToolStripMenuItem"
        Me.AcçõesToolStripMenuItem.Size = New System.Drawing.Size(81, 25)
        Me.AcçõesToolStripMenuItem.Text = "Acções"
        '
        'botaoCriaFicheiro
        '
        Me.botaoCriaFicheiro.Name = "botaoCriaFicheiro"
        Me.botaoCriaFicheiro.Size = New System.Drawing.Size(288, 26)
        Me.botaoCriaFicheiro.Text = "Criar Ficheiro"
        '
        'LToolStripMenuItem
        '
        Me.LToolStripMenuItem.Name = "LToolStripMenuItem"
        Me.LToolStripMenuItem.Size = New System.Drawing.Size(288, 26)
        Me.LToolStripMenuItem.Text = "Listar Séries (Recebe JSON)"
        '
        'CriarPayloadToolStripMenuItem
        '
        Me.CriarPayloadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SolicitarSérieToolStripMenuItem1, Me.SériesToolStripMenuItem})
        Me.CriarPayloadToolStripMenuItem.Name = "CriarPayloadToolStripMenuItem"
        Me.CriarPayloadToolStripMenuItem.Size = New System.Drawing.Size(126, 25)
        Me.CriarPayloadToolStripMenuItem.Text = "Criar Payload"
        '
        'SolicitarSérieToolStripMenuItem1
        '
        Me.SolicitarSérieToolStripMenuItem1.Name = "SolicitarSérieToolStripMenuItem1"
        Me.SolicitarSérieToolStripMenuItem1.Size = New System.Drawing.Size(180, 26)
        Me.SolicitarSérieToolStripMenuItem1.Text = "Solicitar Série"
        '
        'SériesToolStripMenuItem
        '
        Me.SériesToolStripMenuItem.Name = "SériesToolStripMenuItem"
        Me.SériesToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.SériesToolStripMenuItem.Text = "Listar Séries"
        '
        'panelINFOFE
        '
        Me.panelINFOFE.Controls.Add(Me.legendaTipoDeAmbiente)
        Me.panelINFOFE.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelINFOFE.Location = New System.Drawing.Point(743, 0)
        Me.panelINFOFE.Name = "panelINFOFE"
        Me.panelINFOFE.Size = New System.Drawing.Size(545, 40)
        Me.panelINFOFE.TabIndex = 2
        '
        'legendaTipoDeAmbiente
        '
        Me.legendaTipoDeAmbiente.BackColor = System.Drawing.Color.Silver
        Me.legendaTipoDeAmbiente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaTipoDeAmbiente.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTipoDeAmbiente.Location = New System.Drawing.Point(0, 0)
        Me.legendaTipoDeAmbiente.Name = "legendaTipoDeAmbiente"
        Me.legendaTipoDeAmbiente.Size = New System.Drawing.Size(545, 40)
        Me.legendaTipoDeAmbiente.TabIndex = 63
        Me.legendaTipoDeAmbiente.Text = "Descrição do Ambiente"
        Me.legendaTipoDeAmbiente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel2.Controls.Add(Me.legendaNidDaEmpresa)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.botaoBuscarChaves)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.comboAmbiente)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(167, 757)
        Me.Panel2.TabIndex = 0
        '
        'legendaNidDaEmpresa
        '
        Me.legendaNidDaEmpresa.BackColor = System.Drawing.Color.Silver
        Me.legendaNidDaEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNidDaEmpresa.Location = New System.Drawing.Point(10, 597)
        Me.legendaNidDaEmpresa.Name = "legendaNidDaEmpresa"
        Me.legendaNidDaEmpresa.Size = New System.Drawing.Size(144, 21)
        Me.legendaNidDaEmpresa.TabIndex = 69
        Me.legendaNidDaEmpresa.Text = "NIF da Empresa"
        Me.legendaNidDaEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.textoChavePublicaCliente)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 384)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(167, 128)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cliente (Chave Pública)"
        '
        'textoChavePublicaCliente
        '
        Me.textoChavePublicaCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textoChavePublicaCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoChavePublicaCliente.Font = New System.Drawing.Font("Trebuchet MS", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePublicaCliente.Location = New System.Drawing.Point(3, 16)
        Me.textoChavePublicaCliente.Name = "textoChavePublicaCliente"
        Me.textoChavePublicaCliente.Size = New System.Drawing.Size(161, 109)
        Me.textoChavePublicaCliente.TabIndex = 1
        Me.textoChavePublicaCliente.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.textoChavePrivadaCliente)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 256)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(167, 128)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cliente (Chave Privada)"
        '
        'textoChavePrivadaCliente
        '
        Me.textoChavePrivadaCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.textoChavePrivadaCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoChavePrivadaCliente.Font = New System.Drawing.Font("Trebuchet MS", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivadaCliente.Location = New System.Drawing.Point(3, 16)
        Me.textoChavePrivadaCliente.Name = "textoChavePrivadaCliente"
        Me.textoChavePrivadaCliente.Size = New System.Drawing.Size(161, 109)
        Me.textoChavePrivadaCliente.TabIndex = 1
        Me.textoChavePrivadaCliente.Text = ""
        '
        'botaoBuscarChaves
        '
        Me.botaoBuscarChaves.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoBuscarChaves.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoBuscarChaves.Location = New System.Drawing.Point(9, 537)
        Me.botaoBuscarChaves.Name = "botaoBuscarChaves"
        Me.botaoBuscarChaves.Size = New System.Drawing.Size(145, 46)
        Me.botaoBuscarChaves.TabIndex = 62
        Me.botaoBuscarChaves.Text = "Buscar Chaves"
        Me.botaoBuscarChaves.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.textoChavePublicaProgramador)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(167, 128)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Programador (Chave Pública)"
        '
        'textoChavePublicaProgramador
        '
        Me.textoChavePublicaProgramador.BackColor = System.Drawing.Color.Moccasin
        Me.textoChavePublicaProgramador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoChavePublicaProgramador.Font = New System.Drawing.Font("Trebuchet MS", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePublicaProgramador.Location = New System.Drawing.Point(3, 16)
        Me.textoChavePublicaProgramador.Name = "textoChavePublicaProgramador"
        Me.textoChavePublicaProgramador.Size = New System.Drawing.Size(161, 109)
        Me.textoChavePublicaProgramador.TabIndex = 1
        Me.textoChavePublicaProgramador.Text = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 649)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 23)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Ambiente:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboAmbiente
        '
        Me.comboAmbiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboAmbiente.FormattingEnabled = True
        Me.comboAmbiente.Items.AddRange(New Object() {"Produção", "Homologação"})
        Me.comboAmbiente.Location = New System.Drawing.Point(9, 675)
        Me.comboAmbiente.Name = "comboAmbiente"
        Me.comboAmbiente.Size = New System.Drawing.Size(152, 28)
        Me.comboAmbiente.TabIndex = 60
        Me.comboAmbiente.Text = "Homologação"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textoChavePrivadaProgramador)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(167, 128)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Programador (Chave Privada)"
        '
        'textoChavePrivadaProgramador
        '
        Me.textoChavePrivadaProgramador.BackColor = System.Drawing.SystemColors.Info
        Me.textoChavePrivadaProgramador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoChavePrivadaProgramador.Font = New System.Drawing.Font("Trebuchet MS", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivadaProgramador.Location = New System.Drawing.Point(3, 16)
        Me.textoChavePrivadaProgramador.Name = "textoChavePrivadaProgramador"
        Me.textoChavePrivadaProgramador.Size = New System.Drawing.Size(161, 109)
        Me.textoChavePrivadaProgramador.TabIndex = 0
        Me.textoChavePrivadaProgramador.Text = ""
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Blue
        Me.Button15.Location = New System.Drawing.Point(273, 201)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(250, 95)
        Me.Button15.TabIndex = 91
        Me.Button15.Text = "ANÁLISE DE RESPOSTAS -  REGISTO"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'AM0000000000_FACTURACAO_ELECTRONICA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1455, 757)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM0000000000_FACTURACAO_ELECTRONICA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM000_FACTURACAO_ELECTRONICA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.panelINFOFE.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents comboAmbiente As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents textoChavePublicaCliente As RichTextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents textoChavePrivadaCliente As RichTextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents textoChavePublicaProgramador As RichTextBox
    Friend WithEvents textoChavePrivadaProgramador As RichTextBox
    Friend WithEvents botaoBuscarChaves As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents TextoFicheiro As RichTextBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents panelINFOFE As Panel
    Friend WithEvents legendaTipoDeAmbiente As Label
    Friend WithEvents botaoCopiarFicheiroFE As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ServiçosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsultarNIFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SolicitarSérieToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AcçõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoCriaFicheiro As ToolStripMenuItem
    Friend WithEvents Button5 As Button
    Friend WithEvents textoCodgoVendaAGT As TextBox
    Friend WithEvents legendaNidDaEmpresa As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents textoCodgoReciboAGT As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents textoRequisicaoFactura As TextBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents textoAssinatura2 As RichTextBox
    Friend WithEvents textoAssinatura1 As RichTextBox
    Friend WithEvents Button11 As Button
    Friend WithEvents CriarPayloadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SolicitarSérieToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ConfigurarParâmetrosDaFEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button1 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents SériesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListarSériesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button7 As Button
    Friend WithEvents SolicitarEstadoDeDocumentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents comboCaminhoWindows As ComboBox
    Friend WithEvents Button15 As Button
End Class
