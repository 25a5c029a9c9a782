<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F02MicroCategoriaProdutoSoN2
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F02MicroCategoriaProdutoSoN2))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelRODAPE = New System.Windows.Forms.Panel()
        Me.textoDesignacao = New System.Windows.Forms.TextBox()
        Me.legendaNenhumaCategoria = New System.Windows.Forms.Label()
        Me.botaoCategoria = New System.Windows.Forms.PictureBox()
        Me.legendaCategoria = New System.Windows.Forms.Label()
        Me.ComboCategorias = New System.Windows.Forms.ComboBox()
        Me.selectorEspiracao = New System.Windows.Forms.CheckBox()
        Me.BunifuThinButton21 = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.botaoAdd = New Bunifu.Framework.UI.BunifuThinButton2()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEstamosEmTeste = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCategoria = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoMicroCategoria = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1.SuspendLayout
        Me.panelRODAPE.SuspendLayout
        CType(Me.botaoCategoria,System.ComponentModel.ISupportInitialize).BeginInit
        Me.StatusStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(236, 34)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(235, 30)
        Me.ToolStripMenuItem1.Text = "Excluir Categoria"
        '
        'panelRODAPE
        '
        Me.panelRODAPE.BackColor = System.Drawing.Color.White
        Me.panelRODAPE.Controls.Add(Me.textoDesignacao)
        Me.panelRODAPE.Controls.Add(Me.legendaNenhumaCategoria)
        Me.panelRODAPE.Controls.Add(Me.botaoCategoria)
        Me.panelRODAPE.Controls.Add(Me.legendaCategoria)
        Me.panelRODAPE.Controls.Add(Me.ComboCategorias)
        Me.panelRODAPE.Controls.Add(Me.selectorEspiracao)
        Me.panelRODAPE.Controls.Add(Me.BunifuThinButton21)
        Me.panelRODAPE.Controls.Add(Me.botaoAdd)
        Me.panelRODAPE.Controls.Add(Me.Label1)
        Me.panelRODAPE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelRODAPE.Location = New System.Drawing.Point(0, 0)
        Me.panelRODAPE.Name = "panelRODAPE"
        Me.panelRODAPE.Size = New System.Drawing.Size(653, 277)
        Me.panelRODAPE.TabIndex = 73
        '
        'textoDesignacao
        '
        Me.textoDesignacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.textoDesignacao.Location = New System.Drawing.Point(134, 70)
        Me.textoDesignacao.Name = "textoDesignacao"
        Me.textoDesignacao.Size = New System.Drawing.Size(347, 22)
        Me.textoDesignacao.TabIndex = 288
        '
        'legendaNenhumaCategoria
        '
        Me.legendaNenhumaCategoria.BackColor = System.Drawing.Color.Transparent
        Me.legendaNenhumaCategoria.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.legendaNenhumaCategoria.ForeColor = System.Drawing.Color.Red
        Me.legendaNenhumaCategoria.Location = New System.Drawing.Point(230, 98)
        Me.legendaNenhumaCategoria.Name = "legendaNenhumaCategoria"
        Me.legendaNenhumaCategoria.Size = New System.Drawing.Size(266, 19)
        Me.legendaNenhumaCategoria.TabIndex = 286
        Me.legendaNenhumaCategoria.Text = "Nenhuma Subcategoria encontrada"
        Me.legendaNenhumaCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.legendaNenhumaCategoria.Visible = false
        '
        'botaoCategoria
        '
        Me.botaoCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCategoria.Image = CType(resources.GetObject("botaoCategoria.Image"),System.Drawing.Image)
        Me.botaoCategoria.Location = New System.Drawing.Point(488, 41)
        Me.botaoCategoria.Name = "botaoCategoria"
        Me.botaoCategoria.Size = New System.Drawing.Size(24, 25)
        Me.botaoCategoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.botaoCategoria.TabIndex = 285
        Me.botaoCategoria.TabStop = false
        '
        'legendaCategoria
        '
        Me.legendaCategoria.BackColor = System.Drawing.Color.Transparent
        Me.legendaCategoria.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.legendaCategoria.Location = New System.Drawing.Point(4, 41)
        Me.legendaCategoria.Name = "legendaCategoria"
        Me.legendaCategoria.Size = New System.Drawing.Size(125, 25)
        Me.legendaCategoria.TabIndex = 166
        Me.legendaCategoria.Text = "Categoria:"
        Me.legendaCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboCategorias
        '
        Me.ComboCategorias.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ComboCategorias.FormattingEnabled = true
        Me.ComboCategorias.Location = New System.Drawing.Point(134, 41)
        Me.ComboCategorias.Name = "ComboCategorias"
        Me.ComboCategorias.Size = New System.Drawing.Size(347, 25)
        Me.ComboCategorias.TabIndex = 165
        '
        'selectorEspiracao
        '
        Me.selectorEspiracao.AutoSize = true
        Me.selectorEspiracao.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.selectorEspiracao.Location = New System.Drawing.Point(7, 98)
        Me.selectorEspiracao.Name = "selectorEspiracao"
        Me.selectorEspiracao.Size = New System.Drawing.Size(194, 17)
        Me.selectorEspiracao.TabIndex = 160
        Me.selectorEspiracao.Text = "Os produtos desta categoria expiram"
        Me.selectorEspiracao.UseVisualStyleBackColor = true
        '
        'BunifuThinButton21
        '
        Me.BunifuThinButton21.ActiveBorderThickness = 1
        Me.BunifuThinButton21.ActiveCornerRadius = 20
        Me.BunifuThinButton21.ActiveFillColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.ActiveForecolor = System.Drawing.Color.White
        Me.BunifuThinButton21.ActiveLineColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.BackColor = System.Drawing.Color.White
        Me.BunifuThinButton21.BackgroundImage = CType(resources.GetObject("BunifuThinButton21.BackgroundImage"),System.Drawing.Image)
        Me.BunifuThinButton21.ButtonText = "Gravar"
        Me.BunifuThinButton21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuThinButton21.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BunifuThinButton21.ForeColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.IdleBorderThickness = 1
        Me.BunifuThinButton21.IdleCornerRadius = 20
        Me.BunifuThinButton21.IdleFillColor = System.Drawing.Color.White
        Me.BunifuThinButton21.IdleForecolor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.IdleLineColor = System.Drawing.Color.SeaGreen
        Me.BunifuThinButton21.Location = New System.Drawing.Point(235, 125)
        Me.BunifuThinButton21.Margin = New System.Windows.Forms.Padding(4)
        Me.BunifuThinButton21.Name = "BunifuThinButton21"
        Me.BunifuThinButton21.Size = New System.Drawing.Size(109, 40)
        Me.BunifuThinButton21.TabIndex = 159
        Me.BunifuThinButton21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoAdd
        '
        Me.botaoAdd.ActiveBorderThickness = 1
        Me.botaoAdd.ActiveCornerRadius = 20
        Me.botaoAdd.ActiveFillColor = System.Drawing.Color.Red
        Me.botaoAdd.ActiveForecolor = System.Drawing.Color.White
        Me.botaoAdd.ActiveLineColor = System.Drawing.Color.Red
        Me.botaoAdd.BackColor = System.Drawing.Color.White
        Me.botaoAdd.BackgroundImage = CType(resources.GetObject("botaoAdd.BackgroundImage"),System.Drawing.Image)
        Me.botaoAdd.ButtonText = "Cancelar"
        Me.botaoAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoAdd.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.botaoAdd.ForeColor = System.Drawing.Color.SeaGreen
        Me.botaoAdd.IdleBorderThickness = 1
        Me.botaoAdd.IdleCornerRadius = 20
        Me.botaoAdd.IdleFillColor = System.Drawing.Color.White
        Me.botaoAdd.IdleForecolor = System.Drawing.Color.Red
        Me.botaoAdd.IdleLineColor = System.Drawing.Color.Red
        Me.botaoAdd.Location = New System.Drawing.Point(108, 125)
        Me.botaoAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.botaoAdd.Name = "botaoAdd"
        Me.botaoAdd.Size = New System.Drawing.Size(105, 40)
        Me.botaoAdd.TabIndex = 158
        Me.botaoAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 22)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Sub-categoria:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.rodapeStringDeConexao, Me.ToolStripStatusLabel5, Me.rodapeEstamosEmTeste, Me.ToolStripStatusLabel2, Me.rodapeCodigoCategoria, Me.ToolStripStatusLabel1, Me.rodapeCodigoMicroCategoria})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 255)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(653, 22)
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
        Me.rodapeStringDeConexao.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.rodapeEstamosEmTeste.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rodapeEstamosEmTeste.ForeColor = System.Drawing.Color.Red
        Me.rodapeEstamosEmTeste.Name = "rodapeEstamosEmTeste"
        Me.rodapeEstamosEmTeste.Size = New System.Drawing.Size(34, 17)
        Me.rodapeEstamosEmTeste.Text = "False"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel2.Text = "  Id Categoria: "
        '
        'rodapeCodigoCategoria
        '
        Me.rodapeCodigoCategoria.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rodapeCodigoCategoria.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoCategoria.Name = "rodapeCodigoCategoria"
        Me.rodapeCodigoCategoria.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCategoria.Text = "Vazio"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(78, 17)
        Me.ToolStripStatusLabel1.Text = "Id Micro Cat: "
        '
        'rodapeCodigoMicroCategoria
        '
        Me.rodapeCodigoMicroCategoria.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rodapeCodigoMicroCategoria.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoMicroCategoria.Name = "rodapeCodigoMicroCategoria"
        Me.rodapeCodigoMicroCategoria.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoMicroCategoria.Text = "Vazio"
        '
        'F02MicroCategoriaProdutoSoN2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 277)
        Me.ControlBox = false
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.panelRODAPE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "F02MicroCategoriaProdutoSoN2"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Registo de Sub-categoria"
        Me.ContextMenuStrip1.ResumeLayout(false)
        Me.panelRODAPE.ResumeLayout(false)
        Me.panelRODAPE.PerformLayout
        CType(Me.botaoCategoria,System.ComponentModel.ISupportInitialize).EndInit
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelRODAPE As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BunifuThinButton21 As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents botaoAdd As Bunifu.Framework.UI.BunifuThinButton2
    Friend WithEvents selectorEspiracao As System.Windows.Forms.CheckBox
    Friend WithEvents legendaCategoria As System.Windows.Forms.Label
    Friend WithEvents ComboCategorias As System.Windows.Forms.ComboBox
    Friend WithEvents botaoCategoria As System.Windows.Forms.PictureBox
    Friend WithEvents legendaNenhumaCategoria As System.Windows.Forms.Label
    Friend WithEvents textoDesignacao As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeEstamosEmTeste As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoCategoria As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoMicroCategoria As System.Windows.Forms.ToolStripStatusLabel
End Class
