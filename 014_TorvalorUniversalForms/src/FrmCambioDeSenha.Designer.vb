<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCambioDeSenha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCambioDeSenha))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textoSenhaAntiga = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoSenha2 = New System.Windows.Forms.TextBox()
        Me.legendaSenha2 = New System.Windows.Forms.Label()
        Me.textoSenha1 = New System.Windows.Forms.TextBox()
        Me.legendaSenha1 = New System.Windows.Forms.Label()
        Me.legendaValidacao = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.selectorMostrarSenha = New System.Windows.Forms.CheckBox()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodaoeNomeDeUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEhRecuperacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.textoNomeDeUsuario = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.rodape.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(307, 338)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.textoSenhaAntiga)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.textoSenha2)
        Me.Panel4.Controls.Add(Me.legendaSenha2)
        Me.Panel4.Controls.Add(Me.textoSenha1)
        Me.Panel4.Controls.Add(Me.legendaSenha1)
        Me.Panel4.Controls.Add(Me.legendaValidacao)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 33)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(307, 235)
        Me.Panel4.TabIndex = 0
        '
        'textoSenhaAntiga
        '
        Me.textoSenhaAntiga.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenhaAntiga.Location = New System.Drawing.Point(22, 40)
        Me.textoSenhaAntiga.Name = "textoSenhaAntiga"
        Me.textoSenhaAntiga.Size = New System.Drawing.Size(261, 31)
        Me.textoSenhaAntiga.TabIndex = 0
        Me.textoSenhaAntiga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.textoSenhaAntiga.UseSystemPasswordChar = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(261, 27)
        Me.Label8.TabIndex = 296
        Me.Label8.Text = "INFORME A SENHA ACTUAL"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoSenha2
        '
        Me.textoSenha2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenha2.Location = New System.Drawing.Point(22, 176)
        Me.textoSenha2.Name = "textoSenha2"
        Me.textoSenha2.Size = New System.Drawing.Size(261, 31)
        Me.textoSenha2.TabIndex = 293
        Me.textoSenha2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.textoSenha2.UseSystemPasswordChar = True
        '
        'legendaSenha2
        '
        Me.legendaSenha2.BackColor = System.Drawing.Color.Transparent
        Me.legendaSenha2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSenha2.Location = New System.Drawing.Point(22, 144)
        Me.legendaSenha2.Name = "legendaSenha2"
        Me.legendaSenha2.Size = New System.Drawing.Size(261, 27)
        Me.legendaSenha2.TabIndex = 292
        Me.legendaSenha2.Text = "CONFIRME A NOVA SENHA"
        Me.legendaSenha2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoSenha1
        '
        Me.textoSenha1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenha1.Location = New System.Drawing.Point(22, 108)
        Me.textoSenha1.Name = "textoSenha1"
        Me.textoSenha1.Size = New System.Drawing.Size(261, 31)
        Me.textoSenha1.TabIndex = 291
        Me.textoSenha1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.textoSenha1.UseSystemPasswordChar = True
        '
        'legendaSenha1
        '
        Me.legendaSenha1.BackColor = System.Drawing.Color.Transparent
        Me.legendaSenha1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSenha1.Location = New System.Drawing.Point(22, 76)
        Me.legendaSenha1.Name = "legendaSenha1"
        Me.legendaSenha1.Size = New System.Drawing.Size(261, 27)
        Me.legendaSenha1.TabIndex = 290
        Me.legendaSenha1.Text = "INFORME A NOVA SENHA"
        Me.legendaSenha1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaValidacao
        '
        Me.legendaValidacao.BackColor = System.Drawing.Color.White
        Me.legendaValidacao.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.legendaValidacao.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidacao.Location = New System.Drawing.Point(0, 212)
        Me.legendaValidacao.Name = "legendaValidacao"
        Me.legendaValidacao.Size = New System.Drawing.Size(307, 23)
        Me.legendaValidacao.TabIndex = 288
        Me.legendaValidacao.Text = "Valida--- validação"
        Me.legendaValidacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.legendaValidacao.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.LinkLabel1)
        Me.Panel3.Controls.Add(Me.selectorMostrarSenha)
        Me.Panel3.Controls.Add(Me.botaoCancelar)
        Me.Panel3.Controls.Add(Me.botaoGravar)
        Me.Panel3.Controls.Add(Me.rodape)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 268)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(307, 70)
        Me.Panel3.TabIndex = 2
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(261, 47)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(34, 13)
        Me.LinkLabel1.TabIndex = 49
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ajuda"
        '
        'selectorMostrarSenha
        '
        Me.selectorMostrarSenha.AutoSize = True
        Me.selectorMostrarSenha.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorMostrarSenha.Location = New System.Drawing.Point(12, 45)
        Me.selectorMostrarSenha.Name = "selectorMostrarSenha"
        Me.selectorMostrarSenha.Size = New System.Drawing.Size(126, 20)
        Me.selectorMostrarSenha.TabIndex = 48
        Me.selectorMostrarSenha.Text = "Mostrar caracteres"
        Me.selectorMostrarSenha.UseVisualStyleBackColor = True
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeStringDeConexao, Me.ToolStripStatusLabel1, Me.rodaoeNomeDeUsuario, Me.ToolStripStatusLabel2, Me.rodapeEhRecuperacao})
        Me.rodape.Location = New System.Drawing.Point(0, 21)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(510, 22)
        Me.rodape.TabIndex = 47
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
        'botaoCancelar
        '
        Me.botaoCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.Location = New System.Drawing.Point(33, 5)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(110, 34)
        Me.botaoCancelar.TabIndex = 46
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoCancelar.UseVisualStyleBackColor = True
        '
        'botaoGravar
        '
        Me.botaoGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoGravar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoGravar.Image = CType(resources.GetObject("botaoGravar.Image"), System.Drawing.Image)
        Me.botaoGravar.Location = New System.Drawing.Point(152, 5)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(113, 34)
        Me.botaoGravar.TabIndex = 45
        Me.botaoGravar.Text = "Continuar"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoGravar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.textoNomeDeUsuario)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(307, 33)
        Me.Panel2.TabIndex = 0
        '
        'textoNomeDeUsuario
        '
        Me.textoNomeDeUsuario.BackColor = System.Drawing.Color.White
        Me.textoNomeDeUsuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoNomeDeUsuario.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeDeUsuario.Location = New System.Drawing.Point(0, 0)
        Me.textoNomeDeUsuario.Name = "textoNomeDeUsuario"
        Me.textoNomeDeUsuario.Size = New System.Drawing.Size(307, 33)
        Me.textoNomeDeUsuario.TabIndex = 289
        Me.textoNomeDeUsuario.Text = "Informe os dados do administrador do sistema"
        Me.textoNomeDeUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmCambioDeSenha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmCambioDeSenha"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Mudança de Senha"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents botaoCancelar As System.Windows.Forms.Button
    Friend WithEvents botaoGravar As System.Windows.Forms.Button
    Friend WithEvents rodape As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodaoeNomeDeUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents legendaValidacao As System.Windows.Forms.Label
    Friend WithEvents textoSenha2 As System.Windows.Forms.TextBox
    Friend WithEvents legendaSenha2 As System.Windows.Forms.Label
    Friend WithEvents textoSenha1 As System.Windows.Forms.TextBox
    Friend WithEvents legendaSenha1 As System.Windows.Forms.Label
    Friend WithEvents textoSenhaAntiga As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeEhRecuperacao As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents textoNomeDeUsuario As System.Windows.Forms.Label
    Friend WithEvents selectorMostrarSenha As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
