<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM000_FACTURAS_FACTURAS_FATURAS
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboCaminhoWindows = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.textoUsername = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textoEstadoPT = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoEstadoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaUsername = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CodigoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoCodigoCaixaGeral = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoCodigoDiario = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1420, 684)
        Me.Panel1.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.panelSalaCentral)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(82, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1338, 684)
        Me.Panel3.TabIndex = 1
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(0, 191)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(1338, 164)
        Me.panelSalaCentral.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.comboCaminhoWindows)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.textoUsername)
        Me.Panel5.Controls.Add(Me.Button6)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 355)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1338, 329)
        Me.Panel5.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(341, 15)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(518, 189)
        Me.Button3.TabIndex = 91
        Me.Button3.Text = "Factura AG"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(969, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 23)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Caminho:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboCaminhoWindows
        '
        Me.comboCaminhoWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCaminhoWindows.FormattingEnabled = True
        Me.comboCaminhoWindows.Items.AddRange(New Object() {"System32", "System33"})
        Me.comboCaminhoWindows.Location = New System.Drawing.Point(969, 56)
        Me.comboCaminhoWindows.Name = "comboCaminhoWindows"
        Me.comboCaminhoWindows.Size = New System.Drawing.Size(116, 28)
        Me.comboCaminhoWindows.TabIndex = 89
        Me.comboCaminhoWindows.Text = "System32"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(969, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(230, 48)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Criar Côdigo QR"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(6, 146)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(227, 39)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "MENU INICIO"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'textoUsername
        '
        Me.textoUsername.Location = New System.Drawing.Point(1182, 18)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(140, 20)
        Me.textoUsername.TabIndex = 12
        Me.textoUsername.Text = "admin"
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(6, 191)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(227, 38)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "BUSCAR CAIXA"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(6, 235)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(227, 30)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Fechar Caixa"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(6, 110)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(227, 30)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Carregar Dados de Sessão"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(238, 50)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Menu Facturação"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.textoEstadoPT)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.textoEstadoCaixaIndividual)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.legendaUsername)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.CodigoCaixaIndividual)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.textoCodigoCaixaGeral)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.textoCodigoDiario)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1338, 191)
        Me.Panel4.TabIndex = 1
        '
        'textoEstadoPT
        '
        Me.textoEstadoPT.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoPT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoPT.Location = New System.Drawing.Point(479, 138)
        Me.textoEstadoPT.Name = "textoEstadoPT"
        Me.textoEstadoPT.Size = New System.Drawing.Size(360, 23)
        Me.textoEstadoPT.TabIndex = 11
        Me.textoEstadoPT.Text = "Label9"
        Me.textoEstadoPT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(295, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 23)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Estado da Caixa (PT):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstadoCaixaIndividual
        '
        Me.textoEstadoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoCaixaIndividual.Location = New System.Drawing.Point(479, 113)
        Me.textoEstadoCaixaIndividual.Name = "textoEstadoCaixaIndividual"
        Me.textoEstadoCaixaIndividual.Size = New System.Drawing.Size(360, 23)
        Me.textoEstadoCaixaIndividual.TabIndex = 9
        Me.textoEstadoCaixaIndividual.Text = "Label9"
        Me.textoEstadoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(295, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(178, 23)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Estado da Caixa (EN):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaUsername
        '
        Me.legendaUsername.BackColor = System.Drawing.Color.Silver
        Me.legendaUsername.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUsername.Location = New System.Drawing.Point(479, 87)
        Me.legendaUsername.Name = "legendaUsername"
        Me.legendaUsername.Size = New System.Drawing.Size(360, 23)
        Me.legendaUsername.TabIndex = 7
        Me.legendaUsername.Text = "Label7"
        Me.legendaUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(295, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(178, 23)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Username:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CodigoCaixaIndividual
        '
        Me.CodigoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.CodigoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoCaixaIndividual.Location = New System.Drawing.Point(479, 61)
        Me.CodigoCaixaIndividual.Name = "CodigoCaixaIndividual"
        Me.CodigoCaixaIndividual.Size = New System.Drawing.Size(360, 23)
        Me.CodigoCaixaIndividual.TabIndex = 5
        Me.CodigoCaixaIndividual.Text = "Label5"
        Me.CodigoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(295, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 23)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Caixa Individual"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoCaixaGeral
        '
        Me.textoCodigoCaixaGeral.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoCaixaGeral.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoCaixaGeral.Location = New System.Drawing.Point(479, 35)
        Me.textoCodigoCaixaGeral.Name = "textoCodigoCaixaGeral"
        Me.textoCodigoCaixaGeral.Size = New System.Drawing.Size(360, 23)
        Me.textoCodigoCaixaGeral.TabIndex = 3
        Me.textoCodigoCaixaGeral.Text = "Label3"
        Me.textoCodigoCaixaGeral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(295, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Caixa Geral:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoDiario
        '
        Me.textoCodigoDiario.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoDiario.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoDiario.Location = New System.Drawing.Point(479, 9)
        Me.textoCodigoDiario.Name = "textoCodigoDiario"
        Me.textoCodigoDiario.Size = New System.Drawing.Size(360, 23)
        Me.textoCodigoDiario.TabIndex = 1
        Me.textoCodigoDiario.Text = "Label2"
        Me.textoCodigoDiario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(295, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Diário:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(82, 684)
        Me.Panel2.TabIndex = 0
        '
        'AM000_FACTURAS_FACTURAS_FATURAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1420, 684)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM000_FACTURAS_FACTURAS_FATURAS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM000_FACTURAS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents panelSalaCentral As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Button7 As Button
    Friend WithEvents textoUsername As TextBox
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoEstadoPT As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents textoEstadoCaixaIndividual As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaUsername As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents CodigoCaixaIndividual As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents textoCodigoCaixaGeral As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents textoCodigoDiario As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents comboCaminhoWindows As ComboBox
    Friend WithEvents Button3 As Button
End Class
