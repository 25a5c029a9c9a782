<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdutoVDRG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProdutoVDRG))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.textoCodigoDeBarras = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.comboMetordoCusteio = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.textoTempoDeGarantia = New System.Windows.Forms.NumericUpDown()
        Me.botaoAddcategoria = New System.Windows.Forms.PictureBox()
        Me.textoDesignacao = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.comboMotivoDeIsencao = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboMicroCategoria = New System.Windows.Forms.ComboBox()
        Me.comboImposto = New System.Windows.Forms.ComboBox()
        Me.selectorConhecoTaxa = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.selectorConhecoPreco = New System.Windows.Forms.RadioButton()
        Me.legendaSemMotivoDeIsencao = New System.Windows.Forms.Label()
        Me.textoPrecoDeVenda = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoTaxaLucro = New System.Windows.Forms.TextBox()
        Me.textoPrecoCompra = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.comboUnidadeDesconto = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoDescontoDePromocao = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.textoDataExpiracao = New System.Windows.Forms.DateTimePicker()
        Me.legendaDataExpiracao = New System.Windows.Forms.Label()
        Me.legendaUnidadeInicial = New System.Windows.Forms.Label()
        Me.legendaEstoqueInicial = New System.Windows.Forms.Label()
        Me.textoQuantidadeInical = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.legendaPrecoLiquido = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaTaxaImposto = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaValidacao = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoProduto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCategoria = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoImposto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoMotivoDeIsencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTaxaIVA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexaoPrincipal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.textodataFabricacao = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.textoTempoDeGarantia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.botaoAddcategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel5.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1245, 635)
        Me.Panel1.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 62)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1245, 491)
        Me.Panel4.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1245, 491)
        Me.TabControl1.TabIndex = 282
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.textoCodigoDeBarras)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.comboMetordoCusteio)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.textoTempoDeGarantia)
        Me.TabPage1.Controls.Add(Me.botaoAddcategoria)
        Me.TabPage1.Controls.Add(Me.textoDesignacao)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.comboMotivoDeIsencao)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.comboMicroCategoria)
        Me.TabPage1.Controls.Add(Me.comboImposto)
        Me.TabPage1.Controls.Add(Me.selectorConhecoTaxa)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.selectorConhecoPreco)
        Me.TabPage1.Controls.Add(Me.legendaSemMotivoDeIsencao)
        Me.TabPage1.Controls.Add(Me.textoPrecoDeVenda)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.textoTaxaLucro)
        Me.TabPage1.Controls.Add(Me.textoPrecoCompra)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1237, 458)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "PRINCIPAL"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'textoCodigoDeBarras
        '
        Me.textoCodigoDeBarras.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoDeBarras.Location = New System.Drawing.Point(312, 19)
        Me.textoCodigoDeBarras.MaxLength = 200
        Me.textoCodigoDeBarras.Name = "textoCodigoDeBarras"
        Me.textoCodigoDeBarras.Size = New System.Drawing.Size(614, 30)
        Me.textoCodigoDeBarras.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(23, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(283, 30)
        Me.Label16.TabIndex = 309
        Me.Label16.Text = "CÓDIGO DE BARRAS:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(457, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 30)
        Me.Label15.TabIndex = 308
        Me.Label15.Text = "AOA"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboMetordoCusteio
        '
        Me.comboMetordoCusteio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMetordoCusteio.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMetordoCusteio.FormattingEnabled = True
        Me.comboMetordoCusteio.Items.AddRange(New Object() {"FIFO", "LIFO", "CMP"})
        Me.comboMetordoCusteio.Location = New System.Drawing.Point(312, 199)
        Me.comboMetordoCusteio.Name = "comboMetordoCusteio"
        Me.comboMetordoCusteio.Size = New System.Drawing.Size(614, 30)
        Me.comboMetordoCusteio.TabIndex = 305
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 199)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(283, 30)
        Me.Label11.TabIndex = 306
        Me.Label11.Text = "MÉTODO DE CUSTEIO:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(312, 199)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(537, 30)
        Me.Label13.TabIndex = 307
        Me.Label13.Text = "Não aplicável"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoTempoDeGarantia
        '
        Me.textoTempoDeGarantia.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempoDeGarantia.Location = New System.Drawing.Point(312, 265)
        Me.textoTempoDeGarantia.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.textoTempoDeGarantia.Name = "textoTempoDeGarantia"
        Me.textoTempoDeGarantia.Size = New System.Drawing.Size(139, 30)
        Me.textoTempoDeGarantia.TabIndex = 304
        Me.textoTempoDeGarantia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'botaoAddcategoria
        '
        Me.botaoAddcategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoAddcategoria.Image = CType(resources.GetObject("botaoAddcategoria.Image"), System.Drawing.Image)
        Me.botaoAddcategoria.Location = New System.Drawing.Point(932, 91)
        Me.botaoAddcategoria.Name = "botaoAddcategoria"
        Me.botaoAddcategoria.Size = New System.Drawing.Size(42, 30)
        Me.botaoAddcategoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.botaoAddcategoria.TabIndex = 279
        Me.botaoAddcategoria.TabStop = False
        '
        'textoDesignacao
        '
        Me.textoDesignacao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDesignacao.Location = New System.Drawing.Point(312, 55)
        Me.textoDesignacao.MaxLength = 200
        Me.textoDesignacao.Name = "textoDesignacao"
        Me.textoDesignacao.Size = New System.Drawing.Size(614, 30)
        Me.textoDesignacao.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(457, 265)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 30)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "DIAS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboMotivoDeIsencao
        '
        Me.comboMotivoDeIsencao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMotivoDeIsencao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMotivoDeIsencao.FormattingEnabled = True
        Me.comboMotivoDeIsencao.Location = New System.Drawing.Point(312, 163)
        Me.comboMotivoDeIsencao.Name = "comboMotivoDeIsencao"
        Me.comboMotivoDeIsencao.Size = New System.Drawing.Size(614, 30)
        Me.comboMotivoDeIsencao.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(283, 30)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "MOTIVO DE ISENÇÃO:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(283, 30)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "TIPO DE IMPOSTO:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(837, 302)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 30)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "AOA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboMicroCategoria
        '
        Me.comboMicroCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMicroCategoria.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMicroCategoria.FormattingEnabled = True
        Me.comboMicroCategoria.Location = New System.Drawing.Point(312, 91)
        Me.comboMicroCategoria.Name = "comboMicroCategoria"
        Me.comboMicroCategoria.Size = New System.Drawing.Size(614, 30)
        Me.comboMicroCategoria.TabIndex = 19
        '
        'comboImposto
        '
        Me.comboImposto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboImposto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboImposto.FormattingEnabled = True
        Me.comboImposto.Location = New System.Drawing.Point(312, 127)
        Me.comboImposto.Name = "comboImposto"
        Me.comboImposto.Size = New System.Drawing.Size(614, 30)
        Me.comboImposto.TabIndex = 15
        '
        'selectorConhecoTaxa
        '
        Me.selectorConhecoTaxa.AutoSize = True
        Me.selectorConhecoTaxa.BackColor = System.Drawing.Color.Transparent
        Me.selectorConhecoTaxa.Checked = True
        Me.selectorConhecoTaxa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorConhecoTaxa.Location = New System.Drawing.Point(107, 301)
        Me.selectorConhecoTaxa.Name = "selectorConhecoTaxa"
        Me.selectorConhecoTaxa.Size = New System.Drawing.Size(199, 28)
        Me.selectorConhecoTaxa.TabIndex = 39
        Me.selectorConhecoTaxa.TabStop = True
        Me.selectorConhecoTaxa.Text = "MARGEM DE LUCRO:"
        Me.selectorConhecoTaxa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.selectorConhecoTaxa.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(23, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(283, 30)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "CATEGORIA:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DESIGNAÇÃO DO PRODUTO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'selectorConhecoPreco
        '
        Me.selectorConhecoPreco.AutoSize = True
        Me.selectorConhecoPreco.BackColor = System.Drawing.Color.White
        Me.selectorConhecoPreco.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorConhecoPreco.Location = New System.Drawing.Point(505, 303)
        Me.selectorConhecoPreco.Name = "selectorConhecoPreco"
        Me.selectorConhecoPreco.Size = New System.Drawing.Size(181, 28)
        Me.selectorConhecoPreco.TabIndex = 38
        Me.selectorConhecoPreco.Text = "PREÇO DE VENDA:"
        Me.selectorConhecoPreco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.selectorConhecoPreco.UseVisualStyleBackColor = False
        '
        'legendaSemMotivoDeIsencao
        '
        Me.legendaSemMotivoDeIsencao.BackColor = System.Drawing.Color.White
        Me.legendaSemMotivoDeIsencao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSemMotivoDeIsencao.Location = New System.Drawing.Point(312, 163)
        Me.legendaSemMotivoDeIsencao.Name = "legendaSemMotivoDeIsencao"
        Me.legendaSemMotivoDeIsencao.Size = New System.Drawing.Size(537, 30)
        Me.legendaSemMotivoDeIsencao.TabIndex = 30
        Me.legendaSemMotivoDeIsencao.Text = "Não aplicável"
        Me.legendaSemMotivoDeIsencao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoPrecoDeVenda
        '
        Me.textoPrecoDeVenda.BackColor = System.Drawing.Color.White
        Me.textoPrecoDeVenda.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoDeVenda.Location = New System.Drawing.Point(692, 302)
        Me.textoPrecoDeVenda.Name = "textoPrecoDeVenda"
        Me.textoPrecoDeVenda.Size = New System.Drawing.Size(139, 30)
        Me.textoPrecoDeVenda.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(457, 301)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 30)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(23, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(283, 30)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "PREÇO DE COMPRA:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 265)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(283, 30)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "TEMPO DE GARANTIA:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTaxaLucro
        '
        Me.textoTaxaLucro.BackColor = System.Drawing.Color.White
        Me.textoTaxaLucro.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTaxaLucro.Location = New System.Drawing.Point(312, 301)
        Me.textoTaxaLucro.Name = "textoTaxaLucro"
        Me.textoTaxaLucro.Size = New System.Drawing.Size(139, 30)
        Me.textoTaxaLucro.TabIndex = 35
        '
        'textoPrecoCompra
        '
        Me.textoPrecoCompra.BackColor = System.Drawing.SystemColors.Info
        Me.textoPrecoCompra.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoCompra.Location = New System.Drawing.Point(312, 232)
        Me.textoPrecoCompra.Name = "textoPrecoCompra"
        Me.textoPrecoCompra.Size = New System.Drawing.Size(139, 30)
        Me.textoPrecoCompra.TabIndex = 33
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.comboUnidadeDesconto)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.textoDescontoDePromocao)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1237, 458)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "PREÇOS E PROMOÇÕES"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'comboUnidadeDesconto
        '
        Me.comboUnidadeDesconto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboUnidadeDesconto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboUnidadeDesconto.FormattingEnabled = True
        Me.comboUnidadeDesconto.Items.AddRange(New Object() {"AOA", "%"})
        Me.comboUnidadeDesconto.Location = New System.Drawing.Point(613, 16)
        Me.comboUnidadeDesconto.Name = "comboUnidadeDesconto"
        Me.comboUnidadeDesconto.Size = New System.Drawing.Size(300, 30)
        Me.comboUnidadeDesconto.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(283, 30)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "DESCONTO DE PROMOÇÃO:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDescontoDePromocao
        '
        Me.textoDescontoDePromocao.BackColor = System.Drawing.SystemColors.Info
        Me.textoDescontoDePromocao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDescontoDePromocao.Location = New System.Drawing.Point(299, 16)
        Me.textoDescontoDePromocao.Name = "textoDescontoDePromocao"
        Me.textoDescontoDePromocao.Size = New System.Drawing.Size(308, 30)
        Me.textoDescontoDePromocao.TabIndex = 16
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.textodataFabricacao)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.textoDataExpiracao)
        Me.TabPage3.Controls.Add(Me.legendaDataExpiracao)
        Me.TabPage3.Controls.Add(Me.legendaUnidadeInicial)
        Me.TabPage3.Controls.Add(Me.legendaEstoqueInicial)
        Me.TabPage3.Controls.Add(Me.textoQuantidadeInical)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1237, 458)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ESTOQUE INICIAL"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'textoDataExpiracao
        '
        Me.textoDataExpiracao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataExpiracao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataExpiracao.Location = New System.Drawing.Point(250, 85)
        Me.textoDataExpiracao.Name = "textoDataExpiracao"
        Me.textoDataExpiracao.Size = New System.Drawing.Size(203, 30)
        Me.textoDataExpiracao.TabIndex = 319
        '
        'legendaDataExpiracao
        '
        Me.legendaDataExpiracao.BackColor = System.Drawing.Color.Silver
        Me.legendaDataExpiracao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaDataExpiracao.Location = New System.Drawing.Point(28, 85)
        Me.legendaDataExpiracao.Name = "legendaDataExpiracao"
        Me.legendaDataExpiracao.Size = New System.Drawing.Size(216, 30)
        Me.legendaDataExpiracao.TabIndex = 318
        Me.legendaDataExpiracao.Text = "DATA DE EXPIRAÇÃO:"
        Me.legendaDataExpiracao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaUnidadeInicial
        '
        Me.legendaUnidadeInicial.BackColor = System.Drawing.Color.Gainsboro
        Me.legendaUnidadeInicial.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUnidadeInicial.Location = New System.Drawing.Point(462, 13)
        Me.legendaUnidadeInicial.Name = "legendaUnidadeInicial"
        Me.legendaUnidadeInicial.Size = New System.Drawing.Size(72, 30)
        Me.legendaUnidadeInicial.TabIndex = 317
        Me.legendaUnidadeInicial.Text = "UN"
        Me.legendaUnidadeInicial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaEstoqueInicial
        '
        Me.legendaEstoqueInicial.BackColor = System.Drawing.Color.Silver
        Me.legendaEstoqueInicial.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEstoqueInicial.Location = New System.Drawing.Point(28, 13)
        Me.legendaEstoqueInicial.Name = "legendaEstoqueInicial"
        Me.legendaEstoqueInicial.Size = New System.Drawing.Size(216, 30)
        Me.legendaEstoqueInicial.TabIndex = 315
        Me.legendaEstoqueInicial.Text = "ESTOQUE INICIAL:"
        Me.legendaEstoqueInicial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoQuantidadeInical
        '
        Me.textoQuantidadeInical.BackColor = System.Drawing.SystemColors.Info
        Me.textoQuantidadeInical.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoQuantidadeInical.Location = New System.Drawing.Point(250, 13)
        Me.textoQuantidadeInical.Name = "textoQuantidadeInical"
        Me.textoQuantidadeInical.Size = New System.Drawing.Size(203, 30)
        Me.textoQuantidadeInical.TabIndex = 316
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 553)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1245, 82)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.legendaPrecoLiquido)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.legendaTaxaImposto)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1245, 82)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Resumo"
        '
        'legendaPrecoLiquido
        '
        Me.legendaPrecoLiquido.BackColor = System.Drawing.Color.White
        Me.legendaPrecoLiquido.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaPrecoLiquido.Location = New System.Drawing.Point(299, 47)
        Me.legendaPrecoLiquido.Name = "legendaPrecoLiquido"
        Me.legendaPrecoLiquido.Size = New System.Drawing.Size(614, 25)
        Me.legendaPrecoLiquido.TabIndex = 40
        Me.legendaPrecoLiquido.Text = "0,00"
        Me.legendaPrecoLiquido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(283, 25)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "PREÇO LÍQUIDO:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaTaxaImposto
        '
        Me.legendaTaxaImposto.BackColor = System.Drawing.Color.White
        Me.legendaTaxaImposto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTaxaImposto.Location = New System.Drawing.Point(299, 15)
        Me.legendaTaxaImposto.Name = "legendaTaxaImposto"
        Me.legendaTaxaImposto.Size = New System.Drawing.Size(614, 25)
        Me.legendaTaxaImposto.TabIndex = 36
        Me.legendaTaxaImposto.Text = "0%"
        Me.legendaTaxaImposto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(283, 25)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "TAXA (IVA):"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.legendaValidacao)
        Me.Panel2.Controls.Add(Me.StatusStrip1)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1245, 62)
        Me.Panel2.TabIndex = 0
        '
        'legendaValidacao
        '
        Me.legendaValidacao.BackColor = System.Drawing.Color.White
        Me.legendaValidacao.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaValidacao.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidacao.Location = New System.Drawing.Point(595, 0)
        Me.legendaValidacao.Name = "legendaValidacao"
        Me.legendaValidacao.Size = New System.Drawing.Size(650, 62)
        Me.legendaValidacao.TabIndex = 302
        Me.legendaValidacao.Text = "O formulá foi preenchido correctamente"
        Me.legendaValidacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoProduto, Me.ToolStripStatusLabel3, Me.rodapeCodigoCategoria, Me.ToolStripStatusLabel5, Me.rodapeCodigoImposto, Me.ToolStripStatusLabel7, Me.rodapeCodigoMotivoDeIsencao, Me.ToolStripStatusLabel9, Me.rodapeCodigoRetencao, Me.ToolStripStatusLabel6, Me.rodapeTaxaIVA, Me.ToolStripStatusLabel2, Me.rodapeStringDeConexaoPrincipal})
        Me.StatusStrip1.Location = New System.Drawing.Point(312, 35)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(620, 22)
        Me.StatusStrip1.TabIndex = 15
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel1.Text = "Produto: "
        '
        'rodapeCodigoProduto
        '
        Me.rodapeCodigoProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoProduto.ForeColor = System.Drawing.Color.Black
        Me.rodapeCodigoProduto.Name = "rodapeCodigoProduto"
        Me.rodapeCodigoProduto.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoProduto.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel3.Text = "Categoria: "
        '
        'rodapeCodigoCategoria
        '
        Me.rodapeCodigoCategoria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCategoria.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoCategoria.Name = "rodapeCodigoCategoria"
        Me.rodapeCodigoCategoria.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCategoria.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel5.Text = "Imposto: "
        '
        'rodapeCodigoImposto
        '
        Me.rodapeCodigoImposto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoImposto.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoImposto.Name = "rodapeCodigoImposto"
        Me.rodapeCodigoImposto.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoImposto.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(94, 17)
        Me.ToolStripStatusLabel7.Text = "Motivo Isenção: "
        '
        'rodapeCodigoMotivoDeIsencao
        '
        Me.rodapeCodigoMotivoDeIsencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoMotivoDeIsencao.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoMotivoDeIsencao.Name = "rodapeCodigoMotivoDeIsencao"
        Me.rodapeCodigoMotivoDeIsencao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoMotivoDeIsencao.Text = "Vazio"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel9.Text = "Retenção na Fonte: "
        '
        'rodapeCodigoRetencao
        '
        Me.rodapeCodigoRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoRetencao.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoRetencao.Name = "rodapeCodigoRetencao"
        Me.rodapeCodigoRetencao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoRetencao.Text = "Vazio"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(30, 17)
        Me.ToolStripStatusLabel6.Text = "IVA: "
        '
        'rodapeTaxaIVA
        '
        Me.rodapeTaxaIVA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTaxaIVA.ForeColor = System.Drawing.Color.Blue
        Me.rodapeTaxaIVA.Name = "rodapeTaxaIVA"
        Me.rodapeTaxaIVA.Size = New System.Drawing.Size(14, 17)
        Me.rodapeTaxaIVA.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(107, 15)
        Me.ToolStripStatusLabel2.Text = "String de Conexão:"
        '
        'rodapeStringDeConexaoPrincipal
        '
        Me.rodapeStringDeConexaoPrincipal.Name = "rodapeStringDeConexaoPrincipal"
        Me.rodapeStringDeConexaoPrincipal.Size = New System.Drawing.Size(34, 15)
        Me.rodapeStringDeConexaoPrincipal.Text = "Vazio"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.botaoEditar)
        Me.Panel5.Controls.Add(Me.botaoGravar)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(293, 62)
        Me.Panel5.TabIndex = 0
        '
        'botaoEditar
        '
        Me.botaoEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoEditar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoEditar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditar.ForeColor = System.Drawing.Color.Black
        Me.botaoEditar.Image = CType(resources.GetObject("botaoEditar.Image"), System.Drawing.Image)
        Me.botaoEditar.Location = New System.Drawing.Point(144, 6)
        Me.botaoEditar.Name = "botaoEditar"
        Me.botaoEditar.Size = New System.Drawing.Size(134, 44)
        Me.botaoEditar.TabIndex = 387
        Me.botaoEditar.Text = "Cancelar"
        Me.botaoEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoEditar.UseVisualStyleBackColor = True
        '
        'botaoGravar
        '
        Me.botaoGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoGravar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.ForeColor = System.Drawing.Color.Black
        Me.botaoGravar.Image = CType(resources.GetObject("botaoGravar.Image"), System.Drawing.Image)
        Me.botaoGravar.Location = New System.Drawing.Point(12, 6)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(109, 44)
        Me.botaoGravar.TabIndex = 386
        Me.botaoGravar.Text = "Salvar"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoGravar.UseVisualStyleBackColor = True
        '
        'textodataFabricacao
        '
        Me.textodataFabricacao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textodataFabricacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textodataFabricacao.Location = New System.Drawing.Point(250, 49)
        Me.textodataFabricacao.Name = "textodataFabricacao"
        Me.textodataFabricacao.Size = New System.Drawing.Size(203, 30)
        Me.textodataFabricacao.TabIndex = 321
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(28, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(216, 30)
        Me.Label17.TabIndex = 320
        Me.Label17.Text = "DATA DE FEBRICAÇÃO:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmProdutoVDRG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 635)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmProdutoVDRG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Registo de Produto"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.textoTempoDeGarantia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.botaoAddcategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents botaoAddcategoria As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents selectorConhecoTaxa As RadioButton
    Friend WithEvents selectorConhecoPreco As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents textoTaxaLucro As TextBox
    Friend WithEvents textoPrecoCompra As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaSemMotivoDeIsencao As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents comboMicroCategoria As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents comboMotivoDeIsencao As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents comboImposto As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents textoPrecoDeVenda As TextBox
    Friend WithEvents textoDesignacao As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents legendaPrecoLiquido As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents legendaTaxaImposto As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoProduto As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoCategoria As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoImposto As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoMotivoDeIsencao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoRetencao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapeTaxaIVA As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexaoPrincipal As ToolStripStatusLabel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents botaoEditar As Button
    Friend WithEvents botaoGravar As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents comboUnidadeDesconto As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents textoDescontoDePromocao As TextBox
    Friend WithEvents textoTempoDeGarantia As NumericUpDown
    Friend WithEvents comboMetordoCusteio As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents legendaValidacao As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents textoDataExpiracao As DateTimePicker
    Friend WithEvents legendaDataExpiracao As Label
    Friend WithEvents legendaUnidadeInicial As Label
    Friend WithEvents legendaEstoqueInicial As Label
    Friend WithEvents textoQuantidadeInical As TextBox
    Friend WithEvents textoCodigoDeBarras As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents textodataFabricacao As DateTimePicker
    Friend WithEvents Label17 As Label
End Class
