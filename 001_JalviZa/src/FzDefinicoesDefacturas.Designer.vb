<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FzDefinicoesDefacturas
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comboModeloFR = New System.Windows.Forms.ComboBox()
        Me.comboModeloFT = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.comboTamanhoFaturaRecibo = New System.Windows.Forms.ComboBox()
        Me.comboTamanhoFactura = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(861, 62)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 519)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(861, 62)
        Me.Panel2.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.comboModeloFR)
        Me.Panel3.Controls.Add(Me.comboModeloFT)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.comboTamanhoFaturaRecibo)
        Me.Panel3.Controls.Add(Me.comboTamanhoFactura)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 62)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(861, 457)
        Me.Panel3.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkGray
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(372, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 29)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "MODELO"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'comboModeloFR
        '
        Me.comboModeloFR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboModeloFR.FormattingEnabled = True
        Me.comboModeloFR.Items.AddRange(New Object() {"01"})
        Me.comboModeloFR.Location = New System.Drawing.Point(372, 143)
        Me.comboModeloFR.Name = "comboModeloFR"
        Me.comboModeloFR.Size = New System.Drawing.Size(121, 29)
        Me.comboModeloFR.TabIndex = 11
        '
        'comboModeloFT
        '
        Me.comboModeloFT.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboModeloFT.FormattingEnabled = True
        Me.comboModeloFT.Items.AddRange(New Object() {"01"})
        Me.comboModeloFT.Location = New System.Drawing.Point(372, 111)
        Me.comboModeloFT.Name = "comboModeloFT"
        Me.comboModeloFT.Size = New System.Drawing.Size(121, 29)
        Me.comboModeloFT.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkGray
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(245, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 29)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "TAMANHO"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGray
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "TIPO DE DOCUMENTO"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboTamanhoFaturaRecibo
        '
        Me.comboTamanhoFaturaRecibo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTamanhoFaturaRecibo.FormattingEnabled = True
        Me.comboTamanhoFaturaRecibo.Items.AddRange(New Object() {"A4", "AG8"})
        Me.comboTamanhoFaturaRecibo.Location = New System.Drawing.Point(245, 143)
        Me.comboTamanhoFaturaRecibo.Name = "comboTamanhoFaturaRecibo"
        Me.comboTamanhoFaturaRecibo.Size = New System.Drawing.Size(121, 29)
        Me.comboTamanhoFaturaRecibo.TabIndex = 7
        '
        'comboTamanhoFactura
        '
        Me.comboTamanhoFactura.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTamanhoFactura.FormattingEnabled = True
        Me.comboTamanhoFactura.Items.AddRange(New Object() {"A4", "AG8"})
        Me.comboTamanhoFactura.Location = New System.Drawing.Point(245, 111)
        Me.comboTamanhoFactura.Name = "comboTamanhoFactura"
        Me.comboTamanhoFactura.Size = New System.Drawing.Size(121, 29)
        Me.comboTamanhoFactura.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkGray
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(219, 29)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "FACTURA RECIBO:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkGray
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 29)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "FACTURA À CRÉDITO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FzDefinicoesDefacturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FzDefinicoesDefacturas"
        Me.Size = New System.Drawing.Size(861, 581)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents comboTamanhoFaturaRecibo As ComboBox
    Friend WithEvents comboTamanhoFactura As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents comboModeloFR As ComboBox
    Friend WithEvents comboModeloFT As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
End Class
