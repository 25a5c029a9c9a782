<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMonoEnvioCompleto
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMonoEnvioCompleto))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.panelSala = New System.Windows.Forms.Panel()
        Me.panelFOTO = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.QuadroFotoEstado = New System.Windows.Forms.PictureBox()
        Me.panelESTADO = New System.Windows.Forms.Panel()
        Me.legendaResultado = New System.Windows.Forms.Label()
        Me.panelEsquerdaGeral = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.legendaErros = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VerPayloadCompletoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoRequisicao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigovendaSIGE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigovendaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaTotalEncontrados = New System.Windows.Forms.Label()
        Me.legendaPayloadCompleto = New System.Windows.Forms.Label()
        Me.legendaCodigoVendaAGT = New System.Windows.Forms.Label()
        Me.botaoFinalizar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.panelSala.SuspendLayout()
        Me.panelFOTO.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.QuadroFotoEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelESTADO.SuspendLayout()
        Me.panelEsquerdaGeral.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(774, 535)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.panelSala)
        Me.Panel4.Controls.Add(Me.panelEsquerdaGeral)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 49)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(774, 378)
        Me.Panel4.TabIndex = 2
        '
        'panelSala
        '
        Me.panelSala.Controls.Add(Me.panelFOTO)
        Me.panelSala.Controls.Add(Me.panelESTADO)
        Me.panelSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSala.Location = New System.Drawing.Point(192, 0)
        Me.panelSala.Name = "panelSala"
        Me.panelSala.Size = New System.Drawing.Size(582, 378)
        Me.panelSala.TabIndex = 1
        '
        'panelFOTO
        '
        Me.panelFOTO.Controls.Add(Me.Panel6)
        Me.panelFOTO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFOTO.Location = New System.Drawing.Point(0, 0)
        Me.panelFOTO.Name = "panelFOTO"
        Me.panelFOTO.Size = New System.Drawing.Size(582, 330)
        Me.panelFOTO.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.QuadroFotoEstado)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(582, 330)
        Me.Panel6.TabIndex = 2
        '
        'QuadroFotoEstado
        '
        Me.QuadroFotoEstado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QuadroFotoEstado.Location = New System.Drawing.Point(0, 0)
        Me.QuadroFotoEstado.Name = "QuadroFotoEstado"
        Me.QuadroFotoEstado.Size = New System.Drawing.Size(582, 330)
        Me.QuadroFotoEstado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.QuadroFotoEstado.TabIndex = 0
        Me.QuadroFotoEstado.TabStop = False
        '
        'panelESTADO
        '
        Me.panelESTADO.Controls.Add(Me.legendaResultado)
        Me.panelESTADO.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelESTADO.Location = New System.Drawing.Point(0, 330)
        Me.panelESTADO.Name = "panelESTADO"
        Me.panelESTADO.Size = New System.Drawing.Size(582, 48)
        Me.panelESTADO.TabIndex = 1
        '
        'legendaResultado
        '
        Me.legendaResultado.BackColor = System.Drawing.Color.White
        Me.legendaResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaResultado.Font = New System.Drawing.Font("Century Gothic", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaResultado.Location = New System.Drawing.Point(0, 0)
        Me.legendaResultado.Name = "legendaResultado"
        Me.legendaResultado.Size = New System.Drawing.Size(582, 48)
        Me.legendaResultado.TabIndex = 3
        Me.legendaResultado.Text = "ESTADO DO DOCUMENTO"
        Me.legendaResultado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelEsquerdaGeral
        '
        Me.panelEsquerdaGeral.Controls.Add(Me.Panel7)
        Me.panelEsquerdaGeral.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelEsquerdaGeral.Location = New System.Drawing.Point(0, 0)
        Me.panelEsquerdaGeral.Name = "panelEsquerdaGeral"
        Me.panelEsquerdaGeral.Size = New System.Drawing.Size(192, 378)
        Me.panelEsquerdaGeral.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.PictureBox1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(192, 378)
        Me.Panel7.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(192, 378)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 427)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(774, 108)
        Me.Panel3.TabIndex = 1
        Me.Panel3.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.legendaErros)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(774, 108)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Motivos da não validade do documento"
        '
        'legendaErros
        '
        Me.legendaErros.BackColor = System.Drawing.Color.White
        Me.legendaErros.ContextMenuStrip = Me.ContextMenuStrip1
        Me.legendaErros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaErros.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaErros.ForeColor = System.Drawing.Color.Red
        Me.legendaErros.Location = New System.Drawing.Point(3, 17)
        Me.legendaErros.Name = "legendaErros"
        Me.legendaErros.Size = New System.Drawing.Size(768, 88)
        Me.legendaErros.TabIndex = 8
        Me.legendaErros.Text = "Lista de erros"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerPayloadCompletoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(237, 30)
        '
        'VerPayloadCompletoToolStripMenuItem
        '
        Me.VerPayloadCompletoToolStripMenuItem.Name = "VerPayloadCompletoToolStripMenuItem"
        Me.VerPayloadCompletoToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
        Me.VerPayloadCompletoToolStripMenuItem.Text = "Ver Payload Completo"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeCodigoRequisicao, Me.ToolStripStatusLabel2, Me.rodapeCodigovendaSIGE, Me.ToolStripStatusLabel5, Me.rodapeCodigovendaAGT})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 86)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(728, 22)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel3.Text = "Requisição: "
        '
        'rodapeCodigoRequisicao
        '
        Me.rodapeCodigoRequisicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoRequisicao.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoRequisicao.Name = "rodapeCodigoRequisicao"
        Me.rodapeCodigoRequisicao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoRequisicao.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(100, 17)
        Me.ToolStripStatusLabel2.Text = "Venda JALNEVAN: "
        '
        'rodapeCodigovendaSIGE
        '
        Me.rodapeCodigovendaSIGE.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigovendaSIGE.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigovendaSIGE.Name = "rodapeCodigovendaSIGE"
        Me.rodapeCodigovendaSIGE.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigovendaSIGE.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel5.Text = "VendaAGT: "
        '
        'rodapeCodigovendaAGT
        '
        Me.rodapeCodigovendaAGT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigovendaAGT.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigovendaAGT.Name = "rodapeCodigovendaAGT"
        Me.rodapeCodigovendaAGT.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigovendaAGT.Text = "Vazio"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.legendaTotalEncontrados)
        Me.Panel2.Controls.Add(Me.legendaPayloadCompleto)
        Me.Panel2.Controls.Add(Me.legendaCodigoVendaAGT)
        Me.Panel2.Controls.Add(Me.botaoFinalizar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(774, 49)
        Me.Panel2.TabIndex = 0
        '
        'legendaTotalEncontrados
        '
        Me.legendaTotalEncontrados.BackColor = System.Drawing.Color.White
        Me.legendaTotalEncontrados.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaTotalEncontrados.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalEncontrados.Location = New System.Drawing.Point(218, 0)
        Me.legendaTotalEncontrados.Name = "legendaTotalEncontrados"
        Me.legendaTotalEncontrados.Size = New System.Drawing.Size(134, 49)
        Me.legendaTotalEncontrados.TabIndex = 34
        Me.legendaTotalEncontrados.Text = "Total encontrados"
        Me.legendaTotalEncontrados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaPayloadCompleto
        '
        Me.legendaPayloadCompleto.BackColor = System.Drawing.Color.White
        Me.legendaPayloadCompleto.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaPayloadCompleto.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaPayloadCompleto.Location = New System.Drawing.Point(352, 0)
        Me.legendaPayloadCompleto.Name = "legendaPayloadCompleto"
        Me.legendaPayloadCompleto.Size = New System.Drawing.Size(173, 49)
        Me.legendaPayloadCompleto.TabIndex = 33
        Me.legendaPayloadCompleto.Text = "Payload completo"
        Me.legendaPayloadCompleto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoVendaAGT
        '
        Me.legendaCodigoVendaAGT.BackColor = System.Drawing.Color.White
        Me.legendaCodigoVendaAGT.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaCodigoVendaAGT.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoVendaAGT.Location = New System.Drawing.Point(525, 0)
        Me.legendaCodigoVendaAGT.Name = "legendaCodigoVendaAGT"
        Me.legendaCodigoVendaAGT.Size = New System.Drawing.Size(249, 49)
        Me.legendaCodigoVendaAGT.TabIndex = 32
        Me.legendaCodigoVendaAGT.Text = "Nº do documento"
        Me.legendaCodigoVendaAGT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoFinalizar
        '
        Me.botaoFinalizar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoFinalizar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoFinalizar.Image = CType(resources.GetObject("botaoFinalizar.Image"), System.Drawing.Image)
        Me.botaoFinalizar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoFinalizar.Location = New System.Drawing.Point(3, 4)
        Me.botaoFinalizar.Name = "botaoFinalizar"
        Me.botaoFinalizar.Size = New System.Drawing.Size(156, 41)
        Me.botaoFinalizar.TabIndex = 30
        Me.botaoFinalizar.Text = "OK, ENTENDI"
        Me.botaoFinalizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoFinalizar.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "SucessoA256.png")
        Me.ImageList1.Images.SetKeyName(1, "CancelarB256.png")
        Me.ImageList1.Images.SetKeyName(2, "ActualizarA256.png")
        Me.ImageList1.Images.SetKeyName(3, "ExclamacaoB256.png")
        '
        'FrmMonoEnvioCompleto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 535)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmMonoEnvioCompleto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Consulta do estado do documento"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.panelSala.ResumeLayout(False)
        Me.panelFOTO.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.QuadroFotoEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelESTADO.ResumeLayout(False)
        Me.panelEsquerdaGeral.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents panelSala As Panel
    Friend WithEvents panelEsquerdaGeral As Panel
    Friend WithEvents panelFOTO As Panel
    Friend WithEvents panelESTADO As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents legendaResultado As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents botaoFinalizar As Button
    Friend WithEvents QuadroFotoEstado As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents legendaCodigoVendaAGT As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents legendaErros As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoRequisicao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents rodapeCodigovendaSIGE As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeCodigovendaAGT As ToolStripStatusLabel
    Friend WithEvents legendaPayloadCompleto As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents VerPayloadCompletoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents legendaTotalEncontrados As Label
End Class
