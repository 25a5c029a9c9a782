<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F0000InicioTESTE
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(362, 236)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(228, 40)
        Me.Button8.TabIndex = 15
        Me.Button8.Text = "Clientes"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(-10, 190)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(228, 40)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "MENU ADMINISTRADOR"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(-10, 236)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(228, 40)
        Me.Button7.TabIndex = 14
        Me.Button7.Text = "MEGA MENU"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(911, 400)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(200, 30)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Ver Licença"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(-19, 393)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(254, 57)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Ver Licença"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(664, 400)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(200, 43)
        Me.Button6.TabIndex = 13
        Me.Button6.Text = "CARTA DE INTENÇÃO"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(447, 381)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 69)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "sAIR"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(241, 412)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(200, 38)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "Utilizadores"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'F0000InicioTESTE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1217, 725)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button5)
        Me.Name = "F0000InicioTESTE"
        Me.Text = "F0000InicioTESTE"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button8 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button5 As Button
End Class
