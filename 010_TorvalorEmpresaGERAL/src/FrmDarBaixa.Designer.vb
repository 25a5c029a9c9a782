<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDarBaixa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDarBaixa))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.textoMotivo = New System.Windows.Forms.RichTextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textoQuantidade = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoExistencia = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.botaoNovo = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeIdProduto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeExistencia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminho = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapecaminhoLogo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeusername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNomeCompletoUtilizador = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaQuantidadeResidual = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LEGENDAeRRO = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeQuantidadeDescontada = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(477, 556)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 299)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(477, 170)
        Me.Panel2.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textoMotivo)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(477, 170)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Porque razão está diminuíndo o stock?"
        '
        'textoMotivo
        '
        Me.textoMotivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoMotivo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMotivo.Location = New System.Drawing.Point(3, 19)
        Me.textoMotivo.MaxLength = 100
        Me.textoMotivo.Name = "textoMotivo"
        Me.textoMotivo.Size = New System.Drawing.Size(471, 148)
        Me.textoMotivo.TabIndex = 0
        Me.textoMotivo.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.LEGENDAeRRO)
        Me.Panel4.Controls.Add(Me.legendaQuantidadeResidual)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.textoQuantidade)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.textoExistencia)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(477, 299)
        Me.Panel4.TabIndex = 2
        '
        'textoQuantidade
        '
        Me.textoQuantidade.BackColor = System.Drawing.SystemColors.Info
        Me.textoQuantidade.Font = New System.Drawing.Font("Trebuchet MS", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoQuantidade.Location = New System.Drawing.Point(10, 126)
        Me.textoQuantidade.Name = "textoQuantidade"
        Me.textoQuantidade.Size = New System.Drawing.Size(437, 48)
        Me.textoQuantidade.TabIndex = 53
        Me.textoQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(438, 34)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Qtd à descontar:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoExistencia
        '
        Me.textoExistencia.BackColor = System.Drawing.Color.White
        Me.textoExistencia.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoExistencia.ForeColor = System.Drawing.Color.Green
        Me.textoExistencia.Location = New System.Drawing.Point(9, 43)
        Me.textoExistencia.Name = "textoExistencia"
        Me.textoExistencia.Size = New System.Drawing.Size(438, 36)
        Me.textoExistencia.TabIndex = 56
        Me.textoExistencia.Text = "Vazio"
        Me.textoExistencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(438, 32)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "QUANTIDADE ACTUAL"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.botaoNovo)
        Me.Panel3.Controls.Add(Me.botaoCancelar)
        Me.Panel3.Controls.Add(Me.rodape)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 469)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(477, 87)
        Me.Panel3.TabIndex = 1
        '
        'botaoNovo
        '
        Me.botaoNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoNovo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoNovo.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoNovo.ForeColor = System.Drawing.Color.Green
        Me.botaoNovo.Image = CType(resources.GetObject("botaoNovo.Image"), System.Drawing.Image)
        Me.botaoNovo.Location = New System.Drawing.Point(181, 6)
        Me.botaoNovo.Name = "botaoNovo"
        Me.botaoNovo.Size = New System.Drawing.Size(157, 45)
        Me.botaoNovo.TabIndex = 55
        Me.botaoNovo.Text = "CONFIRMAR"
        Me.botaoNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoNovo.UseVisualStyleBackColor = True
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.Red
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.Location = New System.Drawing.Point(31, 6)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(144, 45)
        Me.botaoCancelar.TabIndex = 56
        Me.botaoCancelar.Text = "CANCELAR"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoCancelar.UseVisualStyleBackColor = True
        '
        'rodape
        '
        Me.rodape.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeIdProduto, Me.ToolStripStatusLabel3, Me.rodapeExistencia, Me.ToolStripStatusLabel7, Me.rodapeQuantidadeDescontada})
        Me.rodape.Location = New System.Drawing.Point(0, 65)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(477, 22)
        Me.rodape.TabIndex = 52
        Me.rodape.Text = "StatusStrip1"
        Me.rodape.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel1.Text = "IdVenda: "
        '
        'rodapeIdProduto
        '
        Me.rodapeIdProduto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeIdProduto.Name = "rodapeIdProduto"
        Me.rodapeIdProduto.Size = New System.Drawing.Size(34, 17)
        Me.rodapeIdProduto.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel3.Text = "Existência: "
        '
        'rodapeExistencia
        '
        Me.rodapeExistencia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeExistencia.Name = "rodapeExistencia"
        Me.rodapeExistencia.Size = New System.Drawing.Size(34, 17)
        Me.rodapeExistencia.Text = "Vazio"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.rodapeCaminho, Me.ToolStripStatusLabel2, Me.rodapecaminhoLogo, Me.ToolStripStatusLabel4, Me.rodapeusername, Me.ToolStripStatusLabel5, Me.rodapeNomeCompletoUtilizador})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 22)
        Me.StatusStrip1.TabIndex = 116
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel6.Text = "Caminho: "
        '
        'rodapeCaminho
        '
        Me.rodapeCaminho.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCaminho.ForeColor = System.Drawing.Color.Red
        Me.rodapeCaminho.Name = "rodapeCaminho"
        Me.rodapeCaminho.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCaminho.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(89, 17)
        Me.ToolStripStatusLabel2.Text = "Caminho Logo:"
        '
        'rodapecaminhoLogo
        '
        Me.rodapecaminhoLogo.Name = "rodapecaminhoLogo"
        Me.rodapecaminhoLogo.Size = New System.Drawing.Size(34, 17)
        Me.rodapecaminhoLogo.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel4.Text = "Username: "
        '
        'rodapeusername
        '
        Me.rodapeusername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeusername.ForeColor = System.Drawing.Color.Red
        Me.rodapeusername.Name = "rodapeusername"
        Me.rodapeusername.Size = New System.Drawing.Size(36, 17)
        Me.rodapeusername.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(169, 17)
        Me.ToolStripStatusLabel5.Text = "Nome completo do utilizador: "
        '
        'rodapeNomeCompletoUtilizador
        '
        Me.rodapeNomeCompletoUtilizador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNomeCompletoUtilizador.ForeColor = System.Drawing.Color.Red
        Me.rodapeNomeCompletoUtilizador.Name = "rodapeNomeCompletoUtilizador"
        Me.rodapeNomeCompletoUtilizador.Size = New System.Drawing.Size(36, 17)
        Me.rodapeNomeCompletoUtilizador.Text = "Vazio"
        '
        'legendaQuantidadeResidual
        '
        Me.legendaQuantidadeResidual.BackColor = System.Drawing.Color.White
        Me.legendaQuantidadeResidual.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaQuantidadeResidual.ForeColor = System.Drawing.Color.Green
        Me.legendaQuantidadeResidual.Location = New System.Drawing.Point(9, 216)
        Me.legendaQuantidadeResidual.Name = "legendaQuantidadeResidual"
        Me.legendaQuantidadeResidual.Size = New System.Drawing.Size(438, 36)
        Me.legendaQuantidadeResidual.TabIndex = 59
        Me.legendaQuantidadeResidual.Text = "Vazio"
        Me.legendaQuantidadeResidual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(438, 32)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "QUANTIDADE RESIDUAL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LEGENDAeRRO
        '
        Me.LEGENDAeRRO.BackColor = System.Drawing.Color.White
        Me.LEGENDAeRRO.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LEGENDAeRRO.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEGENDAeRRO.ForeColor = System.Drawing.Color.Red
        Me.LEGENDAeRRO.Location = New System.Drawing.Point(0, 273)
        Me.LEGENDAeRRO.Name = "LEGENDAeRRO"
        Me.LEGENDAeRRO.Size = New System.Drawing.Size(477, 26)
        Me.LEGENDAeRRO.TabIndex = 60
        Me.LEGENDAeRRO.Text = "Vazio"
        Me.LEGENDAeRRO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LEGENDAeRRO.Visible = False
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel7.Text = "Descontada:"
        '
        'rodapeQuantidadeDescontada
        '
        Me.rodapeQuantidadeDescontada.Name = "rodapeQuantidadeDescontada"
        Me.rodapeQuantidadeDescontada.Size = New System.Drawing.Size(34, 17)
        Me.rodapeQuantidadeDescontada.Text = "Vazio"
        '
        'FrmDarBaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 556)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmDarBaixa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Baixa de Produto"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents textoMotivo As RichTextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoQuantidade As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents textoExistencia As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents rodape As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapeCaminho As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents rodapecaminhoLogo As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Public WithEvents rodapeusername As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeNomeCompletoUtilizador As ToolStripStatusLabel
    Public WithEvents rodapeIdProduto As ToolStripStatusLabel
    Public WithEvents rodapeExistencia As ToolStripStatusLabel
    Friend WithEvents botaoNovo As Button
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents legendaQuantidadeResidual As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LEGENDAeRRO As Label
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents rodapeQuantidadeDescontada As ToolStripStatusLabel
End Class
