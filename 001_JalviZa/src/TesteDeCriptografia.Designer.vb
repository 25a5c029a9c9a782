<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TesteDeCriptografia
    Inherits System.Windows.Forms.Form

    'Form esta substituindo o método Dispose para limpar a lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TesteDeCriptografia))
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.textoSerial = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.textoChavePrivada = New System.Windows.Forms.RichTextBox()
        Me.textoUsername = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rodapeCodigoLicenca = New System.Windows.Forms.Label()
        Me.textoCodigoModulo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoTempo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoNomeModulo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoNIF = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoLicença = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Green
        Me.Button6.Location = New System.Drawing.Point(543, 647)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(343, 65)
        Me.Button6.TabIndex = 60
        Me.Button6.Text = "ACTUALIZAR 2"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Green
        Me.Button5.Location = New System.Drawing.Point(543, 567)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(343, 65)
        Me.Button5.TabIndex = 59
        Me.Button5.Text = "ACTUALIZAR"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Green
        Me.Button4.Location = New System.Drawing.Point(120, 638)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(343, 65)
        Me.Button4.TabIndex = 58
        Me.Button4.Text = "ENTRAR"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(1045, 638)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(343, 65)
        Me.Button3.TabIndex = 57
        Me.Button3.Text = "ENTRAR"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(1045, 567)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(343, 65)
        Me.Button2.TabIndex = 56
        Me.Button2.Text = "BUSCAR LICENÇA"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'textoSerial
        '
        Me.textoSerial.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerial.Location = New System.Drawing.Point(323, 316)
        Me.textoSerial.Name = "textoSerial"
        Me.textoSerial.Size = New System.Drawing.Size(1080, 27)
        Me.textoSerial.TabIndex = 55
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(118, 316)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(199, 27)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Serial:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoChavePrivada
        '
        Me.textoChavePrivada.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivada.Location = New System.Drawing.Point(146, 53)
        Me.textoChavePrivada.Name = "textoChavePrivada"
        Me.textoChavePrivada.Size = New System.Drawing.Size(1274, 149)
        Me.textoChavePrivada.TabIndex = 53
        Me.textoChavePrivada.Text = resources.GetString("textoChavePrivada.Text")
        '
        'textoUsername
        '
        Me.textoUsername.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername.Location = New System.Drawing.Point(323, 514)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(1080, 27)
        Me.textoUsername.TabIndex = 52
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(118, 514)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(199, 27)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Username:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rodapeCodigoLicenca
        '
        Me.rodapeCodigoLicenca.BackColor = System.Drawing.Color.Silver
        Me.rodapeCodigoLicenca.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoLicenca.Location = New System.Drawing.Point(133, 223)
        Me.rodapeCodigoLicenca.Name = "rodapeCodigoLicenca"
        Me.rodapeCodigoLicenca.Size = New System.Drawing.Size(1287, 74)
        Me.rodapeCodigoLicenca.TabIndex = 50
        Me.rodapeCodigoLicenca.Text = "Vazio"
        Me.rodapeCodigoLicenca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoCodigoModulo
        '
        Me.textoCodigoModulo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoModulo.Location = New System.Drawing.Point(323, 481)
        Me.textoCodigoModulo.Name = "textoCodigoModulo"
        Me.textoCodigoModulo.Size = New System.Drawing.Size(1080, 27)
        Me.textoCodigoModulo.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(118, 481)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 27)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "CODIGO MODULO:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTempo
        '
        Me.textoTempo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempo.Location = New System.Drawing.Point(323, 448)
        Me.textoTempo.Name = "textoTempo"
        Me.textoTempo.Size = New System.Drawing.Size(1080, 27)
        Me.textoTempo.TabIndex = 47
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(118, 448)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 27)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "TEMPO:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomeModulo
        '
        Me.textoNomeModulo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeModulo.Location = New System.Drawing.Point(323, 415)
        Me.textoNomeModulo.Name = "textoNomeModulo"
        Me.textoNomeModulo.Size = New System.Drawing.Size(1080, 27)
        Me.textoNomeModulo.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(118, 415)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 27)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "MÓDULO:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNIF
        '
        Me.textoNIF.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNIF.Location = New System.Drawing.Point(323, 382)
        Me.textoNIF.Name = "textoNIF"
        Me.textoNIF.Size = New System.Drawing.Size(1080, 27)
        Me.textoNIF.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 382)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(199, 27)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "NIF:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoLicença
        '
        Me.textoLicença.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoLicença.Location = New System.Drawing.Point(323, 349)
        Me.textoLicença.Name = "textoLicença"
        Me.textoLicença.Size = New System.Drawing.Size(1080, 27)
        Me.textoLicença.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(118, 349)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 27)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Licença:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(120, 567)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(343, 65)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "BUSCAR LICENÇA"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TesteDeCriptografia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1539, 764)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.textoSerial)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.textoChavePrivada)
        Me.Controls.Add(Me.textoUsername)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.rodapeCodigoLicenca)
        Me.Controls.Add(Me.textoCodigoModulo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.textoTempo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.textoNomeModulo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.textoNIF)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textoLicença)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "TesteDeCriptografia"
        Me.Text = "TesteDeCriptografia"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents textoSerial As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents textoChavePrivada As RichTextBox
    Friend WithEvents textoUsername As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents rodapeCodigoLicenca As Label
    Friend WithEvents textoCodigoModulo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents textoTempo As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents textoNomeModulo As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents textoNIF As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents textoLicença As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
End Class
