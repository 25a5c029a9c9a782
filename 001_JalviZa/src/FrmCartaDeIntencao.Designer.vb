<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCartaDeIntencao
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
        Me.comboCliente = New System.Windows.Forms.ComboBox()
        Me.legendaFicheiro = New System.Windows.Forms.Label()
        Me.botaoGerar = New System.Windows.Forms.Button()
        Me.botaoFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Size = New System.Drawing.Size(80, 22)
        Me.Label1.Text = "Cliente:"
        Me.Label1.Name = "Label1"
        '
        'comboCliente
        '
        Me.comboCliente.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCliente.Location = New System.Drawing.Point(105, 20)
        Me.comboCliente.Size = New System.Drawing.Size(425, 22)
        Me.comboCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboCliente.Name = "comboCliente"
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
        'botaoGerar
        '
        Me.botaoGerar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGerar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoGerar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGerar.ForeColor = System.Drawing.Color.White
        Me.botaoGerar.Location = New System.Drawing.Point(290, 95)
        Me.botaoGerar.Size = New System.Drawing.Size(115, 30)
        Me.botaoGerar.Text = "Gerar"
        Me.botaoGerar.UseVisualStyleBackColor = False
        Me.botaoGerar.Name = "botaoGerar"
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
        'FrmCartaDeIntencao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 170)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.comboCliente)
        Me.Controls.Add(Me.legendaFicheiro)
        Me.Controls.Add(Me.botaoGerar)
        Me.Controls.Add(Me.botaoFechar)
        Me.Name = "FrmCartaDeIntencao"
        Me.Text = "JALNEVAN/Carta de intenção"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboCliente As System.Windows.Forms.ComboBox
    Friend WithEvents legendaFicheiro As System.Windows.Forms.Label
    Friend WithEvents botaoGerar As System.Windows.Forms.Button
    Friend WithEvents botaoFechar As System.Windows.Forms.Button
End Class
