<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCambioDeSenha
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCambioDeSenha))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.legendaValidacao = New System.Windows.Forms.Label()
        Me.selectorMostrarSenha = New System.Windows.Forms.CheckBox()
        Me.textoSenha2 = New System.Windows.Forms.TextBox()
        Me.legendaSenha2 = New System.Windows.Forms.Label()
        Me.textoSenha1 = New System.Windows.Forms.TextBox()
        Me.legendaSenha1 = New System.Windows.Forms.Label()
        Me.textoSenhaAntiga = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodaoeNomeDeUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEhRecuperacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoNomeDeUsuario = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(511, 344)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(511, 252)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.textoNomeDeUsuario)
        Me.GroupBox1.Controls.Add(Me.legendaValidacao)
        Me.GroupBox1.Controls.Add(Me.selectorMostrarSenha)
        Me.GroupBox1.Controls.Add(Me.textoSenha2)
        Me.GroupBox1.Controls.Add(Me.legendaSenha2)
        Me.GroupBox1.Controls.Add(Me.textoSenha1)
        Me.GroupBox1.Controls.Add(Me.legendaSenha1)
        Me.GroupBox1.Controls.Add(Me.textoSenhaAntiga)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 252)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informe os dados"
        '
        'legendaValidacao
        '
        Me.legendaValidacao.BackColor = System.Drawing.Color.White
        Me.legendaValidacao.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.legendaValidacao.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidacao.Location = New System.Drawing.Point(3, 226)
        Me.legendaValidacao.Name = "legendaValidacao"
        Me.legendaValidacao.Size = New System.Drawing.Size(505, 23)
        Me.legendaValidacao.TabIndex = 289
        Me.legendaValidacao.Text = "Valida--- validação"
        Me.legendaValidacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.legendaValidacao.Visible = False
        '
        'selectorMostrarSenha
        '
        Me.selectorMostrarSenha.AutoSize = True
        Me.selectorMostrarSenha.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorMostrarSenha.Location = New System.Drawing.Point(222, 194)
        Me.selectorMostrarSenha.Name = "selectorMostrarSenha"
        Me.selectorMostrarSenha.Size = New System.Drawing.Size(210, 21)
        Me.selectorMostrarSenha.TabIndex = 49
        Me.selectorMostrarSenha.Text = "Mostrar caracteres da senha"
        Me.selectorMostrarSenha.UseVisualStyleBackColor = True
        '
        'textoSenha2
        '
        Me.textoSenha2.BackColor = System.Drawing.SystemColors.Info
        Me.textoSenha2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenha2.Location = New System.Drawing.Point(222, 157)
        Me.textoSenha2.Name = "textoSenha2"
        Me.textoSenha2.Size = New System.Drawing.Size(254, 31)
        Me.textoSenha2.TabIndex = 2
        Me.textoSenha2.UseSystemPasswordChar = True
        '
        'legendaSenha2
        '
        Me.legendaSenha2.BackColor = System.Drawing.Color.White
        Me.legendaSenha2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSenha2.Location = New System.Drawing.Point(33, 157)
        Me.legendaSenha2.Name = "legendaSenha2"
        Me.legendaSenha2.Size = New System.Drawing.Size(185, 31)
        Me.legendaSenha2.TabIndex = 5
        Me.legendaSenha2.Text = "NOVA SENHA:"
        Me.legendaSenha2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSenha1
        '
        Me.textoSenha1.BackColor = System.Drawing.SystemColors.Info
        Me.textoSenha1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenha1.Location = New System.Drawing.Point(222, 114)
        Me.textoSenha1.Name = "textoSenha1"
        Me.textoSenha1.Size = New System.Drawing.Size(254, 31)
        Me.textoSenha1.TabIndex = 1
        Me.textoSenha1.UseSystemPasswordChar = True
        '
        'legendaSenha1
        '
        Me.legendaSenha1.BackColor = System.Drawing.Color.White
        Me.legendaSenha1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSenha1.Location = New System.Drawing.Point(33, 114)
        Me.legendaSenha1.Name = "legendaSenha1"
        Me.legendaSenha1.Size = New System.Drawing.Size(185, 31)
        Me.legendaSenha1.TabIndex = 3
        Me.legendaSenha1.Text = "NOVA SENHA:"
        Me.legendaSenha1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSenhaAntiga
        '
        Me.textoSenhaAntiga.BackColor = System.Drawing.SystemColors.Info
        Me.textoSenhaAntiga.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenhaAntiga.Location = New System.Drawing.Point(222, 71)
        Me.textoSenhaAntiga.Name = "textoSenhaAntiga"
        Me.textoSenhaAntiga.Size = New System.Drawing.Size(254, 31)
        Me.textoSenhaAntiga.TabIndex = 0
        Me.textoSenhaAntiga.UseSystemPasswordChar = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 31)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "SENHA ACTUAL:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LinkLabel1)
        Me.Panel3.Controls.Add(Me.botaoEditar)
        Me.Panel3.Controls.Add(Me.botaoGravar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 284)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(511, 60)
        Me.Panel3.TabIndex = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(34, 20)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(43, 16)
        Me.LinkLabel1.TabIndex = 50
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ajuda"
        '
        'botaoEditar
        '
        Me.botaoEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoEditar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoEditar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditar.ForeColor = System.Drawing.Color.Black
        Me.botaoEditar.Image = CType(resources.GetObject("botaoEditar.Image"), System.Drawing.Image)
        Me.botaoEditar.Location = New System.Drawing.Point(132, 6)
        Me.botaoEditar.Name = "botaoEditar"
        Me.botaoEditar.Size = New System.Drawing.Size(158, 41)
        Me.botaoEditar.TabIndex = 48
        Me.botaoEditar.Text = "Cancelar"
        Me.botaoEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoEditar.UseVisualStyleBackColor = True
        '
        'botaoGravar
        '
        Me.botaoGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoGravar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.ForeColor = System.Drawing.Color.Black
        Me.botaoGravar.Image = CType(resources.GetObject("botaoGravar.Image"), System.Drawing.Image)
        Me.botaoGravar.Location = New System.Drawing.Point(301, 6)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(134, 41)
        Me.botaoGravar.TabIndex = 47
        Me.botaoGravar.Text = "Gravar"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoGravar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(511, 32)
        Me.Panel2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(511, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CÂMBIO DE SENHA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodaoeNomeDeUsuario, Me.ToolStripStatusLabel2, Me.rodapeEhRecuperacao, Me.ToolStripStatusLabel3, Me.rodapeStringDeConexao})
        Me.rodape.Location = New System.Drawing.Point(0, 403)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(946, 22)
        Me.rodape.TabIndex = 48
        Me.rodape.Text = "StatusStrip1"
        Me.rodape.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel1.Text = "Username: "
        '
        'rodaoeNomeDeUsuario
        '
        Me.rodaoeNomeDeUsuario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodaoeNomeDeUsuario.ForeColor = System.Drawing.Color.Red
        Me.rodaoeNomeDeUsuario.Name = "rodaoeNomeDeUsuario"
        Me.rodaoeNomeDeUsuario.Size = New System.Drawing.Size(36, 17)
        Me.rodaoeNomeDeUsuario.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(81, 17)
        Me.ToolStripStatusLabel2.Text = "É recupração: "
        '
        'rodapeEhRecuperacao
        '
        Me.rodapeEhRecuperacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEhRecuperacao.ForeColor = System.Drawing.Color.Red
        Me.rodapeEhRecuperacao.Name = "rodapeEhRecuperacao"
        Me.rodapeEhRecuperacao.Size = New System.Drawing.Size(34, 17)
        Me.rodapeEhRecuperacao.Text = "False"
        '
        'textoNomeDeUsuario
        '
        Me.textoNomeDeUsuario.BackColor = System.Drawing.Color.White
        Me.textoNomeDeUsuario.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeDeUsuario.Location = New System.Drawing.Point(224, 37)
        Me.textoNomeDeUsuario.Name = "textoNomeDeUsuario"
        Me.textoNomeDeUsuario.Size = New System.Drawing.Size(252, 31)
        Me.textoNomeDeUsuario.TabIndex = 290
        Me.textoNomeDeUsuario.Text = "Nome de usuário"
        Me.textoNomeDeUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 31)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "NOME DE USUÁRIO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeStringDeConexao.ForeColor = System.Drawing.Color.Blue
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel3.Text = "Conexão: "
        '
        'FrmCambioDeSenha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.rodape)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmCambioDeSenha"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Câmbio de Senha"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents botaoEditar As Button
    Friend WithEvents botaoGravar As Button
    Friend WithEvents textoSenha2 As TextBox
    Friend WithEvents legendaSenha2 As Label
    Friend WithEvents textoSenha1 As TextBox
    Friend WithEvents legendaSenha1 As Label
    Friend WithEvents textoSenhaAntiga As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents selectorMostrarSenha As CheckBox
    Friend WithEvents rodape As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodaoeNomeDeUsuario As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents legendaValidacao As Label
    Friend WithEvents textoNomeDeUsuario As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As ToolStripStatusLabel
    Public WithEvents rodapeEhRecuperacao As ToolStripStatusLabel
End Class
