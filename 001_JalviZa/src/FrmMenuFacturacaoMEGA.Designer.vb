<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuFacturacaoMEGA
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuFacturacaoMEGA))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminhoWimdows = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BunifuTileButton1 = New Bunifu.Framework.UI.BunifuTileButton()
        Me.botaoAGT = New Bunifu.Framework.UI.BunifuTileButton()
        Me.botaoVendaServicos = New Bunifu.Framework.UI.BunifuTileButton()
        Me.botaoVendaProduto = New Bunifu.Framework.UI.BunifuTileButton()
        Me.menuSair = New Bunifu.Framework.UI.BunifuTileButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.legendaNomeEMpresa = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panelInformacaoAGT = New System.Windows.Forms.Panel()
        Me.botaoRegistarLicenca = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 573)
        Me.Panel1.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.StatusStrip1)
        Me.Panel4.Controls.Add(Me.BunifuTileButton1)
        Me.Panel4.Controls.Add(Me.botaoAGT)
        Me.Panel4.Controls.Add(Me.botaoVendaServicos)
        Me.Panel4.Controls.Add(Me.botaoVendaProduto)
        Me.Panel4.Controls.Add(Me.menuSair)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 53)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 489)
        Me.Panel4.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCaminhoWimdows})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 467)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(992, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(118, 17)
        Me.ToolStripStatusLabel1.Text = "Caminho Wimdows: "
        '
        'rodapeCaminhoWimdows
        '
        Me.rodapeCaminhoWimdows.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCaminhoWimdows.Name = "rodapeCaminhoWimdows"
        Me.rodapeCaminhoWimdows.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCaminhoWimdows.Text = "Vazio"
        '
        'BunifuTileButton1
        '
        Me.BunifuTileButton1.BackColor = System.Drawing.Color.SeaGreen
        Me.BunifuTileButton1.color = System.Drawing.Color.SeaGreen
        Me.BunifuTileButton1.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.BunifuTileButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTileButton1.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuTileButton1.ForeColor = System.Drawing.Color.White
        Me.BunifuTileButton1.Image = CType(resources.GetObject("BunifuTileButton1.Image"), System.Drawing.Image)
        Me.BunifuTileButton1.ImagePosition = 21
        Me.BunifuTileButton1.ImageZoom = 50
        Me.BunifuTileButton1.LabelPosition = 43
        Me.BunifuTileButton1.LabelText = "ENVIO - F. E"
        Me.BunifuTileButton1.Location = New System.Drawing.Point(601, 239)
        Me.BunifuTileButton1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.BunifuTileButton1.Name = "BunifuTileButton1"
        Me.BunifuTileButton1.Size = New System.Drawing.Size(268, 183)
        Me.BunifuTileButton1.TabIndex = 8
        '
        'botaoAGT
        '
        Me.botaoAGT.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoAGT.color = System.Drawing.Color.SeaGreen
        Me.botaoAGT.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.botaoAGT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoAGT.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoAGT.ForeColor = System.Drawing.Color.White
        Me.botaoAGT.Image = CType(resources.GetObject("botaoAGT.Image"), System.Drawing.Image)
        Me.botaoAGT.ImagePosition = 21
        Me.botaoAGT.ImageZoom = 50
        Me.botaoAGT.LabelPosition = 43
        Me.botaoAGT.LabelText = "PAINEL DE CONTROLO"
        Me.botaoAGT.Location = New System.Drawing.Point(319, 239)
        Me.botaoAGT.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.botaoAGT.Name = "botaoAGT"
        Me.botaoAGT.Size = New System.Drawing.Size(268, 183)
        Me.botaoAGT.TabIndex = 7
        '
        'botaoVendaServicos
        '
        Me.botaoVendaServicos.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoVendaServicos.color = System.Drawing.Color.SeaGreen
        Me.botaoVendaServicos.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.botaoVendaServicos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVendaServicos.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVendaServicos.ForeColor = System.Drawing.Color.White
        Me.botaoVendaServicos.Image = CType(resources.GetObject("botaoVendaServicos.Image"), System.Drawing.Image)
        Me.botaoVendaServicos.ImagePosition = 21
        Me.botaoVendaServicos.ImageZoom = 50
        Me.botaoVendaServicos.LabelPosition = 43
        Me.botaoVendaServicos.LabelText = "SERVIÇOS"
        Me.botaoVendaServicos.Location = New System.Drawing.Point(319, 44)
        Me.botaoVendaServicos.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.botaoVendaServicos.Name = "botaoVendaServicos"
        Me.botaoVendaServicos.Size = New System.Drawing.Size(268, 183)
        Me.botaoVendaServicos.TabIndex = 6
        '
        'botaoVendaProduto
        '
        Me.botaoVendaProduto.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoVendaProduto.color = System.Drawing.Color.SeaGreen
        Me.botaoVendaProduto.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.botaoVendaProduto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVendaProduto.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVendaProduto.ForeColor = System.Drawing.Color.White
        Me.botaoVendaProduto.Image = CType(resources.GetObject("botaoVendaProduto.Image"), System.Drawing.Image)
        Me.botaoVendaProduto.ImagePosition = 21
        Me.botaoVendaProduto.ImageZoom = 50
        Me.botaoVendaProduto.LabelPosition = 43
        Me.botaoVendaProduto.LabelText = "VENDAS"
        Me.botaoVendaProduto.Location = New System.Drawing.Point(37, 44)
        Me.botaoVendaProduto.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.botaoVendaProduto.Name = "botaoVendaProduto"
        Me.botaoVendaProduto.Size = New System.Drawing.Size(268, 183)
        Me.botaoVendaProduto.TabIndex = 5
        '
        'menuSair
        '
        Me.menuSair.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.menuSair.color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.menuSair.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.menuSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.menuSair.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuSair.ForeColor = System.Drawing.Color.Black
        Me.menuSair.Image = CType(resources.GetObject("menuSair.Image"), System.Drawing.Image)
        Me.menuSair.ImagePosition = 21
        Me.menuSair.ImageZoom = 50
        Me.menuSair.LabelPosition = 43
        Me.menuSair.LabelText = "SAIR"
        Me.menuSair.Location = New System.Drawing.Point(37, 239)
        Me.menuSair.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.menuSair.Name = "menuSair"
        Me.menuSair.Size = New System.Drawing.Size(268, 183)
        Me.menuSair.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.botaoRegistarLicenca)
        Me.Panel3.Controls.Add(Me.legendaNomeEMpresa)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 542)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(992, 31)
        Me.Panel3.TabIndex = 3
        '
        'legendaNomeEMpresa
        '
        Me.legendaNomeEMpresa.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaNomeEMpresa.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeEMpresa.Location = New System.Drawing.Point(527, 0)
        Me.legendaNomeEMpresa.Name = "legendaNomeEMpresa"
        Me.legendaNomeEMpresa.Size = New System.Drawing.Size(465, 31)
        Me.legendaNomeEMpresa.TabIndex = 9
        Me.legendaNomeEMpresa.Text = "Informação sobre facturação  electrónica"
        Me.legendaNomeEMpresa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 31)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Informação sobre facturação  electrónica"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.panelInformacaoAGT)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(992, 53)
        Me.Panel2.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(545, 53)
        Me.Panel6.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(545, 53)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "OS MEUS MÓDULOS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelInformacaoAGT
        '
        Me.panelInformacaoAGT.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelInformacaoAGT.Location = New System.Drawing.Point(545, 0)
        Me.panelInformacaoAGT.Name = "panelInformacaoAGT"
        Me.panelInformacaoAGT.Size = New System.Drawing.Size(447, 53)
        Me.panelInformacaoAGT.TabIndex = 0
        '
        'botaoRegistarLicenca
        '
        Me.botaoRegistarLicenca.AutoSize = True
        Me.botaoRegistarLicenca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoRegistarLicenca.Location = New System.Drawing.Point(339, 7)
        Me.botaoRegistarLicenca.Name = "botaoRegistarLicenca"
        Me.botaoRegistarLicenca.Size = New System.Drawing.Size(59, 16)
        Me.botaoRegistarLicenca.TabIndex = 10
        Me.botaoRegistarLicenca.TabStop = True
        Me.botaoRegistarLicenca.Text = "Registar"
        '
        'FrmMenuFacturacaoMEGA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmMenuFacturacaoMEGA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Mega Menu"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents botaoVendaServicos As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents botaoVendaProduto As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents menuSair As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents Label2 As Label
    Friend WithEvents botaoAGT As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents Panel6 As Panel
    Friend WithEvents panelInformacaoAGT As Panel
    Friend WithEvents legendaNomeEMpresa As Label
    Friend WithEvents BunifuTileButton1 As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeCaminhoWimdows As ToolStripStatusLabel
    Friend WithEvents botaoRegistarLicenca As LinkLabel
End Class
