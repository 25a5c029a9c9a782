<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDIreitosSeleccionados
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDIreitosSeleccionados))
        Me.panelGeral = New System.Windows.Forms.Panel()
        Me.panelCentral = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.botaoRestaurarPrivilegio = New System.Windows.Forms.LinkLabel()
        Me.botaoExcluirTodosRegistos = New System.Windows.Forms.Button()
        Me.botaoExcluirUmRegisto = New System.Windows.Forms.Button()
        Me.botaoAdicionarTodosRegistos = New System.Windows.Forms.Button()
        Me.botaoAdicionarUmRegisto = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.panelRodape = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboModulo = New System.Windows.Forms.ComboBox()
        Me.panelTopo = New System.Windows.Forms.Panel()
        Me.textoNomeCompleto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoCategoria = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoNomedeUsuario = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCategoria = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEmTeste = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panelGeral.SuspendLayout()
        Me.panelCentral.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelRodape.SuspendLayout()
        Me.panelTopo.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelGeral
        '
        Me.panelGeral.Controls.Add(Me.panelCentral)
        Me.panelGeral.Controls.Add(Me.panelRodape)
        Me.panelGeral.Controls.Add(Me.panelTopo)
        Me.panelGeral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelGeral.Location = New System.Drawing.Point(0, 0)
        Me.panelGeral.Name = "panelGeral"
        Me.panelGeral.Size = New System.Drawing.Size(687, 629)
        Me.panelGeral.TabIndex = 0
        '
        'panelCentral
        '
        Me.panelCentral.BackColor = System.Drawing.Color.White
        Me.panelCentral.Controls.Add(Me.Panel3)
        Me.panelCentral.Controls.Add(Me.Panel1)
        Me.panelCentral.Controls.Add(Me.Panel2)
        Me.panelCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelCentral.Location = New System.Drawing.Point(0, 61)
        Me.panelCentral.Name = "panelCentral"
        Me.panelCentral.Size = New System.Drawing.Size(687, 525)
        Me.panelCentral.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.botaoRestaurarPrivilegio)
        Me.Panel3.Controls.Add(Me.botaoExcluirTodosRegistos)
        Me.Panel3.Controls.Add(Me.botaoExcluirUmRegisto)
        Me.Panel3.Controls.Add(Me.botaoAdicionarTodosRegistos)
        Me.Panel3.Controls.Add(Me.botaoAdicionarUmRegisto)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(301, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(85, 525)
        Me.Panel3.TabIndex = 3
        '
        'botaoRestaurarPrivilegio
        '
        Me.botaoRestaurarPrivilegio.AutoSize = True
        Me.botaoRestaurarPrivilegio.Location = New System.Drawing.Point(16, 270)
        Me.botaoRestaurarPrivilegio.Name = "botaoRestaurarPrivilegio"
        Me.botaoRestaurarPrivilegio.Size = New System.Drawing.Size(53, 13)
        Me.botaoRestaurarPrivilegio.TabIndex = 4
        Me.botaoRestaurarPrivilegio.TabStop = True
        Me.botaoRestaurarPrivilegio.Text = "Restaurar"
        '
        'botaoExcluirTodosRegistos
        '
        Me.botaoExcluirTodosRegistos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoExcluirTodosRegistos.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExcluirTodosRegistos.Location = New System.Drawing.Point(6, 137)
        Me.botaoExcluirTodosRegistos.Name = "botaoExcluirTodosRegistos"
        Me.botaoExcluirTodosRegistos.Size = New System.Drawing.Size(69, 28)
        Me.botaoExcluirTodosRegistos.TabIndex = 3
        Me.botaoExcluirTodosRegistos.Text = "<<"
        Me.botaoExcluirTodosRegistos.UseVisualStyleBackColor = True
        '
        'botaoExcluirUmRegisto
        '
        Me.botaoExcluirUmRegisto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoExcluirUmRegisto.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExcluirUmRegisto.ForeColor = System.Drawing.Color.Green
        Me.botaoExcluirUmRegisto.Location = New System.Drawing.Point(6, 103)
        Me.botaoExcluirUmRegisto.Name = "botaoExcluirUmRegisto"
        Me.botaoExcluirUmRegisto.Size = New System.Drawing.Size(69, 28)
        Me.botaoExcluirUmRegisto.TabIndex = 2
        Me.botaoExcluirUmRegisto.Text = "<"
        Me.botaoExcluirUmRegisto.UseVisualStyleBackColor = True
        '
        'botaoAdicionarTodosRegistos
        '
        Me.botaoAdicionarTodosRegistos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoAdicionarTodosRegistos.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoAdicionarTodosRegistos.Location = New System.Drawing.Point(6, 52)
        Me.botaoAdicionarTodosRegistos.Name = "botaoAdicionarTodosRegistos"
        Me.botaoAdicionarTodosRegistos.Size = New System.Drawing.Size(69, 28)
        Me.botaoAdicionarTodosRegistos.TabIndex = 1
        Me.botaoAdicionarTodosRegistos.Text = ">>"
        Me.botaoAdicionarTodosRegistos.UseVisualStyleBackColor = True
        '
        'botaoAdicionarUmRegisto
        '
        Me.botaoAdicionarUmRegisto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoAdicionarUmRegisto.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoAdicionarUmRegisto.ForeColor = System.Drawing.Color.Green
        Me.botaoAdicionarUmRegisto.Location = New System.Drawing.Point(6, 18)
        Me.botaoAdicionarUmRegisto.Name = "botaoAdicionarUmRegisto"
        Me.botaoAdicionarUmRegisto.Size = New System.Drawing.Size(69, 28)
        Me.botaoAdicionarUmRegisto.TabIndex = 0
        Me.botaoAdicionarUmRegisto.Text = ">"
        Me.botaoAdicionarUmRegisto.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(386, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(301, 525)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListBox2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(301, 525)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "O QUE ESTE UTILIZADOR PODE FAZER??"
        '
        'ListBox2
        '
        Me.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ForeColor = System.Drawing.Color.Green
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 17
        Me.ListBox2.Location = New System.Drawing.Point(3, 18)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(295, 504)
        Me.ListBox2.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(301, 525)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 525)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "O QUE ESTE UTILIZADOR NÃO PODE FAZER??"
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(3, 18)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(295, 504)
        Me.ListBox1.TabIndex = 1
        '
        'panelRodape
        '
        Me.panelRodape.Controls.Add(Me.rodape)
        Me.panelRodape.Controls.Add(Me.Label2)
        Me.panelRodape.Controls.Add(Me.comboModulo)
        Me.panelRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelRodape.Location = New System.Drawing.Point(0, 586)
        Me.panelRodape.Name = "panelRodape"
        Me.panelRodape.Size = New System.Drawing.Size(687, 43)
        Me.panelRodape.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "MÓDULO:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboModulo
        '
        Me.comboModulo.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboModulo.FormattingEnabled = True
        Me.comboModulo.Location = New System.Drawing.Point(90, 7)
        Me.comboModulo.Name = "comboModulo"
        Me.comboModulo.Size = New System.Drawing.Size(238, 25)
        Me.comboModulo.TabIndex = 4
        Me.comboModulo.Text = "Todos"
        '
        'panelTopo
        '
        Me.panelTopo.BackColor = System.Drawing.Color.White
        Me.panelTopo.Controls.Add(Me.textoNomeCompleto)
        Me.panelTopo.Controls.Add(Me.Label4)
        Me.panelTopo.Controls.Add(Me.textoCategoria)
        Me.panelTopo.Controls.Add(Me.Label3)
        Me.panelTopo.Controls.Add(Me.textoNomedeUsuario)
        Me.panelTopo.Controls.Add(Me.Label1)
        Me.panelTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTopo.Location = New System.Drawing.Point(0, 0)
        Me.panelTopo.Name = "panelTopo"
        Me.panelTopo.Size = New System.Drawing.Size(687, 61)
        Me.panelTopo.TabIndex = 0
        '
        'textoNomeCompleto
        '
        Me.textoNomeCompleto.BackColor = System.Drawing.Color.Transparent
        Me.textoNomeCompleto.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeCompleto.Location = New System.Drawing.Point(6, 31)
        Me.textoNomeCompleto.Name = "textoNomeCompleto"
        Me.textoNomeCompleto.Size = New System.Drawing.Size(224, 19)
        Me.textoNomeCompleto.TabIndex = 5
        Me.textoNomeCompleto.Text = "---"
        Me.textoNomeCompleto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 19)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Nome completo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoCategoria
        '
        Me.textoCategoria.BackColor = System.Drawing.Color.Transparent
        Me.textoCategoria.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCategoria.Location = New System.Drawing.Point(388, 31)
        Me.textoCategoria.Name = "textoCategoria"
        Me.textoCategoria.Size = New System.Drawing.Size(163, 19)
        Me.textoCategoria.TabIndex = 3
        Me.textoCategoria.Text = "---"
        Me.textoCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(388, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Categoria:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoNomedeUsuario
        '
        Me.textoNomedeUsuario.BackColor = System.Drawing.Color.Transparent
        Me.textoNomedeUsuario.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomedeUsuario.Location = New System.Drawing.Point(250, 31)
        Me.textoNomedeUsuario.Name = "textoNomedeUsuario"
        Me.textoNomedeUsuario.Size = New System.Drawing.Size(125, 19)
        Me.textoNomedeUsuario.TabIndex = 1
        Me.textoNomedeUsuario.Text = "---"
        Me.textoNomedeUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(250, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Utilizador:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeStringDeConexao, Me.ToolStripStatusLabel4, Me.rodapeCodigoCategoria, Me.ToolStripStatusLabel1, Me.rodapeEmTeste})
        Me.rodape.Location = New System.Drawing.Point(0, 21)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(687, 22)
        Me.rodape.TabIndex = 6
        Me.rodape.Text = "StatusStrip1"
        Me.rodape.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(104, 17)
        Me.ToolStripStatusLabel3.Text = "StringDeConexao: "
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Size = New System.Drawing.Size(35, 17)
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel4.Text = "Categoria: "
        '
        'rodapeCodigoCategoria
        '
        Me.rodapeCodigoCategoria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCategoria.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoCategoria.Name = "rodapeCodigoCategoria"
        Me.rodapeCodigoCategoria.Size = New System.Drawing.Size(37, 17)
        Me.rodapeCodigoCategoria.Text = "Novo"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel1.Text = "Em teste: "
        '
        'rodapeEmTeste
        '
        Me.rodapeEmTeste.Name = "rodapeEmTeste"
        Me.rodapeEmTeste.Size = New System.Drawing.Size(35, 17)
        Me.rodapeEmTeste.Text = "Vazio"
        '
        'FrmDIreitosSeleccionados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 629)
        Me.Controls.Add(Me.panelGeral)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDIreitosSeleccionados"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Privilégios"
        Me.panelGeral.ResumeLayout(False)
        Me.panelCentral.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.panelRodape.ResumeLayout(False)
        Me.panelRodape.PerformLayout()
        Me.panelTopo.ResumeLayout(False)
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelGeral As System.Windows.Forms.Panel
    Friend WithEvents panelCentral As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panelRodape As System.Windows.Forms.Panel
    Friend WithEvents panelTopo As System.Windows.Forms.Panel
    Friend WithEvents botaoAdicionarUmRegisto As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents botaoExcluirTodosRegistos As System.Windows.Forms.Button
    Friend WithEvents botaoExcluirUmRegisto As System.Windows.Forms.Button
    Friend WithEvents botaoAdicionarTodosRegistos As System.Windows.Forms.Button
    Friend WithEvents textoCategoria As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents textoNomeCompleto As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Public WithEvents textoNomedeUsuario As System.Windows.Forms.Label
    Friend WithEvents botaoRestaurarPrivilegio As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboModulo As System.Windows.Forms.ComboBox
    Friend WithEvents rodape As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCategoria As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeEmTeste As System.Windows.Forms.ToolStripStatusLabel
End Class
