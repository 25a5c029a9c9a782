<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmConfigLogoAGT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfigLogoAGT))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.QuadroLogotipoAGT = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCominhoLogoAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.botaoVoltar = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoContinuar = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.QuadroLogotipoAGT, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(519, 622)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.LinkLabel2)
        Me.Panel4.Controls.Add(Me.LinkLabel1)
        Me.Panel4.Controls.Add(Me.QuadroLogotipoAGT)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 46)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(519, 501)
        Me.Panel4.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 436)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(519, 65)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Esta logo é necessária, pois ela aparecerá no Código QR de todos documentos da fa" &
    "cturação electrónica"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.Red
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel2.Location = New System.Drawing.Point(263, 389)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(219, 16)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Buscar no Computador (Alternativo)"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(3, 385)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(232, 22)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Baixar Agora (Recomendado)"
        '
        'QuadroLogotipoAGT
        '
        Me.QuadroLogotipoAGT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.QuadroLogotipoAGT.Dock = System.Windows.Forms.DockStyle.Top
        Me.QuadroLogotipoAGT.Location = New System.Drawing.Point(0, 0)
        Me.QuadroLogotipoAGT.Name = "QuadroLogotipoAGT"
        Me.QuadroLogotipoAGT.Size = New System.Drawing.Size(519, 367)
        Me.QuadroLogotipoAGT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.QuadroLogotipoAGT.TabIndex = 0
        Me.QuadroLogotipoAGT.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Controls.Add(Me.botaoVoltar)
        Me.Panel3.Controls.Add(Me.botaoContinuar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 547)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(519, 75)
        Me.Panel3.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeCominhoLogoAGT, Me.ToolStripStatusLabel1, Me.rodapeConexao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 53)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(519, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(127, 17)
        Me.ToolStripStatusLabel3.Text = "Caminho da Logo AGT"
        '
        'rodapeCominhoLogoAGT
        '
        Me.rodapeCominhoLogoAGT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCominhoLogoAGT.Name = "rodapeCominhoLogoAGT"
        Me.rodapeCominhoLogoAGT.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCominhoLogoAGT.Text = "Vazio"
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
        'botaoVoltar
        '
        Me.botaoVoltar.ActiveBorderThickness = 1
        Me.botaoVoltar.ActiveCornerRadius = 20
        Me.botaoVoltar.ActiveFillColor = System.Drawing.Color.Red
        Me.botaoVoltar.ActiveForecolor = System.Drawing.Color.White
        Me.botaoVoltar.ActiveLineColor = System.Drawing.Color.Red
        Me.botaoVoltar.BackColor = System.Drawing.SystemColors.Control
        Me.botaoVoltar.BackgroundImage = CType(resources.GetObject("botaoVoltar.BackgroundImage"), System.Drawing.Image)
        Me.botaoVoltar.ButtonText = "CANCELAR"
        Me.botaoVoltar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVoltar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVoltar.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoVoltar.IdleBorderThickness = 1
        Me.botaoVoltar.IdleCornerRadius = 20
        Me.botaoVoltar.IdleFillColor = System.Drawing.Color.White
        Me.botaoVoltar.IdleForecolor = System.Drawing.Color.Red
        Me.botaoVoltar.IdleLineColor = System.Drawing.Color.Red
        Me.botaoVoltar.Location = New System.Drawing.Point(97, 5)
        Me.botaoVoltar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoVoltar.Name = "botaoVoltar"
        Me.botaoVoltar.Size = New System.Drawing.Size(150, 48)
        Me.botaoVoltar.TabIndex = 6
        Me.botaoVoltar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoContinuar
        '
        Me.botaoContinuar.ActiveBorderThickness = 1
        Me.botaoContinuar.ActiveCornerRadius = 20
        Me.botaoContinuar.ActiveFillColor = System.Drawing.Color.SeaGreen
        Me.botaoContinuar.ActiveForecolor = System.Drawing.Color.White
        Me.botaoContinuar.ActiveLineColor = System.Drawing.Color.SeaGreen
        Me.botaoContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.botaoContinuar.BackgroundImage = CType(resources.GetObject("botaoContinuar.BackgroundImage"), System.Drawing.Image)
        Me.botaoContinuar.ButtonText = "AVANÇAR"
        Me.botaoContinuar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoContinuar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoContinuar.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoContinuar.IdleBorderThickness = 1
        Me.botaoContinuar.IdleCornerRadius = 20
        Me.botaoContinuar.IdleFillColor = System.Drawing.Color.White
        Me.botaoContinuar.IdleForecolor = System.Drawing.Color.SeaGreen
        Me.botaoContinuar.IdleLineColor = System.Drawing.Color.SeaGreen
        Me.botaoContinuar.Location = New System.Drawing.Point(277, 5)
        Me.botaoContinuar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoContinuar.Name = "botaoContinuar"
        Me.botaoContinuar.Size = New System.Drawing.Size(166, 48)
        Me.botaoContinuar.TabIndex = 5
        Me.botaoContinuar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(519, 46)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(519, 46)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VERIFICAÇÃO DE LOGO DA AGT"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmConfigLogoAGT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 622)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmConfigLogoAGT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Verificação de Requisitos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.QuadroLogotipoAGT, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents botaoVoltar As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents botaoContinuar As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents QuadroLogotipoAGT As PictureBox
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Public WithEvents rodapeCominhoLogoAGT As ToolStripStatusLabel
    Public WithEvents rodapeConexao As ToolStripStatusLabel
End Class
