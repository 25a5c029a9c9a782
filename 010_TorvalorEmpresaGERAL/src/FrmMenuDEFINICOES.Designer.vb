<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuDEFINICOES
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuDEFINICOES))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.barradeMenuEsquerdo = New System.Windows.Forms.ToolStrip()
        Me.botaoPaginaInical = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoDefinicoesAplicativo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.subMenuServicos = New System.Windows.Forms.ToolStripButton()
        Me.subMenuClientes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoFacturaManual = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.barradeMenuEsquerdo.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1201, 704)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.panelSalaCentral)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 41)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1201, 608)
        Me.Panel4.TabIndex = 2
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(237, 0)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(964, 608)
        Me.panelSalaCentral.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.barradeMenuEsquerdo)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(237, 608)
        Me.Panel5.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 649)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1201, 55)
        Me.Panel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1201, 41)
        Me.Panel2.TabIndex = 0
        '
        'barradeMenuEsquerdo
        '
        Me.barradeMenuEsquerdo.Dock = System.Windows.Forms.DockStyle.Left
        Me.barradeMenuEsquerdo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barradeMenuEsquerdo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.barradeMenuEsquerdo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoPaginaInical, Me.ToolStripSeparator1, Me.botaoDefinicoesAplicativo, Me.ToolStripButton2, Me.subMenuServicos, Me.subMenuClientes, Me.ToolStripSeparator2, Me.ToolStripSeparator4, Me.ToolStripButton6, Me.ToolStripSeparator3, Me.botaoFacturaManual})
        Me.barradeMenuEsquerdo.Location = New System.Drawing.Point(0, 0)
        Me.barradeMenuEsquerdo.Name = "barradeMenuEsquerdo"
        Me.barradeMenuEsquerdo.Size = New System.Drawing.Size(130, 608)
        Me.barradeMenuEsquerdo.TabIndex = 1
        Me.barradeMenuEsquerdo.Text = "ToolStrip1"
        '
        'botaoPaginaInical
        '
        Me.botaoPaginaInical.Image = CType(resources.GetObject("botaoPaginaInical.Image"), System.Drawing.Image)
        Me.botaoPaginaInical.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoPaginaInical.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoPaginaInical.Name = "botaoPaginaInical"
        Me.botaoPaginaInical.Size = New System.Drawing.Size(127, 60)
        Me.botaoPaginaInical.Text = "INÍCIO"
        Me.botaoPaginaInical.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(127, 6)
        '
        'botaoDefinicoesAplicativo
        '
        Me.botaoDefinicoesAplicativo.Image = CType(resources.GetObject("botaoDefinicoesAplicativo.Image"), System.Drawing.Image)
        Me.botaoDefinicoesAplicativo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoDefinicoesAplicativo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoDefinicoesAplicativo.Name = "botaoDefinicoesAplicativo"
        Me.botaoDefinicoesAplicativo.Size = New System.Drawing.Size(127, 60)
        Me.botaoDefinicoesAplicativo.Text = "APLICATIVO"
        Me.botaoDefinicoesAplicativo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(127, 60)
        Me.ToolStripButton2.Text = "PRÓ-FORMAS"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'subMenuServicos
        '
        Me.subMenuServicos.Image = CType(resources.GetObject("subMenuServicos.Image"), System.Drawing.Image)
        Me.subMenuServicos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.subMenuServicos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.subMenuServicos.Name = "subMenuServicos"
        Me.subMenuServicos.Size = New System.Drawing.Size(127, 60)
        Me.subMenuServicos.Text = "SERVIÇOS"
        Me.subMenuServicos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'subMenuClientes
        '
        Me.subMenuClientes.Image = CType(resources.GetObject("subMenuClientes.Image"), System.Drawing.Image)
        Me.subMenuClientes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.subMenuClientes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.subMenuClientes.Name = "subMenuClientes"
        Me.subMenuClientes.Size = New System.Drawing.Size(127, 60)
        Me.subMenuClientes.Text = "CLIENTES"
        Me.subMenuClientes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(127, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(127, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(127, 60)
        Me.ToolStripButton6.Text = "ESTATÍSTICA"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(127, 6)
        '
        'botaoFacturaManual
        '
        Me.botaoFacturaManual.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.botaoFacturaManual.Image = CType(resources.GetObject("botaoFacturaManual.Image"), System.Drawing.Image)
        Me.botaoFacturaManual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoFacturaManual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoFacturaManual.Name = "botaoFacturaManual"
        Me.botaoFacturaManual.Size = New System.Drawing.Size(127, 60)
        Me.botaoFacturaManual.Text = "FT MANUAIS"
        Me.botaoFacturaManual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel7, Me.rodapeTipoItem, Me.ToolStripStatusLabel2, Me.rodapeConexao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 33)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1201, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel7.Text = "Item: "
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoItem.ForeColor = System.Drawing.Color.Purple
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoItem.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel2.Text = "Conexão: "
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeConexao.ForeColor = System.Drawing.Color.Purple
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeConexao.Text = "Vazio"
        '
        'FrmMenuDEFINICOES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 704)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FrmMenuDEFINICOES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONFIGURAÇÕES  DO APLICATIVO"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.barradeMenuEsquerdo.ResumeLayout(False)
        Me.barradeMenuEsquerdo.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents panelSalaCentral As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents barradeMenuEsquerdo As System.Windows.Forms.ToolStrip
    Friend WithEvents botaoPaginaInical As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoDefinicoesAplicativo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents subMenuServicos As System.Windows.Forms.ToolStripButton
    Friend WithEvents subMenuClientes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFacturaManual As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeTipoItem As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeConexao As System.Windows.Forms.ToolStripStatusLabel
End Class
