<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMonitorFACTURACAO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMonitorFACTURACAO))
        Me.panelCasa = New System.Windows.Forms.Panel()
        Me.panelSala = New System.Windows.Forms.Panel()
        Me.panelSalaPrincipal = New System.Windows.Forms.Panel()
        Me.lstLog = New System.Windows.Forms.ListBox()
        Me.panelSalaDireita = New System.Windows.Forms.Panel()
        Me.panelSalaEsquerda = New System.Windows.Forms.Panel()
        Me.botaoIniciarServidor1 = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoPararServidor1 = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.panelRodape = New System.Windows.Forms.Panel()
        Me.panelTopo = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AplicativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoIniciarServidor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoPararServidor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoSairDoAplicativo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaEnderecoIP = New System.Windows.Forms.Label()
        Me.BunifuThinButton21 = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.panelCasa.SuspendLayout()
        Me.panelSala.SuspendLayout()
        Me.panelSalaPrincipal.SuspendLayout()
        Me.panelSalaEsquerda.SuspendLayout()
        Me.panelTopo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelCasa
        '
        Me.panelCasa.BackColor = System.Drawing.Color.White
        Me.panelCasa.Controls.Add(Me.panelSala)
        Me.panelCasa.Controls.Add(Me.panelRodape)
        Me.panelCasa.Controls.Add(Me.panelTopo)
        Me.panelCasa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelCasa.Location = New System.Drawing.Point(0, 0)
        Me.panelCasa.Name = "panelCasa"
        Me.panelCasa.Size = New System.Drawing.Size(1108, 775)
        Me.panelCasa.TabIndex = 0
        '
        'panelSala
        '
        Me.panelSala.Controls.Add(Me.panelSalaPrincipal)
        Me.panelSala.Controls.Add(Me.panelSalaDireita)
        Me.panelSala.Controls.Add(Me.panelSalaEsquerda)
        Me.panelSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSala.Location = New System.Drawing.Point(0, 50)
        Me.panelSala.Name = "panelSala"
        Me.panelSala.Size = New System.Drawing.Size(1108, 654)
        Me.panelSala.TabIndex = 4
        '
        'panelSalaPrincipal
        '
        Me.panelSalaPrincipal.Controls.Add(Me.lstLog)
        Me.panelSalaPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaPrincipal.Location = New System.Drawing.Point(201, 0)
        Me.panelSalaPrincipal.Name = "panelSalaPrincipal"
        Me.panelSalaPrincipal.Size = New System.Drawing.Size(711, 654)
        Me.panelSalaPrincipal.TabIndex = 4
        '
        'lstLog
        '
        Me.lstLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstLog.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLog.FormattingEnabled = True
        Me.lstLog.ItemHeight = 22
        Me.lstLog.Location = New System.Drawing.Point(0, 0)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(711, 654)
        Me.lstLog.TabIndex = 18
        '
        'panelSalaDireita
        '
        Me.panelSalaDireita.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelSalaDireita.Location = New System.Drawing.Point(912, 0)
        Me.panelSalaDireita.Name = "panelSalaDireita"
        Me.panelSalaDireita.Size = New System.Drawing.Size(196, 654)
        Me.panelSalaDireita.TabIndex = 3
        Me.panelSalaDireita.Visible = False
        '
        'panelSalaEsquerda
        '
        Me.panelSalaEsquerda.Controls.Add(Me.BunifuThinButton21)
        Me.panelSalaEsquerda.Controls.Add(Me.botaoIniciarServidor1)
        Me.panelSalaEsquerda.Controls.Add(Me.botaoPararServidor1)
        Me.panelSalaEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelSalaEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.panelSalaEsquerda.Name = "panelSalaEsquerda"
        Me.panelSalaEsquerda.Size = New System.Drawing.Size(201, 654)
        Me.panelSalaEsquerda.TabIndex = 2
        '
        'botaoIniciarServidor1
        '
        Me.botaoIniciarServidor1.ActiveBorderThickness = 1
        Me.botaoIniciarServidor1.ActiveCornerRadius = 20
        Me.botaoIniciarServidor1.ActiveFillColor = System.Drawing.Color.SeaGreen
        Me.botaoIniciarServidor1.ActiveForecolor = System.Drawing.Color.White
        Me.botaoIniciarServidor1.ActiveLineColor = System.Drawing.Color.SeaGreen
        Me.botaoIniciarServidor1.BackColor = System.Drawing.Color.White
        Me.botaoIniciarServidor1.BackgroundImage = CType(resources.GetObject("botaoIniciarServidor1.BackgroundImage"), System.Drawing.Image)
        Me.botaoIniciarServidor1.ButtonText = "LIGAR SERVIDOR"
        Me.botaoIniciarServidor1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoIniciarServidor1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoIniciarServidor1.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoIniciarServidor1.IdleBorderThickness = 1
        Me.botaoIniciarServidor1.IdleCornerRadius = 20
        Me.botaoIniciarServidor1.IdleFillColor = System.Drawing.Color.White
        Me.botaoIniciarServidor1.IdleForecolor = System.Drawing.Color.SeaGreen
        Me.botaoIniciarServidor1.IdleLineColor = System.Drawing.Color.SeaGreen
        Me.botaoIniciarServidor1.Location = New System.Drawing.Point(10, 8)
        Me.botaoIniciarServidor1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoIniciarServidor1.Name = "botaoIniciarServidor1"
        Me.botaoIniciarServidor1.Size = New System.Drawing.Size(184, 50)
        Me.botaoIniciarServidor1.TabIndex = 23
        Me.botaoIniciarServidor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoPararServidor1
        '
        Me.botaoPararServidor1.ActiveBorderThickness = 1
        Me.botaoPararServidor1.ActiveCornerRadius = 20
        Me.botaoPararServidor1.ActiveFillColor = System.Drawing.Color.Red
        Me.botaoPararServidor1.ActiveForecolor = System.Drawing.Color.White
        Me.botaoPararServidor1.ActiveLineColor = System.Drawing.Color.Red
        Me.botaoPararServidor1.BackColor = System.Drawing.Color.White
        Me.botaoPararServidor1.BackgroundImage = CType(resources.GetObject("botaoPararServidor1.BackgroundImage"), System.Drawing.Image)
        Me.botaoPararServidor1.ButtonText = "PARAR SERVIDOR"
        Me.botaoPararServidor1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoPararServidor1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPararServidor1.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoPararServidor1.IdleBorderThickness = 1
        Me.botaoPararServidor1.IdleCornerRadius = 20
        Me.botaoPararServidor1.IdleFillColor = System.Drawing.Color.White
        Me.botaoPararServidor1.IdleForecolor = System.Drawing.Color.Red
        Me.botaoPararServidor1.IdleLineColor = System.Drawing.Color.Red
        Me.botaoPararServidor1.Location = New System.Drawing.Point(13, 65)
        Me.botaoPararServidor1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.botaoPararServidor1.Name = "botaoPararServidor1"
        Me.botaoPararServidor1.Size = New System.Drawing.Size(181, 50)
        Me.botaoPararServidor1.TabIndex = 24
        Me.botaoPararServidor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelRodape
        '
        Me.panelRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelRodape.Location = New System.Drawing.Point(0, 704)
        Me.panelRodape.Name = "panelRodape"
        Me.panelRodape.Size = New System.Drawing.Size(1108, 71)
        Me.panelRodape.TabIndex = 3
        '
        'panelTopo
        '
        Me.panelTopo.Controls.Add(Me.Panel1)
        Me.panelTopo.Controls.Add(Me.Panel2)
        Me.panelTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTopo.Location = New System.Drawing.Point(0, 0)
        Me.panelTopo.Name = "panelTopo"
        Me.panelTopo.Size = New System.Drawing.Size(1108, 50)
        Me.panelTopo.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(835, 50)
        Me.Panel1.TabIndex = 3
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicativoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(835, 35)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AplicativoToolStripMenuItem
        '
        Me.AplicativoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoIniciarServidor2, Me.botaoPararServidor2, Me.botaoSairDoAplicativo})
        Me.AplicativoToolStripMenuItem.Name = "AplicativoToolStripMenuItem"
        Me.AplicativoToolStripMenuItem.Size = New System.Drawing.Size(117, 31)
        Me.AplicativoToolStripMenuItem.Text = "Aplicativo"
        '
        'botaoIniciarServidor2
        '
        Me.botaoIniciarServidor2.Name = "botaoIniciarServidor2"
        Me.botaoIniciarServidor2.Size = New System.Drawing.Size(247, 32)
        Me.botaoIniciarServidor2.Text = "Iniciar Servidor"
        '
        'botaoPararServidor2
        '
        Me.botaoPararServidor2.Name = "botaoPararServidor2"
        Me.botaoPararServidor2.Size = New System.Drawing.Size(247, 32)
        Me.botaoPararServidor2.Text = "Parar Servidor"
        '
        'botaoSairDoAplicativo
        '
        Me.botaoSairDoAplicativo.Name = "botaoSairDoAplicativo"
        Me.botaoSairDoAplicativo.Size = New System.Drawing.Size(247, 32)
        Me.botaoSairDoAplicativo.Text = "Sair do Aplicativo"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Info
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.legendaEnderecoIP)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(835, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(273, 50)
        Me.Panel2.TabIndex = 2
        '
        'legendaEnderecoIP
        '
        Me.legendaEnderecoIP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaEnderecoIP.Font = New System.Drawing.Font("Century Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEnderecoIP.Location = New System.Drawing.Point(0, 0)
        Me.legendaEnderecoIP.Name = "legendaEnderecoIP"
        Me.legendaEnderecoIP.Size = New System.Drawing.Size(269, 46)
        Me.legendaEnderecoIP.TabIndex = 0
        Me.legendaEnderecoIP.Text = "000.000.000.000"
        Me.legendaEnderecoIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BunifuThinButton21
        '
        Me.BunifuThinButton21.ActiveBorderThickness = 1
        Me.BunifuThinButton21.ActiveCornerRadius = 20
        Me.BunifuThinButton21.ActiveFillColor = System.Drawing.Color.Red
        Me.BunifuThinButton21.ActiveForecolor = System.Drawing.Color.White
        Me.BunifuThinButton21.ActiveLineColor = System.Drawing.Color.Red
        Me.BunifuThinButton21.BackColor = System.Drawing.Color.White
        Me.BunifuThinButton21.BackgroundImage = CType(resources.GetObject("BunifuThinButton21.BackgroundImage"), System.Drawing.Image)
        Me.BunifuThinButton21.ButtonText = "SAIR"
        Me.BunifuThinButton21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuThinButton21.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuThinButton21.ForeColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.IdleBorderThickness = 1
        Me.BunifuThinButton21.IdleCornerRadius = 20
        Me.BunifuThinButton21.IdleFillColor = System.Drawing.Color.White
        Me.BunifuThinButton21.IdleForecolor = System.Drawing.Color.Red
        Me.BunifuThinButton21.IdleLineColor = System.Drawing.Color.Red
        Me.BunifuThinButton21.Location = New System.Drawing.Point(13, 159)
        Me.BunifuThinButton21.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BunifuThinButton21.Name = "BunifuThinButton21"
        Me.BunifuThinButton21.Size = New System.Drawing.Size(181, 50)
        Me.BunifuThinButton21.TabIndex = 25
        Me.BunifuThinButton21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmMonitorFACTURACAO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 775)
        Me.ControlBox = False
        Me.Controls.Add(Me.panelCasa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmMonitorFACTURACAO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Monitor de Vendas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panelCasa.ResumeLayout(False)
        Me.panelSala.ResumeLayout(False)
        Me.panelSalaPrincipal.ResumeLayout(False)
        Me.panelSalaEsquerda.ResumeLayout(False)
        Me.panelTopo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelCasa As System.Windows.Forms.Panel
    Friend WithEvents panelSala As System.Windows.Forms.Panel
    Friend WithEvents panelSalaPrincipal As System.Windows.Forms.Panel
    Friend WithEvents panelSalaDireita As System.Windows.Forms.Panel
    Friend WithEvents panelSalaEsquerda As System.Windows.Forms.Panel
    Friend WithEvents panelRodape As System.Windows.Forms.Panel
    Friend WithEvents panelTopo As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents legendaEnderecoIP As System.Windows.Forms.Label
    Friend WithEvents lstLog As ListBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents AplicativoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoIniciarServidor2 As ToolStripMenuItem
    Friend WithEvents botaoPararServidor2 As ToolStripMenuItem
    Friend WithEvents botaoSairDoAplicativo As ToolStripMenuItem
    Friend WithEvents botaoPararServidor1 As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents botaoIniciarServidor1 As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents BunifuThinButton21 As Bunifu.Framework.UI.BunifuThinButton2
End Class
