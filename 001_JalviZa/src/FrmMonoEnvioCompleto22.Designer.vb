<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMonoEnvioCompleto22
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMonoEnvioCompleto22))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.miniToolStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoRequisicao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigovendaSIGE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigovendaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "SucessoA256.png")
        Me.ImageList1.Images.SetKeyName(1, "CancelarB256.png")
        Me.ImageList1.Images.SetKeyName(2, "ExclamacaoB256.png")
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AccessibleName = "Nova seleção de item"
        Me.miniToolStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.Location = New System.Drawing.Point(346, 1)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.Size = New System.Drawing.Size(1262, 22)
        Me.miniToolStrip.TabIndex = 8
        Me.miniToolStrip.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeCodigoRequisicao, Me.ToolStripStatusLabel2, Me.rodapeCodigovendaSIGE, Me.ToolStripStatusLabel5, Me.rodapeCodigovendaAGT})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 669)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1262, 22)
        Me.StatusStrip1.TabIndex = 9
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
        'FrmMonoEnvioCompleto22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1262, 691)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmMonoEnvioCompleto22"
        Me.Text = "FrmMonoEnvioCompleto22"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents miniToolStrip As StatusStrip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoRequisicao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents rodapeCodigovendaSIGE As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeCodigovendaAGT As ToolStripStatusLabel
End Class
