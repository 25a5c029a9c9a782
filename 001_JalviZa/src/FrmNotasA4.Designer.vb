<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotasA4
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
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeCodigoVendaJalnevan = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeModelo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTamanho = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEstamosEmTeste = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapecaminhoPastaDados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVendaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.Name = "ReportViewer1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeCodigoVendaJalnevan, Me.rodapeModelo, Me.rodapeCodigoTamanho, Me.rodapeEstamosEmTeste, Me.rodapeCodigoTipoDocumento, Me.rodapeConexao, Me.rodapecaminhoPastaDados, Me.rodapeCodigoCliente, Me.rodapeCodigoVendaAGT, Me.rodapeUsername})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeCodigoVendaJalnevan
        '
        Me.rodapeCodigoVendaJalnevan.Name = "rodapeCodigoVendaJalnevan"
        Me.rodapeCodigoVendaJalnevan.Text = "Vazio"
        '
        'rodapeModelo
        '
        Me.rodapeModelo.Name = "rodapeModelo"
        Me.rodapeModelo.Text = "Vazio"
        '
        'rodapeCodigoTamanho
        '
        Me.rodapeCodigoTamanho.Name = "rodapeCodigoTamanho"
        Me.rodapeCodigoTamanho.Text = "Vazio"
        '
        'rodapeEstamosEmTeste
        '
        Me.rodapeEstamosEmTeste.Name = "rodapeEstamosEmTeste"
        Me.rodapeEstamosEmTeste.Text = "Vazio"
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Text = "Vazio"
        '
        'rodapecaminhoPastaDados
        '
        Me.rodapecaminhoPastaDados.Name = "rodapecaminhoPastaDados"
        Me.rodapecaminhoPastaDados.Text = "Vazio"
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'rodapeCodigoVendaAGT
        '
        Me.rodapeCodigoVendaAGT.Name = "rodapeCodigoVendaAGT"
        Me.rodapeCodigoVendaAGT.Text = "Vazio"
        '
        'rodapeUsername
        '
        Me.rodapeUsername.Name = "rodapeUsername"
        Me.rodapeUsername.Text = "Vazio"
        '
        'FrmNotasA4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmNotasA4"
        Me.Text = "JALNEVAN/Guia"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents rodapeCodigoVendaJalnevan As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeModelo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoTamanho As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeEstamosEmTeste As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoTipoDocumento As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapecaminhoPastaDados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCliente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoVendaAGT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeUsername As System.Windows.Forms.ToolStripStatusLabel
End Class
