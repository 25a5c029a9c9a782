<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzPainelControloInicio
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.legendaRegimeDoIva = New System.Windows.Forms.Label()
        Me.legendaFacturacaoElectronica = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.botaoEditarFacturacaoElectronica = New System.Windows.Forms.LinkLabel()
        Me.botaoEditarRegimeIVA = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1205, 584)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.botaoEditarRegimeIVA)
        Me.Panel4.Controls.Add(Me.botaoEditarFacturacaoElectronica)
        Me.Panel4.Controls.Add(Me.legendaFacturacaoElectronica)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.legendaRegimeDoIva)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 77)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1205, 406)
        Me.Panel4.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 483)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1205, 101)
        Me.Panel3.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeConexao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 79)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1205, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel1.Text = "Conexão:"
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeConexao.ForeColor = System.Drawing.Color.Red
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeConexao.Text = "Vazio"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1205, 77)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Regime do IVA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaRegimeDoIva
        '
        Me.legendaRegimeDoIva.BackColor = System.Drawing.Color.Silver
        Me.legendaRegimeDoIva.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaRegimeDoIva.Location = New System.Drawing.Point(319, 16)
        Me.legendaRegimeDoIva.Name = "legendaRegimeDoIva"
        Me.legendaRegimeDoIva.Size = New System.Drawing.Size(504, 34)
        Me.legendaRegimeDoIva.TabIndex = 1
        Me.legendaRegimeDoIva.Text = "Vazio"
        Me.legendaRegimeDoIva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaFacturacaoElectronica
        '
        Me.legendaFacturacaoElectronica.BackColor = System.Drawing.Color.Silver
        Me.legendaFacturacaoElectronica.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaFacturacaoElectronica.Location = New System.Drawing.Point(319, 53)
        Me.legendaFacturacaoElectronica.Name = "legendaFacturacaoElectronica"
        Me.legendaFacturacaoElectronica.Size = New System.Drawing.Size(504, 34)
        Me.legendaFacturacaoElectronica.TabIndex = 3
        Me.legendaFacturacaoElectronica.Text = "Vazio"
        Me.legendaFacturacaoElectronica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 34)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Facturação Electrónica:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoEditarFacturacaoElectronica
        '
        Me.botaoEditarFacturacaoElectronica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditarFacturacaoElectronica.Location = New System.Drawing.Point(829, 53)
        Me.botaoEditarFacturacaoElectronica.Name = "botaoEditarFacturacaoElectronica"
        Me.botaoEditarFacturacaoElectronica.Size = New System.Drawing.Size(66, 34)
        Me.botaoEditarFacturacaoElectronica.TabIndex = 4
        Me.botaoEditarFacturacaoElectronica.TabStop = True
        Me.botaoEditarFacturacaoElectronica.Text = "Editar"
        Me.botaoEditarFacturacaoElectronica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoEditarRegimeIVA
        '
        Me.botaoEditarRegimeIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditarRegimeIVA.Location = New System.Drawing.Point(829, 19)
        Me.botaoEditarRegimeIVA.Name = "botaoEditarRegimeIVA"
        Me.botaoEditarRegimeIVA.Size = New System.Drawing.Size(66, 34)
        Me.botaoEditarRegimeIVA.TabIndex = 5
        Me.botaoEditarRegimeIVA.TabStop = True
        Me.botaoEditarRegimeIVA.Text = "Editar"
        Me.botaoEditarRegimeIVA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FzPainelControloInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FzPainelControloInicio"
        Me.Size = New System.Drawing.Size(1205, 584)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeConexao As ToolStripStatusLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents legendaFacturacaoElectronica As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents legendaRegimeDoIva As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents botaoEditarFacturacaoElectronica As LinkLabel
    Friend WithEvents botaoEditarRegimeIVA As LinkLabel
End Class
