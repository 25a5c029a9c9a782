<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompararTEXTOS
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
        Me.textoA = New System.Windows.Forms.RichTextBox()
        Me.textoB = New System.Windows.Forms.RichTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'textoA
        '
        Me.textoA.Dock = System.Windows.Forms.DockStyle.Top
        Me.textoA.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoA.Location = New System.Drawing.Point(0, 0)
        Me.textoA.Name = "textoA"
        Me.textoA.Size = New System.Drawing.Size(1222, 339)
        Me.textoA.TabIndex = 0
        Me.textoA.Text = ""
        '
        'textoB
        '
        Me.textoB.Dock = System.Windows.Forms.DockStyle.Top
        Me.textoB.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoB.Location = New System.Drawing.Point(0, 339)
        Me.textoB.Name = "textoB"
        Me.textoB.Size = New System.Drawing.Size(1222, 341)
        Me.textoB.TabIndex = 1
        Me.textoB.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 686)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 25)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Comparar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmCompararTEXTOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1222, 720)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.textoB)
        Me.Controls.Add(Me.textoA)
        Me.Name = "FrmCompararTEXTOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCompararTEXTOS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents textoA As RichTextBox
    Friend WithEvents textoB As RichTextBox
    Friend WithEvents Button1 As Button
End Class
