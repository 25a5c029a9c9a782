<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfigChavePRODUTOR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfigChavePRODUTOR))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaCaminhoDaLogo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.botaoSair = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoEntrar = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.textoChavePublica = New System.Windows.Forms.RichTextBox()
        Me.textoChavePrivada = New System.Windows.Forms.RichTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(769, 349)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.LinkLabel1)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 35)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(769, 248)
        Me.Panel4.TabIndex = 2
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(13, 150)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(70, 22)
        Me.LinkLabel1.TabIndex = 66
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Corrigir"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(769, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Contacte o Suporte da empresa produtora."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(769, 131)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Controls.Add(Me.botaoSair)
        Me.Panel3.Controls.Add(Me.botaoEntrar)
        Me.Panel3.Controls.Add(Me.textoChavePublica)
        Me.Panel3.Controls.Add(Me.textoChavePrivada)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 283)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(769, 66)
        Me.Panel3.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeConexao, Me.ToolStripStatusLabel2, Me.legendaCaminhoDaLogo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 44)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(769, 22)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel1.Text = "Conexão:"
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeConexao.ForeColor = System.Drawing.Color.Blue
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeConexao.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(105, 17)
        Me.ToolStripStatusLabel2.Text = "Caminho da Logo:"
        '
        'legendaCaminhoDaLogo
        '
        Me.legendaCaminhoDaLogo.Name = "legendaCaminhoDaLogo"
        Me.legendaCaminhoDaLogo.Size = New System.Drawing.Size(34, 17)
        Me.legendaCaminhoDaLogo.Text = "Vazio"
        '
        'botaoSair
        '
        Me.botaoSair.ActiveBorderThickness = 1
        Me.botaoSair.ActiveCornerRadius = 20
        Me.botaoSair.ActiveFillColor = System.Drawing.Color.Red
        Me.botaoSair.ActiveForecolor = System.Drawing.Color.White
        Me.botaoSair.ActiveLineColor = System.Drawing.Color.Red
        Me.botaoSair.BackColor = System.Drawing.SystemColors.Control
        Me.botaoSair.BackgroundImage = CType(resources.GetObject("botaoSair.BackgroundImage"), System.Drawing.Image)
        Me.botaoSair.ButtonText = "CANCELAR"
        Me.botaoSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoSair.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoSair.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoSair.IdleBorderThickness = 1
        Me.botaoSair.IdleCornerRadius = 20
        Me.botaoSair.IdleFillColor = System.Drawing.Color.White
        Me.botaoSair.IdleForecolor = System.Drawing.Color.Red
        Me.botaoSair.IdleLineColor = System.Drawing.Color.Red
        Me.botaoSair.Location = New System.Drawing.Point(175, 8)
        Me.botaoSair.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoSair.Name = "botaoSair"
        Me.botaoSair.Size = New System.Drawing.Size(150, 48)
        Me.botaoSair.TabIndex = 6
        Me.botaoSair.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoEntrar
        '
        Me.botaoEntrar.ActiveBorderThickness = 1
        Me.botaoEntrar.ActiveCornerRadius = 20
        Me.botaoEntrar.ActiveFillColor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.ActiveForecolor = System.Drawing.Color.White
        Me.botaoEntrar.ActiveLineColor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.BackColor = System.Drawing.SystemColors.Control
        Me.botaoEntrar.BackgroundImage = CType(resources.GetObject("botaoEntrar.BackgroundImage"), System.Drawing.Image)
        Me.botaoEntrar.ButtonText = "AVANÇAR"
        Me.botaoEntrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoEntrar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEntrar.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.IdleBorderThickness = 1
        Me.botaoEntrar.IdleCornerRadius = 20
        Me.botaoEntrar.IdleFillColor = System.Drawing.Color.White
        Me.botaoEntrar.IdleForecolor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.IdleLineColor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.Location = New System.Drawing.Point(355, 8)
        Me.botaoEntrar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoEntrar.Name = "botaoEntrar"
        Me.botaoEntrar.Size = New System.Drawing.Size(166, 48)
        Me.botaoEntrar.TabIndex = 5
        Me.botaoEntrar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoChavePublica
        '
        Me.textoChavePublica.Location = New System.Drawing.Point(17, 6)
        Me.textoChavePublica.Name = "textoChavePublica"
        Me.textoChavePublica.Size = New System.Drawing.Size(49, 39)
        Me.textoChavePublica.TabIndex = 64
        Me.textoChavePublica.Text = resources.GetString("textoChavePublica.Text")
        Me.textoChavePublica.Visible = False
        '
        'textoChavePrivada
        '
        Me.textoChavePrivada.Location = New System.Drawing.Point(72, 6)
        Me.textoChavePrivada.Name = "textoChavePrivada"
        Me.textoChavePrivada.Size = New System.Drawing.Size(53, 39)
        Me.textoChavePrivada.TabIndex = 63
        Me.textoChavePrivada.Text = resources.GetString("textoChavePrivada.Text")
        Me.textoChavePrivada.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(769, 35)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(769, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VERIFICAÇÃO DOS DADOS DO PRODUTOR"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmConfigChavePRODUTOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 349)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmConfigChavePRODUTOR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Validação da adesão à Facturação Electrónica"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents botaoSair As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents botaoEntrar As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents textoChavePublica As RichTextBox
    Friend WithEvents textoChavePrivada As RichTextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeConexao As ToolStripStatusLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents legendaCaminhoDaLogo As ToolStripStatusLabel
End Class
