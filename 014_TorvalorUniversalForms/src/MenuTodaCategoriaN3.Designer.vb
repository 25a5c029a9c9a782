<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuTodaCategoriaN3
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuTodaCategoriaN3))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.paginaMicroCategorias = New System.Windows.Forms.TabPage()
        Me.panelMicroCategorias = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEstamosEmTeste = New System.Windows.Forms.ToolStripStatusLabel()
        Me.paginaCategorias = New System.Windows.Forms.TabPage()
        Me.panelCategorias = New System.Windows.Forms.Panel()
        Me.paginaSuperCategorias = New System.Windows.Forms.TabPage()
        Me.panelSuperCategorias = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.rodapeNivelDeCategorias = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1.SuspendLayout()
        Me.paginaMicroCategorias.SuspendLayout()
        Me.panelMicroCategorias.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.paginaCategorias.SuspendLayout()
        Me.paginaSuperCategorias.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.paginaMicroCategorias)
        Me.TabControl1.Controls.Add(Me.paginaCategorias)
        Me.TabControl1.Controls.Add(Me.paginaSuperCategorias)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(157, 25)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(787, 331)
        Me.TabControl1.TabIndex = 0
        '
        'paginaMicroCategorias
        '
        Me.paginaMicroCategorias.Controls.Add(Me.panelMicroCategorias)
        Me.paginaMicroCategorias.ImageIndex = 0
        Me.paginaMicroCategorias.Location = New System.Drawing.Point(4, 29)
        Me.paginaMicroCategorias.Name = "paginaMicroCategorias"
        Me.paginaMicroCategorias.Padding = New System.Windows.Forms.Padding(3)
        Me.paginaMicroCategorias.Size = New System.Drawing.Size(779, 298)
        Me.paginaMicroCategorias.TabIndex = 0
        Me.paginaMicroCategorias.Text = "SUB-CATEGORIAS"
        Me.paginaMicroCategorias.UseVisualStyleBackColor = True
        '
        'panelMicroCategorias
        '
        Me.panelMicroCategorias.Controls.Add(Me.StatusStrip1)
        Me.panelMicroCategorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelMicroCategorias.Location = New System.Drawing.Point(3, 3)
        Me.panelMicroCategorias.Name = "panelMicroCategorias"
        Me.panelMicroCategorias.Size = New System.Drawing.Size(773, 292)
        Me.panelMicroCategorias.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.rodapeStringDeConexao, Me.ToolStripStatusLabel5, Me.rodapeEstamosEmTeste, Me.ToolStripStatusLabel2, Me.rodapeNivelDeCategorias})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 270)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(773, 22)
        Me.StatusStrip1.TabIndex = 287
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(104, 17)
        Me.ToolStripStatusLabel4.Text = "StringDeConexao: "
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeStringDeConexao.ForeColor = System.Drawing.Color.Red
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel5.Text = "Em teste: "
        '
        'rodapeEstamosEmTeste
        '
        Me.rodapeEstamosEmTeste.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEstamosEmTeste.ForeColor = System.Drawing.Color.Red
        Me.rodapeEstamosEmTeste.Name = "rodapeEstamosEmTeste"
        Me.rodapeEstamosEmTeste.Size = New System.Drawing.Size(34, 17)
        Me.rodapeEstamosEmTeste.Text = "False"
        '
        'paginaCategorias
        '
        Me.paginaCategorias.Controls.Add(Me.panelCategorias)
        Me.paginaCategorias.ImageIndex = 1
        Me.paginaCategorias.Location = New System.Drawing.Point(4, 29)
        Me.paginaCategorias.Name = "paginaCategorias"
        Me.paginaCategorias.Padding = New System.Windows.Forms.Padding(3)
        Me.paginaCategorias.Size = New System.Drawing.Size(779, 298)
        Me.paginaCategorias.TabIndex = 1
        Me.paginaCategorias.Text = "CATEGORIA DE PRODUTOS"
        Me.paginaCategorias.UseVisualStyleBackColor = True
        '
        'panelCategorias
        '
        Me.panelCategorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelCategorias.Location = New System.Drawing.Point(3, 3)
        Me.panelCategorias.Name = "panelCategorias"
        Me.panelCategorias.Size = New System.Drawing.Size(773, 292)
        Me.panelCategorias.TabIndex = 1
        '
        'paginaSuperCategorias
        '
        Me.paginaSuperCategorias.Controls.Add(Me.panelSuperCategorias)
        Me.paginaSuperCategorias.ImageIndex = 2
        Me.paginaSuperCategorias.Location = New System.Drawing.Point(4, 29)
        Me.paginaSuperCategorias.Name = "paginaSuperCategorias"
        Me.paginaSuperCategorias.Size = New System.Drawing.Size(779, 298)
        Me.paginaSuperCategorias.TabIndex = 2
        Me.paginaSuperCategorias.Text = "SUPER CATEGORIAS"
        Me.paginaSuperCategorias.UseVisualStyleBackColor = True
        '
        'panelSuperCategorias
        '
        Me.panelSuperCategorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSuperCategorias.Location = New System.Drawing.Point(0, 0)
        Me.panelSuperCategorias.Name = "panelSuperCategorias"
        Me.panelSuperCategorias.Size = New System.Drawing.Size(779, 298)
        Me.panelSuperCategorias.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "SaladaA32.png")
        Me.ImageList1.Images.SetKeyName(1, "CextoA32.png")
        Me.ImageList1.Images.SetKeyName(2, "SacolaA32.png")
        '
        'rodapeNivelDeCategorias
        '
        Me.rodapeNivelDeCategorias.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNivelDeCategorias.ForeColor = System.Drawing.Color.Red
        Me.rodapeNivelDeCategorias.Name = "rodapeNivelDeCategorias"
        Me.rodapeNivelDeCategorias.Size = New System.Drawing.Size(14, 17)
        Me.rodapeNivelDeCategorias.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(48, 17)
        Me.ToolStripStatusLabel2.Text = " Níveis: "
        '
        'MenuTodaCategoriaN3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "MenuTodaCategoria"
        Me.Size = New System.Drawing.Size(787, 331)
        Me.TabControl1.ResumeLayout(False)
        Me.paginaMicroCategorias.ResumeLayout(False)
        Me.panelMicroCategorias.ResumeLayout(False)
        Me.panelMicroCategorias.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.paginaCategorias.ResumeLayout(False)
        Me.paginaSuperCategorias.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents paginaMicroCategorias As System.Windows.Forms.TabPage
    Friend WithEvents paginaCategorias As System.Windows.Forms.TabPage
    Friend WithEvents panelMicroCategorias As System.Windows.Forms.Panel
    Friend WithEvents panelCategorias As System.Windows.Forms.Panel
    Friend WithEvents paginaSuperCategorias As System.Windows.Forms.TabPage
    Friend WithEvents panelSuperCategorias As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeEstamosEmTeste As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeNivelDeCategorias As System.Windows.Forms.ToolStripStatusLabel

End Class
