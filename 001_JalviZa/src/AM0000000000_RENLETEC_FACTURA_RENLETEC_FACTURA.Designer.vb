<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM0000000000_RENLETEC_FACTURA_RENLETEC_FACTURA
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboCaminhoWindows = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.textoUsername = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textoCaminhoServidorPadrao = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboAmbiente = New System.Windows.Forms.ComboBox()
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
        Me.Panel1.Size = New System.Drawing.Size(1554, 712)
        Me.Panel1.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.panelSalaCentral)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(183, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1371, 712)
        Me.Panel3.TabIndex = 1
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(0, 120)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(1371, 157)
        Me.panelSalaCentral.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.comboCaminhoWindows)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.Button34)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.textoUsername)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 277)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1371, 435)
        Me.Panel5.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1086, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 23)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "Caminho:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboCaminhoWindows
        '
        Me.comboCaminhoWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCaminhoWindows.FormattingEnabled = True
        Me.comboCaminhoWindows.Items.AddRange(New Object() {"System32", "System33"})
        Me.comboCaminhoWindows.Location = New System.Drawing.Point(1086, 36)
        Me.comboCaminhoWindows.Name = "comboCaminhoWindows"
        Me.comboCaminhoWindows.Size = New System.Drawing.Size(116, 28)
        Me.comboCaminhoWindows.TabIndex = 87
        Me.comboCaminhoWindows.Text = "System32"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(261, 115)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(511, 75)
        Me.Button4.TabIndex = 81
        Me.Button4.Text = "CARREGAR FACTURA COM JSON"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(313, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(511, 47)
        Me.Button2.TabIndex = 80
        Me.Button2.Text = "CRIAR UM DOCUMENTO JSON"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button34.Location = New System.Drawing.Point(6, 46)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(235, 43)
        Me.Button34.TabIndex = 79
        Me.Button34.Text = "Menu FACTURAÇÃO - MEGA"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(609, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(163, 46)
        Me.Button1.TabIndex = 68
        Me.Button1.Text = "Menu CLIENTES"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button10.Location = New System.Drawing.Point(435, 6)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(168, 46)
        Me.Button10.TabIndex = 67
        Me.Button10.Text = "Menu Serviços"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'textoUsername
        '
        Me.textoUsername.Location = New System.Drawing.Point(1214, 15)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(62, 20)
        Me.textoUsername.TabIndex = 66
        Me.textoUsername.Text = "admin"
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button5.Location = New System.Drawing.Point(261, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(168, 46)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Menu Produtos"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(6, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(235, 34)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Menu Facturação"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.textoCaminhoServidorPadrao)
        Me.Panel4.Controls.Add(Me.Label5)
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
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.comboAmbiente)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1371, 120)
        Me.Panel4.TabIndex = 1
        '
        'textoCaminhoServidorPadrao
        '
        Me.textoCaminhoServidorPadrao.BackColor = System.Drawing.Color.Silver
        Me.textoCaminhoServidorPadrao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCaminhoServidorPadrao.ForeColor = System.Drawing.Color.Green
        Me.textoCaminhoServidorPadrao.Location = New System.Drawing.Point(144, 87)
        Me.textoCaminhoServidorPadrao.Name = "textoCaminhoServidorPadrao"
        Me.textoCaminhoServidorPadrao.Size = New System.Drawing.Size(259, 23)
        Me.textoCaminhoServidorPadrao.TabIndex = 79
        Me.textoCaminhoServidorPadrao.Text = "Label5"
        Me.textoCaminhoServidorPadrao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 23)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Server Padrão:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstadoPT
        '
        Me.textoEstadoPT.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoPT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoPT.Location = New System.Drawing.Point(593, 61)
        Me.textoEstadoPT.Name = "textoEstadoPT"
        Me.textoEstadoPT.Size = New System.Drawing.Size(231, 23)
        Me.textoEstadoPT.TabIndex = 77
        Me.textoEstadoPT.Text = "Label9"
        Me.textoEstadoPT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(409, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 23)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Estado da Caixa (PT):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstadoCaixaIndividual
        '
        Me.textoEstadoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoCaixaIndividual.Location = New System.Drawing.Point(593, 36)
        Me.textoEstadoCaixaIndividual.Name = "textoEstadoCaixaIndividual"
        Me.textoEstadoCaixaIndividual.Size = New System.Drawing.Size(231, 23)
        Me.textoEstadoCaixaIndividual.TabIndex = 75
        Me.textoEstadoCaixaIndividual.Text = "Label9"
        Me.textoEstadoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(409, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(178, 23)
        Me.Label10.TabIndex = 74
        Me.Label10.Text = "Estado da Caixa (EN):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaUsername
        '
        Me.legendaUsername.BackColor = System.Drawing.Color.Silver
        Me.legendaUsername.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUsername.Location = New System.Drawing.Point(593, 10)
        Me.legendaUsername.Name = "legendaUsername"
        Me.legendaUsername.Size = New System.Drawing.Size(231, 23)
        Me.legendaUsername.TabIndex = 73
        Me.legendaUsername.Text = "Label7"
        Me.legendaUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(409, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(178, 23)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Username:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CodigoCaixaIndividual
        '
        Me.CodigoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.CodigoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoCaixaIndividual.Location = New System.Drawing.Point(144, 61)
        Me.CodigoCaixaIndividual.Name = "CodigoCaixaIndividual"
        Me.CodigoCaixaIndividual.Size = New System.Drawing.Size(259, 23)
        Me.CodigoCaixaIndividual.TabIndex = 71
        Me.CodigoCaixaIndividual.Text = "Label5"
        Me.CodigoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 23)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Caixa Individual"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoCaixaGeral
        '
        Me.textoCodigoCaixaGeral.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoCaixaGeral.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoCaixaGeral.Location = New System.Drawing.Point(144, 35)
        Me.textoCodigoCaixaGeral.Name = "textoCodigoCaixaGeral"
        Me.textoCodigoCaixaGeral.Size = New System.Drawing.Size(259, 23)
        Me.textoCodigoCaixaGeral.TabIndex = 69
        Me.textoCodigoCaixaGeral.Text = "Label3"
        Me.textoCodigoCaixaGeral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 23)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Caixa Geral:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoDiario
        '
        Me.textoCodigoDiario.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoDiario.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoDiario.Location = New System.Drawing.Point(144, 9)
        Me.textoCodigoDiario.Name = "textoCodigoDiario"
        Me.textoCodigoDiario.Size = New System.Drawing.Size(259, 23)
        Me.textoCodigoDiario.TabIndex = 67
        Me.textoCodigoDiario.Text = "Label2"
        Me.textoCodigoDiario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 23)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Diário:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1196, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 23)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Ambiente:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboAmbiente
        '
        Me.comboAmbiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboAmbiente.FormattingEnabled = True
        Me.comboAmbiente.Items.AddRange(New Object() {"Produção", "Homologação"})
        Me.comboAmbiente.Location = New System.Drawing.Point(1196, 35)
        Me.comboAmbiente.Name = "comboAmbiente"
        Me.comboAmbiente.Size = New System.Drawing.Size(152, 28)
        Me.comboAmbiente.TabIndex = 64
        Me.comboAmbiente.Text = "Homologação"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(183, 712)
        Me.Panel2.TabIndex = 0
        '
        'AM0000000000_RENLETEC_FACTURA_RENLETEC_FACTURA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1554, 712)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM0000000000_RENLETEC_FACTURA_RENLETEC_FACTURA"
        Me.Text = "AM0000000000_RENLETEC_FACTURA_RENLETEC_FACTURA"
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
    Friend WithEvents Button34 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents textoUsername As TextBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoCaminhoServidorPadrao As Label
    Friend WithEvents Label5 As Label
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
    Friend WithEvents Label2 As Label
    Friend WithEvents comboAmbiente As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents comboCaminhoWindows As ComboBox
End Class
