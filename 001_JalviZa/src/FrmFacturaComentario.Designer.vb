<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFacturaComentario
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
        Me.textoObservacao1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoObservacao2 = New System.Windows.Forms.TextBox()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeCodigoVendaJalnevan = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(140, 22)
        Me.Label1.Text = "Comentário 1:"
        Me.Label1.Name = "Label1"
        '
        'textoObservacao1
        '
        Me.textoObservacao1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoObservacao1.Location = New System.Drawing.Point(20, 45)
        Me.textoObservacao1.Size = New System.Drawing.Size(510, 50)
        Me.textoObservacao1.Multiline = True
        Me.textoObservacao1.Name = "textoObservacao1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(20, 105)
        Me.Label2.Size = New System.Drawing.Size(140, 22)
        Me.Label2.Text = "Comentário 2:"
        Me.Label2.Name = "Label2"
        '
        'textoObservacao2
        '
        Me.textoObservacao2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoObservacao2.Location = New System.Drawing.Point(20, 130)
        Me.textoObservacao2.Size = New System.Drawing.Size(510, 50)
        Me.textoObservacao2.Multiline = True
        Me.textoObservacao2.Name = "textoObservacao2"
        '
        'botaoGravar
        '
        Me.botaoGravar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.ForeColor = System.Drawing.Color.White
        Me.botaoGravar.Location = New System.Drawing.Point(290, 195)
        Me.botaoGravar.Size = New System.Drawing.Size(115, 30)
        Me.botaoGravar.Text = "Gravar"
        Me.botaoGravar.UseVisualStyleBackColor = False
        Me.botaoGravar.Name = "botaoGravar"
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.ForeColor = System.Drawing.Color.White
        Me.botaoCancelar.Location = New System.Drawing.Point(415, 195)
        Me.botaoCancelar.Size = New System.Drawing.Size(115, 30)
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.UseVisualStyleBackColor = False
        Me.botaoCancelar.Name = "botaoCancelar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeCodigoVendaJalnevan})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeCodigoVendaJalnevan
        '
        Me.rodapeCodigoVendaJalnevan.Name = "rodapeCodigoVendaJalnevan"
        Me.rodapeCodigoVendaJalnevan.Text = "Vazio"
        '
        'FrmFacturaComentario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 260)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.textoObservacao1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textoObservacao2)
        Me.Controls.Add(Me.botaoGravar)
        Me.Controls.Add(Me.botaoCancelar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmFacturaComentario"
        Me.Text = "JALNEVAN/Comentário da factura"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textoObservacao1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textoObservacao2 As System.Windows.Forms.TextBox
    Friend WithEvents botaoGravar As System.Windows.Forms.Button
    Friend WithEvents botaoCancelar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents rodapeCodigoVendaJalnevan As System.Windows.Forms.ToolStripStatusLabel
End Class
