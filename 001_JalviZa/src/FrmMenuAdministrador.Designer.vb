<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuAdministrador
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuAdministrador))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panelSala = New System.Windows.Forms.Panel()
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
        Me.ClientesPorProvínciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesPorTipoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AplicaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairDaAplicaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.Panel3.Size = New System.Drawing.Size(1245, 663)
        Me.Panel3.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.panelSala)
        Me.Panel2.Controls.Add(Me.contentorEsquerda)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1245, 603)
        Me.Panel2.TabIndex = 1
        '
        'panelSala
        '
        Me.panelSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSala.Location = New System.Drawing.Point(145, 0)
        Me.panelSala.Name = "panelSala"
        Me.panelSala.Size = New System.Drawing.Size(1100, 603)
        Me.panelSala.TabIndex = 1
        '
        'contentorEsquerda
        '
        Me.contentorEsquerda.Controls.Add(Me.menuCompleto)
        Me.contentorEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorEsquerda.Name = "contentorEsquerda"
        Me.contentorEsquerda.Size = New System.Drawing.Size(145, 603)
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
        Me.menuCompleto.Size = New System.Drawing.Size(130, 603)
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
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesPorProvínciaToolStripMenuItem, Me.ClientesPorTipoToolStripMenuItem})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(127, 55)
        Me.ToolStripDropDownButton1.Text = "Clientes"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ClientesPorProvínciaToolStripMenuItem
        '
        Me.ClientesPorProvínciaToolStripMenuItem.Name = "ClientesPorProvínciaToolStripMenuItem"
        Me.ClientesPorProvínciaToolStripMenuItem.Size = New System.Drawing.Size(242, 24)
        Me.ClientesPorProvínciaToolStripMenuItem.Text = "Clientes Por Província"
        '
        'ClientesPorTipoToolStripMenuItem
        '
        Me.ClientesPorTipoToolStripMenuItem.Name = "ClientesPorTipoToolStripMenuItem"
        Me.ClientesPorTipoToolStripMenuItem.Size = New System.Drawing.Size(242, 24)
        Me.ClientesPorTipoToolStripMenuItem.Text = "Clientes Por Tipo"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1245, 60)
        Me.Panel1.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.MenuStrip1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1245, 60)
        Me.Panel7.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicaçãoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1245, 32)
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
        'FrmMenuAdministrador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 663)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "FrmMenuAdministrador"
        Me.Text = "FrmMenuAdministrador"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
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
    Friend WithEvents panelSala As Panel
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
    Friend WithEvents ClientesPorProvínciaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClientesPorTipoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents AplicaçãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SairDaAplicaçãoToolStripMenuItem As ToolStripMenuItem
End Class
