<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMensagemNotificacao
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTempoDeDuracao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeMostrarBoradaEN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rodapeRodape = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rodapeTitulo = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.rodapemensagem = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEstamosEmTesteEN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Rodape.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(452, 232)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rodapemensagem)
        Me.Panel4.Controls.Add(Me.Rodape)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(452, 178)
        Me.Panel4.TabIndex = 2
        '
        'Rodape
        '
        Me.Rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel7, Me.rodapeTempoDeDuracao, Me.ToolStripStatusLabel2, Me.rodapeMostrarBoradaEN, Me.ToolStripStatusLabel1, Me.rodapeEstamosEmTesteEN})
        Me.Rodape.Location = New System.Drawing.Point(0, 156)
        Me.Rodape.Name = "Rodape"
        Me.Rodape.Size = New System.Drawing.Size(452, 22)
        Me.Rodape.TabIndex = 0
        Me.Rodape.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel7.Text = "Duração: "
        '
        'rodapeTempoDeDuracao
        '
        Me.rodapeTempoDeDuracao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTempoDeDuracao.ForeColor = System.Drawing.Color.Red
        Me.rodapeTempoDeDuracao.Name = "rodapeTempoDeDuracao"
        Me.rodapeTempoDeDuracao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTempoDeDuracao.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(88, 17)
        Me.ToolStripStatusLabel2.Text = "Mostrar borda: "
        '
        'rodapeMostrarBoradaEN
        '
        Me.rodapeMostrarBoradaEN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeMostrarBoradaEN.ForeColor = System.Drawing.Color.Red
        Me.rodapeMostrarBoradaEN.Name = "rodapeMostrarBoradaEN"
        Me.rodapeMostrarBoradaEN.Size = New System.Drawing.Size(32, 17)
        Me.rodapeMostrarBoradaEN.Text = "True"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.rodapeRodape)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 206)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(452, 26)
        Me.Panel3.TabIndex = 1
        '
        'rodapeRodape
        '
        Me.rodapeRodape.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rodapeRodape.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeRodape.ForeColor = System.Drawing.Color.White
        Me.rodapeRodape.Location = New System.Drawing.Point(0, 0)
        Me.rodapeRodape.Name = "rodapeRodape"
        Me.rodapeRodape.Size = New System.Drawing.Size(452, 26)
        Me.rodapeRodape.TabIndex = 1
        Me.rodapeRodape.Text = "---"
        Me.rodapeRodape.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.rodapeTitulo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(452, 28)
        Me.Panel2.TabIndex = 0
        '
        'rodapeTitulo
        '
        Me.rodapeTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rodapeTitulo.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTitulo.ForeColor = System.Drawing.Color.White
        Me.rodapeTitulo.Location = New System.Drawing.Point(0, 0)
        Me.rodapeTitulo.Name = "rodapeTitulo"
        Me.rodapeTitulo.Size = New System.Drawing.Size(452, 28)
        Me.rodapeTitulo.TabIndex = 0
        Me.rodapeTitulo.Text = "---"
        Me.rodapeTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'rodapemensagem
        '
        Me.rodapemensagem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rodapemensagem.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapemensagem.ForeColor = System.Drawing.Color.Black
        Me.rodapemensagem.Location = New System.Drawing.Point(0, 0)
        Me.rodapemensagem.Name = "rodapemensagem"
        Me.rodapemensagem.Size = New System.Drawing.Size(452, 156)
        Me.rodapemensagem.TabIndex = 1
        Me.rodapemensagem.Text = "---"
        Me.rodapemensagem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel1.Text = "Em teste: "
        '
        'rodapeEstamosEmTesteEN
        '
        Me.rodapeEstamosEmTesteEN.Name = "rodapeEstamosEmTesteEN"
        Me.rodapeEstamosEmTesteEN.Size = New System.Drawing.Size(31, 17)
        Me.rodapeEstamosEmTesteEN.Text = "True"
        '
        'FrmMensagemNotificacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmMensagemNotificacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Notificação"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Rodape.ResumeLayout(False)
        Me.Rodape.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Rodape As System.Windows.Forms.StatusStrip
    Public WithEvents rodapeTempoDeDuracao As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeMostrarBoradaEN As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeEstamosEmTesteEN As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapemensagem As System.Windows.Forms.Label
    Public WithEvents rodapeRodape As System.Windows.Forms.Label
    Public WithEvents rodapeTitulo As System.Windows.Forms.Label
End Class
