<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDetalheErroMAC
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textoMacsGuardado = New System.Windows.Forms.Label()
        Me.textoMacsReal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoSerialCpuGuardado = New System.Windows.Forms.Label()
        Me.textoSerialBiosGuardado = New System.Windows.Forms.Label()
        Me.textoSerialNomePcGuardado = New System.Windows.Forms.Label()
        Me.textoSerialUuIdGuardado = New System.Windows.Forms.Label()
        Me.textoSerialPlacaMaeGuardado = New System.Windows.Forms.Label()
        Me.textoSerialHdGuardado = New System.Windows.Forms.Label()
        Me.textoSerialCpuReal = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.textoSerialBiosReal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.textoSerialNomePcReal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoSerialUuIdReal = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoSerialPlacaMaeReal = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoSerialHdReal = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(983, 412)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.textoMacsGuardado)
        Me.Panel4.Controls.Add(Me.textoMacsReal)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.textoSerialCpuGuardado)
        Me.Panel4.Controls.Add(Me.textoSerialBiosGuardado)
        Me.Panel4.Controls.Add(Me.textoSerialNomePcGuardado)
        Me.Panel4.Controls.Add(Me.textoSerialUuIdGuardado)
        Me.Panel4.Controls.Add(Me.textoSerialPlacaMaeGuardado)
        Me.Panel4.Controls.Add(Me.textoSerialHdGuardado)
        Me.Panel4.Controls.Add(Me.textoSerialCpuReal)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.textoSerialBiosReal)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.textoSerialNomePcReal)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.textoSerialUuIdReal)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.textoSerialPlacaMaeReal)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.textoSerialHdReal)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 44)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(983, 343)
        Me.Panel4.TabIndex = 2
        '
        'textoMacsGuardado
        '
        Me.textoMacsGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoMacsGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMacsGuardado.Location = New System.Drawing.Point(517, 216)
        Me.textoMacsGuardado.Name = "textoMacsGuardado"
        Me.textoMacsGuardado.Size = New System.Drawing.Size(450, 112)
        Me.textoMacsGuardado.TabIndex = 21
        Me.textoMacsGuardado.Text = "Vazio"
        Me.textoMacsGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoMacsReal
        '
        Me.textoMacsReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoMacsReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMacsReal.Location = New System.Drawing.Point(127, 216)
        Me.textoMacsReal.Name = "textoMacsReal"
        Me.textoMacsReal.Size = New System.Drawing.Size(380, 112)
        Me.textoMacsReal.TabIndex = 20
        Me.textoMacsReal.Text = "Vazio"
        Me.textoMacsReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 112)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "MAC:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSerialCpuGuardado
        '
        Me.textoSerialCpuGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialCpuGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialCpuGuardado.Location = New System.Drawing.Point(517, 182)
        Me.textoSerialCpuGuardado.Name = "textoSerialCpuGuardado"
        Me.textoSerialCpuGuardado.Size = New System.Drawing.Size(450, 29)
        Me.textoSerialCpuGuardado.TabIndex = 18
        Me.textoSerialCpuGuardado.Text = "Vazio"
        Me.textoSerialCpuGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoSerialBiosGuardado
        '
        Me.textoSerialBiosGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialBiosGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialBiosGuardado.Location = New System.Drawing.Point(517, 148)
        Me.textoSerialBiosGuardado.Name = "textoSerialBiosGuardado"
        Me.textoSerialBiosGuardado.Size = New System.Drawing.Size(450, 29)
        Me.textoSerialBiosGuardado.TabIndex = 17
        Me.textoSerialBiosGuardado.Text = "Vazio"
        Me.textoSerialBiosGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoSerialNomePcGuardado
        '
        Me.textoSerialNomePcGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialNomePcGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialNomePcGuardado.Location = New System.Drawing.Point(517, 115)
        Me.textoSerialNomePcGuardado.Name = "textoSerialNomePcGuardado"
        Me.textoSerialNomePcGuardado.Size = New System.Drawing.Size(450, 29)
        Me.textoSerialNomePcGuardado.TabIndex = 16
        Me.textoSerialNomePcGuardado.Text = "Vazio"
        Me.textoSerialNomePcGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoSerialUuIdGuardado
        '
        Me.textoSerialUuIdGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialUuIdGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialUuIdGuardado.Location = New System.Drawing.Point(517, 81)
        Me.textoSerialUuIdGuardado.Name = "textoSerialUuIdGuardado"
        Me.textoSerialUuIdGuardado.Size = New System.Drawing.Size(450, 29)
        Me.textoSerialUuIdGuardado.TabIndex = 15
        Me.textoSerialUuIdGuardado.Text = "Vazio"
        Me.textoSerialUuIdGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoSerialPlacaMaeGuardado
        '
        Me.textoSerialPlacaMaeGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialPlacaMaeGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialPlacaMaeGuardado.Location = New System.Drawing.Point(517, 48)
        Me.textoSerialPlacaMaeGuardado.Name = "textoSerialPlacaMaeGuardado"
        Me.textoSerialPlacaMaeGuardado.Size = New System.Drawing.Size(450, 29)
        Me.textoSerialPlacaMaeGuardado.TabIndex = 14
        Me.textoSerialPlacaMaeGuardado.Text = "Vazio"
        Me.textoSerialPlacaMaeGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoSerialHdGuardado
        '
        Me.textoSerialHdGuardado.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialHdGuardado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialHdGuardado.Location = New System.Drawing.Point(517, 15)
        Me.textoSerialHdGuardado.Name = "textoSerialHdGuardado"
        Me.textoSerialHdGuardado.Size = New System.Drawing.Size(450, 29)
        Me.textoSerialHdGuardado.TabIndex = 13
        Me.textoSerialHdGuardado.Text = "Vazio"
        Me.textoSerialHdGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoSerialCpuReal
        '
        Me.textoSerialCpuReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialCpuReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialCpuReal.Location = New System.Drawing.Point(127, 182)
        Me.textoSerialCpuReal.Name = "textoSerialCpuReal"
        Me.textoSerialCpuReal.Size = New System.Drawing.Size(380, 29)
        Me.textoSerialCpuReal.TabIndex = 11
        Me.textoSerialCpuReal.Text = "Vazio"
        Me.textoSerialCpuReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gainsboro
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 182)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 29)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "CPU:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSerialBiosReal
        '
        Me.textoSerialBiosReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialBiosReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialBiosReal.Location = New System.Drawing.Point(127, 148)
        Me.textoSerialBiosReal.Name = "textoSerialBiosReal"
        Me.textoSerialBiosReal.Size = New System.Drawing.Size(380, 29)
        Me.textoSerialBiosReal.TabIndex = 9
        Me.textoSerialBiosReal.Text = "Vazio"
        Me.textoSerialBiosReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gainsboro
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 29)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "BIOS:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSerialNomePcReal
        '
        Me.textoSerialNomePcReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialNomePcReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialNomePcReal.Location = New System.Drawing.Point(127, 115)
        Me.textoSerialNomePcReal.Name = "textoSerialNomePcReal"
        Me.textoSerialNomePcReal.Size = New System.Drawing.Size(380, 29)
        Me.textoSerialNomePcReal.TabIndex = 7
        Me.textoSerialNomePcReal.Text = "Vazio"
        Me.textoSerialNomePcReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 29)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "NAME:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSerialUuIdReal
        '
        Me.textoSerialUuIdReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialUuIdReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialUuIdReal.Location = New System.Drawing.Point(127, 81)
        Me.textoSerialUuIdReal.Name = "textoSerialUuIdReal"
        Me.textoSerialUuIdReal.Size = New System.Drawing.Size(380, 29)
        Me.textoSerialUuIdReal.TabIndex = 5
        Me.textoSerialUuIdReal.Text = "Vazio"
        Me.textoSerialUuIdReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 29)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "UUID:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSerialPlacaMaeReal
        '
        Me.textoSerialPlacaMaeReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialPlacaMaeReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialPlacaMaeReal.Location = New System.Drawing.Point(127, 48)
        Me.textoSerialPlacaMaeReal.Name = "textoSerialPlacaMaeReal"
        Me.textoSerialPlacaMaeReal.Size = New System.Drawing.Size(380, 29)
        Me.textoSerialPlacaMaeReal.TabIndex = 3
        Me.textoSerialPlacaMaeReal.Text = "Vazio"
        Me.textoSerialPlacaMaeReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "MBOARD:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSerialHdReal
        '
        Me.textoSerialHdReal.BackColor = System.Drawing.Color.Gainsboro
        Me.textoSerialHdReal.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerialHdReal.Location = New System.Drawing.Point(127, 15)
        Me.textoSerialHdReal.Name = "textoSerialHdReal"
        Me.textoSerialHdReal.Size = New System.Drawing.Size(380, 29)
        Me.textoSerialHdReal.TabIndex = 1
        Me.textoSerialHdReal.Text = "Vazio"
        Me.textoSerialHdReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "HD:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 387)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(983, 25)
        Me.Panel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(983, 44)
        Me.Panel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(983, 44)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "DETALHES DO REGISTO DA LICENÇA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmDetalheErroMAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 412)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FrmDetalheErroMAC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Controlo de registo da Licença"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents textoSerialBiosReal As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents textoSerialNomePcReal As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents textoSerialUuIdReal As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents textoSerialPlacaMaeReal As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents textoSerialHdReal As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents textoSerialCpuReal As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents textoSerialCpuGuardado As Label
    Friend WithEvents textoSerialBiosGuardado As Label
    Friend WithEvents textoSerialNomePcGuardado As Label
    Friend WithEvents textoSerialUuIdGuardado As Label
    Friend WithEvents textoSerialPlacaMaeGuardado As Label
    Friend WithEvents textoSerialHdGuardado As Label
    Friend WithEvents textoMacsGuardado As Label
    Friend WithEvents textoMacsReal As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
End Class
