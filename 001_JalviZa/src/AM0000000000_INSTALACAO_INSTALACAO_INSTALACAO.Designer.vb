<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AM0000000000_INSTALACAO_INSTALACAO_INSTALACAO
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.panelInformacaoAGT = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.textoCaminhoServidorPadrao = New System.Windows.Forms.Label()
        Me.comboCaminhoWindows = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoEstadoPT = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoEstadoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaUsername = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CodigoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoCodigoCaixaGeral = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoCodigoDiario = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PainelDeControloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirTiketToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerguntasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AderiuNaFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.textoUsername = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1268, 666)
        Me.Panel1.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.panelSalaCentral)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(82, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1186, 666)
        Me.Panel3.TabIndex = 1
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(0, 146)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(1186, 213)
        Me.panelSalaCentral.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Button34)
        Me.Panel5.Controls.Add(Me.Button33)
        Me.Panel5.Controls.Add(Me.Button29)
        Me.Panel5.Controls.Add(Me.Button16)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 359)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1186, 307)
        Me.Panel5.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(888, 107)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(286, 45)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "C - ZERRAR BASE DE DADOS"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(888, 167)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(286, 45)
        Me.Button3.TabIndex = 44
        Me.Button3.Text = "Z - CONCLUIR"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(888, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(286, 45)
        Me.Button2.TabIndex = 43
        Me.Button2.Text = "B - ZERRAR BASE DE DADOS"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(888, 218)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(286, 53)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "INSTALAR"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button34.Location = New System.Drawing.Point(6, 108)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(240, 43)
        Me.Button34.TabIndex = 41
        Me.Button34.Text = "Menu FACTURAÇÃO - MEGA"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button33.Location = New System.Drawing.Point(6, 57)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(240, 43)
        Me.Button33.TabIndex = 40
        Me.Button33.Text = "Menu FACTURAÇÃO - PS"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button29.Location = New System.Drawing.Point(4, 5)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(240, 43)
        Me.Button29.TabIndex = 35
        Me.Button29.Text = "Menu FACTURAÇÃO - VD"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button16.Location = New System.Drawing.Point(888, 5)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(286, 45)
        Me.Button16.TabIndex = 21
        Me.Button16.Text = " A - MENU INSTALAÇÃO"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.panelInformacaoAGT)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.textoCaminhoServidorPadrao)
        Me.Panel4.Controls.Add(Me.comboCaminhoWindows)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.textoEstadoPT)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.textoEstadoCaixaIndividual)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.legendaUsername)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.CodigoCaixaIndividual)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.textoCodigoCaixaGeral)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.textoCodigoDiario)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.MenuStrip1)
        Me.Panel4.Controls.Add(Me.textoUsername)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1186, 146)
        Me.Panel4.TabIndex = 1
        '
        'panelInformacaoAGT
        '
        Me.panelInformacaoAGT.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelInformacaoAGT.Location = New System.Drawing.Point(838, 29)
        Me.panelInformacaoAGT.Name = "panelInformacaoAGT"
        Me.panelInformacaoAGT.Size = New System.Drawing.Size(348, 117)
        Me.panelInformacaoAGT.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(414, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 23)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "Caminho:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoCaminhoServidorPadrao
        '
        Me.textoCaminhoServidorPadrao.BackColor = System.Drawing.Color.Silver
        Me.textoCaminhoServidorPadrao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCaminhoServidorPadrao.ForeColor = System.Drawing.Color.Green
        Me.textoCaminhoServidorPadrao.Location = New System.Drawing.Point(144, 109)
        Me.textoCaminhoServidorPadrao.Name = "textoCaminhoServidorPadrao"
        Me.textoCaminhoServidorPadrao.Size = New System.Drawing.Size(259, 23)
        Me.textoCaminhoServidorPadrao.TabIndex = 13
        Me.textoCaminhoServidorPadrao.Text = "Label5"
        Me.textoCaminhoServidorPadrao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboCaminhoWindows
        '
        Me.comboCaminhoWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCaminhoWindows.FormattingEnabled = True
        Me.comboCaminhoWindows.Items.AddRange(New Object() {"System32", "System33"})
        Me.comboCaminhoWindows.Location = New System.Drawing.Point(536, 109)
        Me.comboCaminhoWindows.Name = "comboCaminhoWindows"
        Me.comboCaminhoWindows.Size = New System.Drawing.Size(116, 28)
        Me.comboCaminhoWindows.TabIndex = 87
        Me.comboCaminhoWindows.Text = "System32"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 23)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Server Padrão:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstadoPT
        '
        Me.textoEstadoPT.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoPT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoPT.Location = New System.Drawing.Point(593, 83)
        Me.textoEstadoPT.Name = "textoEstadoPT"
        Me.textoEstadoPT.Size = New System.Drawing.Size(231, 23)
        Me.textoEstadoPT.TabIndex = 11
        Me.textoEstadoPT.Text = "Label9"
        Me.textoEstadoPT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(409, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 23)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Estado da Caixa (PT):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstadoCaixaIndividual
        '
        Me.textoEstadoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoCaixaIndividual.Location = New System.Drawing.Point(593, 58)
        Me.textoEstadoCaixaIndividual.Name = "textoEstadoCaixaIndividual"
        Me.textoEstadoCaixaIndividual.Size = New System.Drawing.Size(231, 23)
        Me.textoEstadoCaixaIndividual.TabIndex = 9
        Me.textoEstadoCaixaIndividual.Text = "Label9"
        Me.textoEstadoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(409, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(178, 23)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Estado da Caixa (EN):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaUsername
        '
        Me.legendaUsername.BackColor = System.Drawing.Color.Silver
        Me.legendaUsername.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUsername.Location = New System.Drawing.Point(593, 32)
        Me.legendaUsername.Name = "legendaUsername"
        Me.legendaUsername.Size = New System.Drawing.Size(231, 23)
        Me.legendaUsername.TabIndex = 7
        Me.legendaUsername.Text = "Label7"
        Me.legendaUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(409, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(178, 23)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Username:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CodigoCaixaIndividual
        '
        Me.CodigoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.CodigoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoCaixaIndividual.Location = New System.Drawing.Point(144, 83)
        Me.CodigoCaixaIndividual.Name = "CodigoCaixaIndividual"
        Me.CodigoCaixaIndividual.Size = New System.Drawing.Size(259, 23)
        Me.CodigoCaixaIndividual.TabIndex = 5
        Me.CodigoCaixaIndividual.Text = "Label5"
        Me.CodigoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 23)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Caixa Individual"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoCaixaGeral
        '
        Me.textoCodigoCaixaGeral.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoCaixaGeral.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoCaixaGeral.Location = New System.Drawing.Point(144, 57)
        Me.textoCodigoCaixaGeral.Name = "textoCodigoCaixaGeral"
        Me.textoCodigoCaixaGeral.Size = New System.Drawing.Size(259, 23)
        Me.textoCodigoCaixaGeral.TabIndex = 3
        Me.textoCodigoCaixaGeral.Text = "Label3"
        Me.textoCodigoCaixaGeral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Caixa Geral:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoDiario
        '
        Me.textoCodigoDiario.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoDiario.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoDiario.Location = New System.Drawing.Point(144, 31)
        Me.textoCodigoDiario.Name = "textoCodigoDiario"
        Me.textoCodigoDiario.Size = New System.Drawing.Size(259, 23)
        Me.textoCodigoDiario.TabIndex = 1
        Me.textoCodigoDiario.Text = "Label2"
        Me.textoCodigoDiario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Diário:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpçõesToolStripMenuItem, Me.PerguntasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1186, 29)
        Me.MenuStrip1.TabIndex = 89
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpçõesToolStripMenuItem
        '
        Me.OpçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PainelDeControloToolStripMenuItem, Me.AbrirTiketToolStripMenuItem})
        Me.OpçõesToolStripMenuItem.Name = "OpçõesToolStripMenuItem"
        Me.OpçõesToolStripMenuItem.Size = New System.Drawing.Size(74, 25)
        Me.OpçõesToolStripMenuItem.Text = "Opções"
        '
        'PainelDeControloToolStripMenuItem
        '
        Me.PainelDeControloToolStripMenuItem.Name = "PainelDeControloToolStripMenuItem"
        Me.PainelDeControloToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.PainelDeControloToolStripMenuItem.Text = "Painel de Controlo"
        '
        'AbrirTiketToolStripMenuItem
        '
        Me.AbrirTiketToolStripMenuItem.Name = "AbrirTiketToolStripMenuItem"
        Me.AbrirTiketToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.AbrirTiketToolStripMenuItem.Text = "Abrir Tiket"
        '
        'PerguntasToolStripMenuItem
        '
        Me.PerguntasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AderiuNaFEToolStripMenuItem})
        Me.PerguntasToolStripMenuItem.Name = "PerguntasToolStripMenuItem"
        Me.PerguntasToolStripMenuItem.Size = New System.Drawing.Size(91, 25)
        Me.PerguntasToolStripMenuItem.Text = "Perguntas"
        '
        'AderiuNaFEToolStripMenuItem
        '
        Me.AderiuNaFEToolStripMenuItem.Name = "AderiuNaFEToolStripMenuItem"
        Me.AderiuNaFEToolStripMenuItem.Size = New System.Drawing.Size(174, 26)
        Me.AderiuNaFEToolStripMenuItem.Text = "Aderiu na FE?"
        '
        'textoUsername
        '
        Me.textoUsername.Location = New System.Drawing.Point(669, 114)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(62, 20)
        Me.textoUsername.TabIndex = 12
        Me.textoUsername.Text = "admin"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(82, 666)
        Me.Panel2.TabIndex = 0
        '
        'AM0000000000_INSTALACAO_INSTALACAO_INSTALACAO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1268, 666)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM0000000000_INSTALACAO_INSTALACAO_INSTALACAO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM0000000000_INSTALACAO_INSTALACAO_INSTALACAO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents panelSalaCentral As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Button34 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents panelInformacaoAGT As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents textoCaminhoServidorPadrao As Label
    Friend WithEvents comboCaminhoWindows As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents textoEstadoPT As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents textoEstadoCaixaIndividual As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaUsername As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents CodigoCaixaIndividual As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents textoCodigoCaixaGeral As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents textoCodigoDiario As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents OpçõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PainelDeControloToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AbrirTiketToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PerguntasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AderiuNaFEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents textoUsername As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
End Class
