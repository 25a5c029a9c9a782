<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdocVendasDoCAIXA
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.textoDataInicio = New System.Windows.Forms.DateTimePicker()
        Me.textoDataFim = New System.Windows.Forms.DateTimePicker()
        Me.botaoRecarregar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernameLogado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernamePesquisa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminhoLogo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textoDataInicio)
        Me.GroupBox1.Controls.Add(Me.textoDataFim)
        Me.GroupBox1.Controls.Add(Me.botaoRecarregar)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 684)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Período de incidência"
        '
        'textoDataInicio
        '
        Me.textoDataInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataInicio.Location = New System.Drawing.Point(6, 30)
        Me.textoDataInicio.Name = "textoDataInicio"
        Me.textoDataInicio.Size = New System.Drawing.Size(148, 30)
        Me.textoDataInicio.TabIndex = 0
        '
        'textoDataFim
        '
        Me.textoDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataFim.Location = New System.Drawing.Point(6, 70)
        Me.textoDataFim.Name = "textoDataFim"
        Me.textoDataFim.Size = New System.Drawing.Size(148, 30)
        Me.textoDataFim.TabIndex = 1
        '
        'botaoRecarregar
        '
        Me.botaoRecarregar.Location = New System.Drawing.Point(6, 110)
        Me.botaoRecarregar.Name = "botaoRecarregar"
        Me.botaoRecarregar.Size = New System.Drawing.Size(148, 41)
        Me.botaoRecarregar.TabIndex = 2
        Me.botaoRecarregar.Text = "Actualizar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeConexao, Me.rodapeUsernameLogado, Me.rodapeUsernamePesquisa, Me.rodapeCaminhoLogo, Me.rodapeCodigoTipoDocumento})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Text = "Vazio"
        '
        'rodapeUsernameLogado
        '
        Me.rodapeUsernameLogado.Name = "rodapeUsernameLogado"
        Me.rodapeUsernameLogado.Text = "Vazio"
        '
        'rodapeUsernamePesquisa
        '
        Me.rodapeUsernamePesquisa.Name = "rodapeUsernamePesquisa"
        Me.rodapeUsernamePesquisa.Text = "Vazio"
        '
        'rodapeCaminhoLogo
        '
        Me.rodapeCaminhoLogo.Name = "rodapeCaminhoLogo"
        Me.rodapeCaminhoLogo.Text = "Vazio"
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
        '
        'FrmAdocVendasDoCAIXA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1306, 684)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmAdocVendasDoCAIXA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listagem de Vendas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents textoDataInicio As DateTimePicker
    Friend WithEvents textoDataFim As DateTimePicker
    Friend WithEvents botaoRecarregar As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Public WithEvents rodapeConexao As ToolStripStatusLabel
    Public WithEvents rodapeUsernameLogado As ToolStripStatusLabel
    Public WithEvents rodapeUsernamePesquisa As ToolStripStatusLabel
    Public WithEvents rodapeCaminhoLogo As ToolStripStatusLabel
    Public WithEvents rodapeCodigoTipoDocumento As ToolStripStatusLabel
End Class
