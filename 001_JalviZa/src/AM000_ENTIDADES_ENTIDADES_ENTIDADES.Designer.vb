<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM000_ENTIDADES_ENTIDADES_ENTIDADES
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
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboCaminhoWindows = New System.Windows.Forms.ComboBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.textoUsername = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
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
        Me.Button44 = New System.Windows.Forms.Button()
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
        Me.Panel1.Size = New System.Drawing.Size(1543, 752)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.panelSalaCentral)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(183, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1360, 752)
        Me.Panel3.TabIndex = 1
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(0, 120)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(1360, 159)
        Me.panelSalaCentral.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button44)
        Me.Panel5.Controls.Add(Me.Button43)
        Me.Panel5.Controls.Add(Me.Button42)
        Me.Panel5.Controls.Add(Me.Button41)
        Me.Panel5.Controls.Add(Me.Button40)
        Me.Panel5.Controls.Add(Me.Button39)
        Me.Panel5.Controls.Add(Me.Button38)
        Me.Panel5.Controls.Add(Me.Button37)
        Me.Panel5.Controls.Add(Me.Button36)
        Me.Panel5.Controls.Add(Me.Button35)
        Me.Panel5.Controls.Add(Me.Button33)
        Me.Panel5.Controls.Add(Me.Button32)
        Me.Panel5.Controls.Add(Me.Button31)
        Me.Panel5.Controls.Add(Me.Button30)
        Me.Panel5.Controls.Add(Me.Button29)
        Me.Panel5.Controls.Add(Me.Button28)
        Me.Panel5.Controls.Add(Me.Button27)
        Me.Panel5.Controls.Add(Me.Button26)
        Me.Panel5.Controls.Add(Me.Button25)
        Me.Panel5.Controls.Add(Me.Button24)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.comboCaminhoWindows)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.Button22)
        Me.Panel5.Controls.Add(Me.Button21)
        Me.Panel5.Controls.Add(Me.Button34)
        Me.Panel5.Controls.Add(Me.Button20)
        Me.Panel5.Controls.Add(Me.Button19)
        Me.Panel5.Controls.Add(Me.Button18)
        Me.Panel5.Controls.Add(Me.Button17)
        Me.Panel5.Controls.Add(Me.Button16)
        Me.Panel5.Controls.Add(Me.Button15)
        Me.Panel5.Controls.Add(Me.Button14)
        Me.Panel5.Controls.Add(Me.Button13)
        Me.Panel5.Controls.Add(Me.Button12)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.Button9)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.textoUsername)
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.Button6)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 279)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1360, 473)
        Me.Panel5.TabIndex = 1
        '
        'Button43
        '
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button43.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.Red
        Me.Button43.Location = New System.Drawing.Point(444, 55)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(219, 42)
        Me.Button43.TabIndex = 107
        Me.Button43.Text = "novo produto"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(609, 103)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(143, 52)
        Me.Button42.TabIndex = 106
        Me.Button42.Text = "Reporte Expirados EXPIRACAO - QUASE"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(444, 102)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(143, 52)
        Me.Button41.TabIndex = 105
        Me.Button41.Text = "Reporte Expirados EXPIRACAO"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(261, 57)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(168, 40)
        Me.Button40.TabIndex = 104
        Me.Button40.Text = "Controlo EXPIRACAO"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(503, 160)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(235, 42)
        Me.Button39.TabIndex = 103
        Me.Button39.Text = "EXPORTAR PROVÍNCIA"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button38.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.Location = New System.Drawing.Point(899, 406)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(168, 46)
        Me.Button38.TabIndex = 102
        Me.Button38.Text = "MULTI EMPRESAS"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button37.Location = New System.Drawing.Point(645, 411)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(179, 48)
        Me.Button37.TabIndex = 101
        Me.Button37.Text = "BAIXA RELATÓRIO N"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(444, 411)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(179, 48)
        Me.Button36.TabIndex = 100
        Me.Button36.Text = "BAIXA RELATÓRIO 1"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(272, 400)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(154, 59)
        Me.Button35.TabIndex = 99
        Me.Button35.Text = "EXT. CLIENTE 01"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(457, 335)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(326, 59)
        Me.Button33.TabIndex = 98
        Me.Button33.Text = "FICHA DO CLIENTE - RELACIONAMENTO"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(272, 335)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(179, 59)
        Me.Button32.TabIndex = 97
        Me.Button32.Text = "FICHA DO CLIENTE"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(588, 273)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(150, 59)
        Me.Button31.TabIndex = 96
        Me.Button31.Text = "MOV. CLIENTE 03"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(432, 273)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(150, 59)
        Me.Button30.TabIndex = 95
        Me.Button30.Text = "MOV. CLIENTE 02"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(272, 273)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(154, 59)
        Me.Button29.TabIndex = 94
        Me.Button29.Text = "MOV. CLIENTE 01"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(816, 207)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(234, 33)
        Me.Button28.TabIndex = 93
        Me.Button28.Text = "Menu CAT CLIENTES"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(620, 208)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(163, 59)
        Me.Button27.TabIndex = 92
        Me.Button27.Text = "Menu CAT Fornecedor"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(272, 208)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(342, 59)
        Me.Button26.TabIndex = 91
        Me.Button26.Text = "Menu FORNECEDORES"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(816, 245)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(234, 48)
        Me.Button25.TabIndex = 90
        Me.Button25.Text = "INTENTÁRIO DE PRODUTOS"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(1135, 214)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(213, 48)
        Me.Button24.TabIndex = 89
        Me.Button24.Text = "CÂMBIO DE SENHA"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1210, 77)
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
        Me.comboCaminhoWindows.Location = New System.Drawing.Point(1210, 103)
        Me.comboCaminhoWindows.Name = "comboCaminhoWindows"
        Me.comboCaminhoWindows.Size = New System.Drawing.Size(116, 28)
        Me.comboCaminhoWindows.TabIndex = 87
        Me.comboCaminhoWindows.Text = "System32"
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(1210, 351)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(129, 41)
        Me.Button23.TabIndex = 82
        Me.Button23.Text = "MUNICÍPIOS"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(1237, 304)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(112, 41)
        Me.Button22.TabIndex = 81
        Me.Button22.Text = "MUNICÍPIO"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button21.Location = New System.Drawing.Point(8, 95)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(233, 43)
        Me.Button21.TabIndex = 80
        Me.Button21.Text = "PAINEL DE CONTROLO"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button34.Location = New System.Drawing.Point(8, 48)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(233, 43)
        Me.Button34.TabIndex = 79
        Me.Button34.Text = "Menu FACTURAÇÃO - MEGA"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(816, 300)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(234, 43)
        Me.Button20.TabIndex = 78
        Me.Button20.Text = "Sobre"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(816, 160)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(357, 41)
        Me.Button19.TabIndex = 77
        Me.Button19.Text = "RECLAMAÇÃO"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(8, 422)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(201, 37)
        Me.Button18.TabIndex = 76
        Me.Button18.Text = "UTILIZADORES"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(816, 106)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(357, 48)
        Me.Button17.TabIndex = 75
        Me.Button17.Text = "Gerir MOEDAS"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(272, 160)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(219, 42)
        Me.Button16.TabIndex = 74
        Me.Button16.Text = "PROVINCIAS"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(1135, 268)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(213, 31)
        Me.Button15.TabIndex = 73
        Me.Button15.Text = "PAÍSES"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(816, 352)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(342, 40)
        Me.Button14.TabIndex = 72
        Me.Button14.Text = "Importar Todo tipo de planilha Produto"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(6, 379)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(201, 37)
        Me.Button13.TabIndex = 71
        Me.Button13.Text = "Importar Produtos"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(8, 340)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(201, 37)
        Me.Button12.TabIndex = 70
        Me.Button12.Text = "Exportar Produtos"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(6, 298)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(201, 37)
        Me.Button11.TabIndex = 69
        Me.Button11.Text = "Exportar Serviços"
        Me.Button11.UseVisualStyleBackColor = True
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
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(816, 15)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(316, 39)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Criar Carta de Intenção"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(6, 187)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(235, 32)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Gerir Serviços - Externo"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'textoUsername
        '
        Me.textoUsername.Location = New System.Drawing.Point(1214, 15)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(62, 20)
        Me.textoUsername.TabIndex = 66
        Me.textoUsername.Text = "admin"
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(6, 261)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(201, 32)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Novo Editar Serviço"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(6, 222)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(201, 32)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Novo Serviço"
        Me.Button6.UseVisualStyleBackColor = True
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
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(6, 144)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(235, 37)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "GERIR SERVIÇOS - Antigos"
        Me.Button4.UseVisualStyleBackColor = True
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
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(816, 60)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(357, 44)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "GERIR PRODUTOS"
        Me.Button2.UseVisualStyleBackColor = True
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
        Me.Panel4.Size = New System.Drawing.Size(1360, 120)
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
        Me.Panel2.Size = New System.Drawing.Size(183, 752)
        Me.Panel2.TabIndex = 0
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(261, 102)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(168, 40)
        Me.Button44.TabIndex = 108
        Me.Button44.Text = "MOEDA"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'AM000_ENTIDADES_ENTIDADES_ENTIDADES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1543, 752)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM000_ENTIDADES_ENTIDADES_ENTIDADES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM000_ENTIDADES"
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
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents comboAmbiente As ComboBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents textoUsername As TextBox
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
    Friend WithEvents Button10 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents comboCaminhoWindows As ComboBox
    Friend WithEvents Button24 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button37 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button38 As Button
    Friend WithEvents Button39 As Button
    Friend WithEvents Button40 As Button
    Friend WithEvents Button42 As Button
    Friend WithEvents Button41 As Button
    Friend WithEvents Button43 As Button
    Friend WithEvents Button44 As Button
End Class
