<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPainelDeCONTROLO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPainelDeCONTROLO))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorEsquerda = New System.Windows.Forms.Panel()
        Me.menuCompleto = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoInicio = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuClientes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFornecedor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoVoltar = New System.Windows.Forms.ToolStripButton()
        Me.botaoVoltarSeparador = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.botaoFacturacaoElectronica = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoInformacaotributaria = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AplicaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairDaAplicaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panelSalaCentral.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.contentorEsquerda.SuspendLayout()
        Me.menuCompleto.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1207, 630)
        Me.Panel3.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.panelSalaCentral)
        Me.Panel2.Controls.Add(Me.contentorEsquerda)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1207, 570)
        Me.Panel2.TabIndex = 1
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.Controls.Add(Me.StatusStrip1)
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(145, 0)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(1062, 570)
        Me.panelSalaCentral.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeConexao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1062, 22)
        Me.StatusStrip1.TabIndex = 1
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
        Me.rodapeConexao.ForeColor = System.Drawing.Color.Red
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeConexao.Text = "Vazio"
        '
        'contentorEsquerda
        '
        Me.contentorEsquerda.Controls.Add(Me.menuCompleto)
        Me.contentorEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorEsquerda.Name = "contentorEsquerda"
        Me.contentorEsquerda.Size = New System.Drawing.Size(145, 570)
        Me.contentorEsquerda.TabIndex = 0
        '
        'menuCompleto
        '
        Me.menuCompleto.Dock = System.Windows.Forms.DockStyle.Left
        Me.menuCompleto.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuCompleto.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menuCompleto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator10, Me.botaoInicio, Me.ToolStripSeparator6, Me.menuClientes, Me.ToolStripSeparator1, Me.menuFornecedor, Me.ToolStripSeparator11, Me.botaoVoltar, Me.botaoVoltarSeparador, Me.ToolStripDropDownButton1})
        Me.menuCompleto.Location = New System.Drawing.Point(0, 0)
        Me.menuCompleto.Name = "menuCompleto"
        Me.menuCompleto.Size = New System.Drawing.Size(130, 570)
        Me.menuCompleto.TabIndex = 1
        Me.menuCompleto.Text = "ToolStrip1"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(127, 6)
        '
        'botaoInicio
        '
        Me.botaoInicio.Image = CType(resources.GetObject("botaoInicio.Image"), System.Drawing.Image)
        Me.botaoInicio.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoInicio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoInicio.Name = "botaoInicio"
        Me.botaoInicio.Size = New System.Drawing.Size(127, 56)
        Me.botaoInicio.Text = "INÍCIO"
        Me.botaoInicio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(127, 6)
        '
        'menuClientes
        '
        Me.menuClientes.Image = CType(resources.GetObject("menuClientes.Image"), System.Drawing.Image)
        Me.menuClientes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.menuClientes.ImageTransparentColor = System.Drawing.Color.Yellow
        Me.menuClientes.Name = "menuClientes"
        Me.menuClientes.Size = New System.Drawing.Size(127, 56)
        Me.menuClientes.Text = "CLIENTES"
        Me.menuClientes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.menuClientes.ToolTipText = "Ir para encomendas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(127, 6)
        '
        'menuFornecedor
        '
        Me.menuFornecedor.Image = CType(resources.GetObject("menuFornecedor.Image"), System.Drawing.Image)
        Me.menuFornecedor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.menuFornecedor.ImageTransparentColor = System.Drawing.Color.Yellow
        Me.menuFornecedor.Name = "menuFornecedor"
        Me.menuFornecedor.Size = New System.Drawing.Size(127, 56)
        Me.menuFornecedor.Text = "FORNECEDORES"
        Me.menuFornecedor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.menuFornecedor.ToolTipText = "Ir para encomendas"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(127, 6)
        '
        'botaoVoltar
        '
        Me.botaoVoltar.Image = CType(resources.GetObject("botaoVoltar.Image"), System.Drawing.Image)
        Me.botaoVoltar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoVoltar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoVoltar.Name = "botaoVoltar"
        Me.botaoVoltar.Size = New System.Drawing.Size(127, 56)
        Me.botaoVoltar.Text = "VOLTAR"
        Me.botaoVoltar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.botaoVoltar.ToolTipText = "Voltar para o mega-menu"
        '
        'botaoVoltarSeparador
        '
        Me.botaoVoltarSeparador.Name = "botaoVoltarSeparador"
        Me.botaoVoltarSeparador.Size = New System.Drawing.Size(127, 6)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoFacturacaoElectronica, Me.botaoInformacaotributaria})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(127, 55)
        Me.ToolStripDropDownButton1.Text = "ESTADO/AGT"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoFacturacaoElectronica
        '
        Me.botaoFacturacaoElectronica.Name = "botaoFacturacaoElectronica"
        Me.botaoFacturacaoElectronica.Size = New System.Drawing.Size(258, 24)
        Me.botaoFacturacaoElectronica.Text = "Facturação Electrónica"
        '
        'botaoInformacaotributaria
        '
        Me.botaoInformacaotributaria.Name = "botaoInformacaotributaria"
        Me.botaoInformacaotributaria.Size = New System.Drawing.Size(258, 24)
        Me.botaoInformacaotributaria.Text = "Informação Trinutária"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1207, 60)
        Me.Panel1.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.MenuStrip1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1207, 60)
        Me.Panel7.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicaçãoToolStripMenuItem, Me.EstadoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1207, 32)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AplicaçãoToolStripMenuItem
        '
        Me.AplicaçãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SairDaAplicaçãoToolStripMenuItem})
        Me.AplicaçãoToolStripMenuItem.Image = CType(resources.GetObject("AplicaçãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AplicaçãoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AplicaçãoToolStripMenuItem.Name = "AplicaçãoToolStripMenuItem"
        Me.AplicaçãoToolStripMenuItem.Size = New System.Drawing.Size(142, 28)
        Me.AplicaçãoToolStripMenuItem.Text = "Aplicação"
        '
        'SairDaAplicaçãoToolStripMenuItem
        '
        Me.SairDaAplicaçãoToolStripMenuItem.Image = CType(resources.GetObject("SairDaAplicaçãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SairDaAplicaçãoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SairDaAplicaçãoToolStripMenuItem.Name = "SairDaAplicaçãoToolStripMenuItem"
        Me.SairDaAplicaçãoToolStripMenuItem.Size = New System.Drawing.Size(251, 30)
        Me.SairDaAplicaçãoToolStripMenuItem.Text = "Sair da Aplicação"
        '
        'EstadoToolStripMenuItem
        '
        Me.EstadoToolStripMenuItem.Name = "EstadoToolStripMenuItem"
        Me.EstadoToolStripMenuItem.Size = New System.Drawing.Size(84, 28)
        Me.EstadoToolStripMenuItem.Text = "Estado"
        '
        'FrmPainelDeCONTROLO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1207, 630)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "FrmPainelDeCONTROLO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Painel de Controlo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.panelSalaCentral.ResumeLayout(False)
        Me.panelSalaCentral.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.contentorEsquerda.ResumeLayout(False)
        Me.contentorEsquerda.PerformLayout()
        Me.menuCompleto.ResumeLayout(False)
        Me.menuCompleto.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents panelSalaCentral As Panel
    Friend WithEvents contentorEsquerda As Panel
    Friend WithEvents menuCompleto As ToolStrip
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents botaoInicio As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents menuClientes As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents menuFornecedor As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents botaoVoltar As ToolStripButton
    Friend WithEvents botaoVoltarSeparador As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents botaoFacturacaoElectronica As ToolStripMenuItem
    Friend WithEvents botaoInformacaotributaria As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents AplicaçãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SairDaAplicaçãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeConexao As ToolStripStatusLabel
    Friend WithEvents EstadoToolStripMenuItem As ToolStripMenuItem
End Class
