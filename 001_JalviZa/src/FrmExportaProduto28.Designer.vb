<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportaProduto28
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.legendaFicheiro = New System.Windows.Forms.Label()
        Me.botaoExportar = New System.Windows.Forms.Button()
        Me.botaoFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(520, 22)
        Me.Label1.Text = "Grava os produtos e serviços activos num ficheiro que outra empresa pode importar."
        Me.Label1.Name = "Label1"
        '
        'legendaFicheiro
        '
        Me.legendaFicheiro.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaFicheiro.AutoSize = False
        Me.legendaFicheiro.Location = New System.Drawing.Point(20, 55)
        Me.legendaFicheiro.Size = New System.Drawing.Size(520, 22)
        Me.legendaFicheiro.Text = ""
        Me.legendaFicheiro.Name = "legendaFicheiro"
        '
        'botaoExportar
        '
        Me.botaoExportar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExportar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoExportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoExportar.ForeColor = System.Drawing.Color.White
        Me.botaoExportar.Location = New System.Drawing.Point(290, 95)
        Me.botaoExportar.Size = New System.Drawing.Size(115, 30)
        Me.botaoExportar.Text = "Exportar"
        Me.botaoExportar.UseVisualStyleBackColor = False
        Me.botaoExportar.Name = "botaoExportar"
        '
        'botaoFechar
        '
        Me.botaoFechar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoFechar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoFechar.ForeColor = System.Drawing.Color.White
        Me.botaoFechar.Location = New System.Drawing.Point(415, 95)
        Me.botaoFechar.Size = New System.Drawing.Size(115, 30)
        Me.botaoFechar.Text = "Fechar"
        Me.botaoFechar.UseVisualStyleBackColor = False
        Me.botaoFechar.Name = "botaoFechar"
        '
        'FrmExportaProduto28
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 170)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.legendaFicheiro)
        Me.Controls.Add(Me.botaoExportar)
        Me.Controls.Add(Me.botaoFechar)
        Me.Name = "FrmExportaProduto28"
        Me.Text = "JALNEVAN/Exportar produtos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents legendaFicheiro As System.Windows.Forms.Label
    Friend WithEvents botaoExportar As System.Windows.Forms.Button
    Friend WithEvents botaoFechar As System.Windows.Forms.Button
End Class
