<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerieSolicitaPROCESSA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerieSolicitaPROCESSA))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.legendaRespostaxxx = New System.Windows.Forms.Label()
        Me.legendaResposta = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaSerie = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.legendaCapacidade = New System.Windows.Forms.Label()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoBuscar = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.observacao = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(609, 405)
        Me.Panel1.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.botaoGravar)
        Me.Panel4.Controls.Add(Me.botaoCancelar)
        Me.Panel4.Controls.Add(Me.botaoBuscar)
        Me.Panel4.Controls.Add(Me.ComboBox1)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.StatusStrip1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 34)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(609, 286)
        Me.Panel4.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.legendaRespostaxxx)
        Me.GroupBox1.Controls.Add(Me.legendaResposta)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.legendaSerie)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.legendaCapacidade)
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(22, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(542, 170)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da Série"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 32)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "TIPO DE DOCUMENTO:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaRespostaxxx
        '
        Me.legendaRespostaxxx.BackColor = System.Drawing.Color.White
        Me.legendaRespostaxxx.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaRespostaxxx.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.legendaRespostaxxx.Location = New System.Drawing.Point(6, 54)
        Me.legendaRespostaxxx.Name = "legendaRespostaxxx"
        Me.legendaRespostaxxx.Size = New System.Drawing.Size(254, 32)
        Me.legendaRespostaxxx.TabIndex = 9
        Me.legendaRespostaxxx.Text = "SUCESSO:"
        Me.legendaRespostaxxx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaResposta
        '
        Me.legendaResposta.BackColor = System.Drawing.Color.White
        Me.legendaResposta.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaResposta.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.legendaResposta.Location = New System.Drawing.Point(266, 54)
        Me.legendaResposta.Name = "legendaResposta"
        Me.legendaResposta.Size = New System.Drawing.Size(268, 32)
        Me.legendaResposta.TabIndex = 11
        Me.legendaResposta.Text = "---"
        Me.legendaResposta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(6, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 32)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "SÉRIE:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaSerie
        '
        Me.legendaSerie.BackColor = System.Drawing.Color.White
        Me.legendaSerie.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSerie.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.legendaSerie.Location = New System.Drawing.Point(266, 89)
        Me.legendaSerie.Name = "legendaSerie"
        Me.legendaSerie.Size = New System.Drawing.Size(268, 32)
        Me.legendaSerie.TabIndex = 13
        Me.legendaSerie.Text = "---"
        Me.legendaSerie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(266, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(268, 32)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "---"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(6, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(254, 32)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "CAPACIDADE:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCapacidade
        '
        Me.legendaCapacidade.BackColor = System.Drawing.Color.White
        Me.legendaCapacidade.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCapacidade.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.legendaCapacidade.Location = New System.Drawing.Point(266, 124)
        Me.legendaCapacidade.Name = "legendaCapacidade"
        Me.legendaCapacidade.Size = New System.Drawing.Size(268, 32)
        Me.legendaCapacidade.TabIndex = 15
        Me.legendaCapacidade.Text = "---"
        Me.legendaCapacidade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoGravar
        '
        Me.botaoGravar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoGravar.Enabled = False
        Me.botaoGravar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.Image = CType(resources.GetObject("botaoGravar.Image"), System.Drawing.Image)
        Me.botaoGravar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoGravar.Location = New System.Drawing.Point(436, 239)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(128, 41)
        Me.botaoGravar.TabIndex = 27
        Me.botaoGravar.Text = "GRAVAR"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.UseVisualStyleBackColor = False
        '
        'botaoCancelar
        '
        Me.botaoCancelar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoCancelar.Location = New System.Drawing.Point(292, 239)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(132, 41)
        Me.botaoCancelar.TabIndex = 26
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.UseVisualStyleBackColor = False
        '
        'botaoBuscar
        '
        Me.botaoBuscar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoBuscar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoBuscar.Image = CType(resources.GetObject("botaoBuscar.Image"), System.Drawing.Image)
        Me.botaoBuscar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoBuscar.Location = New System.Drawing.Point(449, 25)
        Me.botaoBuscar.Name = "botaoBuscar"
        Me.botaoBuscar.Size = New System.Drawing.Size(115, 37)
        Me.botaoBuscar.TabIndex = 25
        Me.botaoBuscar.Text = "Buscar"
        Me.botaoBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoBuscar.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Normal", "Contingência"})
        Me.ComboBox1.Location = New System.Drawing.Point(259, 25)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 37)
        Me.ComboBox1.TabIndex = 8
        Me.ComboBox1.Text = "Normal"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(22, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(231, 37)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "TIPO DE SÉRIE:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoTipoDocumento})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 290)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(609, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(118, 17)
        Me.ToolStripStatusLabel1.Text = "Tipo de Documento: "
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoTipoDocumento.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.observacao)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 320)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(609, 85)
        Me.Panel3.TabIndex = 1
        '
        'observacao
        '
        Me.observacao.BackColor = System.Drawing.Color.White
        Me.observacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.observacao.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacao.ForeColor = System.Drawing.Color.Red
        Me.observacao.Location = New System.Drawing.Point(0, 0)
        Me.observacao.Name = "observacao"
        Me.observacao.Size = New System.Drawing.Size(609, 85)
        Me.observacao.TabIndex = 22
        Me.observacao.Text = "Resposta"
        Me.observacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(609, 34)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(609, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "GESTÃO DE SÉRIES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SerieSolicitaPROCESSA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 405)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SerieSolicitaPROCESSA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Solicitação de Séries"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoTipoDocumento As ToolStripStatusLabel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents legendaRespostaxxx As Label
    Friend WithEvents legendaResposta As Label
    Friend WithEvents legendaCapacidade As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents legendaSerie As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label4 As Label
    Public WithEvents Label2 As Label
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoBuscar As Button
    Friend WithEvents botaoGravar As Button
    Friend WithEvents observacao As Label
    Friend WithEvents GroupBox1 As GroupBox
End Class
