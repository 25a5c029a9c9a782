<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmErroMAC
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmErroMAC))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textoMacsReal = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoVerDetalhes = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.botaoSair = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoEntrar = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1257, 630)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.textoMacsReal)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 50)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1257, 512)
        Me.Panel4.TabIndex = 2
        '
        'textoMacsReal
        '
        Me.textoMacsReal.BackColor = System.Drawing.Color.Silver
        Me.textoMacsReal.Dock = System.Windows.Forms.DockStyle.Top
        Me.textoMacsReal.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMacsReal.Location = New System.Drawing.Point(0, 0)
        Me.textoMacsReal.Name = "textoMacsReal"
        Me.textoMacsReal.Size = New System.Drawing.Size(1257, 52)
        Me.textoMacsReal.TabIndex = 20
        Me.textoMacsReal.Text = "NOTAMOS QUE O HARDWARE FOI MODIFICADO"
        Me.textoMacsReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.botaoSair)
        Me.Panel3.Controls.Add(Me.botaoEntrar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 562)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1257, 68)
        Me.Panel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1257, 50)
        Me.Panel2.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpçõesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1257, 30)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpçõesToolStripMenuItem
        '
        Me.OpçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoVerDetalhes})
        Me.OpçõesToolStripMenuItem.Name = "OpçõesToolStripMenuItem"
        Me.OpçõesToolStripMenuItem.Size = New System.Drawing.Size(74, 26)
        Me.OpçõesToolStripMenuItem.Text = "Opções"
        '
        'botaoVerDetalhes
        '
        Me.botaoVerDetalhes.Name = "botaoVerDetalhes"
        Me.botaoVerDetalhes.Size = New System.Drawing.Size(180, 26)
        Me.botaoVerDetalhes.Text = "Ver Detalhes"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1257, 52)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "POSSÍVEIS CAUSAS:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1257, 52)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "1 - O HD foi alterado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1257, 52)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "2 - A placa foi alterada"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1257, 52)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "3 - Alterou o nome do computador"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 260)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1257, 52)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "4 - Alterou a pla física de rede"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.botaoSair.ButtonText = "Fechar aplicação"
        Me.botaoSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoSair.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoSair.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoSair.IdleBorderThickness = 1
        Me.botaoSair.IdleCornerRadius = 20
        Me.botaoSair.IdleFillColor = System.Drawing.Color.White
        Me.botaoSair.IdleForecolor = System.Drawing.Color.Red
        Me.botaoSair.IdleLineColor = System.Drawing.Color.Red
        Me.botaoSair.Location = New System.Drawing.Point(13, 8)
        Me.botaoSair.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoSair.Name = "botaoSair"
        Me.botaoSair.Size = New System.Drawing.Size(191, 51)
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
        Me.botaoEntrar.ButtonText = "Entrar"
        Me.botaoEntrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoEntrar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEntrar.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.IdleBorderThickness = 1
        Me.botaoEntrar.IdleCornerRadius = 20
        Me.botaoEntrar.IdleFillColor = System.Drawing.Color.White
        Me.botaoEntrar.IdleForecolor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.IdleLineColor = System.Drawing.Color.SeaGreen
        Me.botaoEntrar.Location = New System.Drawing.Point(230, 8)
        Me.botaoEntrar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoEntrar.Name = "botaoEntrar"
        Me.botaoEntrar.Size = New System.Drawing.Size(171, 51)
        Me.botaoEntrar.TabIndex = 5
        Me.botaoEntrar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.botaoEntrar.Visible = False
        '
        'FrmErroMAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1257, 630)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmErroMAC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Controlo de Registo de Licença"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoMacsReal As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents OpçõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoVerDetalhes As ToolStripMenuItem
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents botaoSair As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents botaoEntrar As Bunifu.Framework.UI.BunifuThinButton2
End Class
