<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdutosPSRG
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProdutosPSRG))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.textoTempoDeGarantia = New System.Windows.Forms.NumericUpDown()
        Me.botaoAddcategoria = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaSemMotivoDeIsencao = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboMicroCategoria = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.comboMotivoDeIsencao = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboImposto = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.comboRetencaoNaFonte = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoPrecoDeVenda = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoDesignacao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.comboUnidadeDesconto = New System.Windows.Forms.ComboBox()
        Me.textoDescontoDePromocao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.legendaPrecoLiquido = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaTaxaRetencao = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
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
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoAdicionar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.textoTempoDeGarantia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.botaoAddcategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(970, 479)
        Me.Panel1.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 57)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(970, 315)
        Me.Panel4.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(970, 315)
        Me.TabControl1.TabIndex = 281
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.textoTempoDeGarantia)
        Me.TabPage1.Controls.Add(Me.botaoAddcategoria)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.legendaSemMotivoDeIsencao)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.comboMicroCategoria)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.comboMotivoDeIsencao)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.comboImposto)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.comboRetencaoNaFonte)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.textoPrecoDeVenda)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.textoDesignacao)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(962, 282)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "PRINCIPAL"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'textoTempoDeGarantia
        '
        Me.textoTempoDeGarantia.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempoDeGarantia.Location = New System.Drawing.Point(280, 240)
        Me.textoTempoDeGarantia.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.textoTempoDeGarantia.Name = "textoTempoDeGarantia"
        Me.textoTempoDeGarantia.Size = New System.Drawing.Size(103, 30)
        Me.textoTempoDeGarantia.TabIndex = 303
        Me.textoTempoDeGarantia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'botaoAddcategoria
        '
        Me.botaoAddcategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoAddcategoria.Image = CType(resources.GetObject("botaoAddcategoria.Image"), System.Drawing.Image)
        Me.botaoAddcategoria.Location = New System.Drawing.Point(900, 56)
        Me.botaoAddcategoria.Name = "botaoAddcategoria"
        Me.botaoAddcategoria.Size = New System.Drawing.Size(42, 30)
        Me.botaoAddcategoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.botaoAddcategoria.TabIndex = 302
        Me.botaoAddcategoria.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(389, 239)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 30)
        Me.Label13.TabIndex = 301
        Me.Label13.Text = "DIAS"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(488, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 30)
        Me.Label10.TabIndex = 300
        Me.Label10.Text = "AOA"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaSemMotivoDeIsencao
        '
        Me.legendaSemMotivoDeIsencao.BackColor = System.Drawing.Color.White
        Me.legendaSemMotivoDeIsencao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSemMotivoDeIsencao.Location = New System.Drawing.Point(280, 167)
        Me.legendaSemMotivoDeIsencao.Name = "legendaSemMotivoDeIsencao"
        Me.legendaSemMotivoDeIsencao.Size = New System.Drawing.Size(537, 30)
        Me.legendaSemMotivoDeIsencao.TabIndex = 299
        Me.legendaSemMotivoDeIsencao.Text = "QUANDO PARA IMPORTO, NÃO HÁ ISENÇÃO:"
        Me.legendaSemMotivoDeIsencao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(255, 30)
        Me.Label8.TabIndex = 297
        Me.Label8.Text = "CATEGORIA:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboMicroCategoria
        '
        Me.comboMicroCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMicroCategoria.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMicroCategoria.FormattingEnabled = True
        Me.comboMicroCategoria.Location = New System.Drawing.Point(280, 56)
        Me.comboMicroCategoria.Name = "comboMicroCategoria"
        Me.comboMicroCategoria.Size = New System.Drawing.Size(614, 30)
        Me.comboMicroCategoria.TabIndex = 296
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 30)
        Me.Label6.TabIndex = 295
        Me.Label6.Text = "MOTIVO DE ISENÇÃO:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboMotivoDeIsencao
        '
        Me.comboMotivoDeIsencao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMotivoDeIsencao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMotivoDeIsencao.FormattingEnabled = True
        Me.comboMotivoDeIsencao.Location = New System.Drawing.Point(280, 167)
        Me.comboMotivoDeIsencao.Name = "comboMotivoDeIsencao"
        Me.comboMotivoDeIsencao.Size = New System.Drawing.Size(614, 30)
        Me.comboMotivoDeIsencao.TabIndex = 294
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(255, 30)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "TIPO DE IMPOSTO:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboImposto
        '
        Me.comboImposto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboImposto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboImposto.FormattingEnabled = True
        Me.comboImposto.Location = New System.Drawing.Point(280, 131)
        Me.comboImposto.Name = "comboImposto"
        Me.comboImposto.Size = New System.Drawing.Size(614, 30)
        Me.comboImposto.TabIndex = 292
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(255, 30)
        Me.Label7.TabIndex = 290
        Me.Label7.Text = "TIPO DE RET. NA FONTE:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboRetencaoNaFonte
        '
        Me.comboRetencaoNaFonte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboRetencaoNaFonte.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboRetencaoNaFonte.FormattingEnabled = True
        Me.comboRetencaoNaFonte.Location = New System.Drawing.Point(280, 203)
        Me.comboRetencaoNaFonte.Name = "comboRetencaoNaFonte"
        Me.comboRetencaoNaFonte.Size = New System.Drawing.Size(614, 30)
        Me.comboRetencaoNaFonte.TabIndex = 289
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 239)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(255, 30)
        Me.Label5.TabIndex = 287
        Me.Label5.Text = "TEMPO DE GARANTIA:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoPrecoDeVenda
        '
        Me.textoPrecoDeVenda.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoDeVenda.Location = New System.Drawing.Point(280, 95)
        Me.textoPrecoDeVenda.Name = "textoPrecoDeVenda"
        Me.textoPrecoDeVenda.Size = New System.Drawing.Size(201, 30)
        Me.textoPrecoDeVenda.TabIndex = 284
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(255, 30)
        Me.Label2.TabIndex = 283
        Me.Label2.Text = "PREÇO DE VENDA:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDesignacao
        '
        Me.textoDesignacao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDesignacao.Location = New System.Drawing.Point(280, 20)
        Me.textoDesignacao.MaxLength = 200
        Me.textoDesignacao.Name = "textoDesignacao"
        Me.textoDesignacao.Size = New System.Drawing.Size(614, 30)
        Me.textoDesignacao.TabIndex = 282
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 30)
        Me.Label1.TabIndex = 281
        Me.Label1.Text = "DESIGNAÇÃO DO SERVIÇO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.comboUnidadeDesconto)
        Me.TabPage2.Controls.Add(Me.textoDescontoDePromocao)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(962, 282)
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
        Me.comboUnidadeDesconto.Location = New System.Drawing.Point(393, 6)
        Me.comboUnidadeDesconto.Name = "comboUnidadeDesconto"
        Me.comboUnidadeDesconto.Size = New System.Drawing.Size(85, 30)
        Me.comboUnidadeDesconto.TabIndex = 294
        '
        'textoDescontoDePromocao
        '
        Me.textoDescontoDePromocao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDescontoDePromocao.Location = New System.Drawing.Point(265, 6)
        Me.textoDescontoDePromocao.Name = "textoDescontoDePromocao"
        Me.textoDescontoDePromocao.Size = New System.Drawing.Size(124, 30)
        Me.textoDescontoDePromocao.TabIndex = 293
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 30)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "DESCONTO DE PROMOÇÃO:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 372)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(970, 107)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.legendaPrecoLiquido)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.legendaTaxaRetencao)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.legendaTaxaImposto)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(970, 107)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Resumo"
        '
        'legendaPrecoLiquido
        '
        Me.legendaPrecoLiquido.BackColor = System.Drawing.Color.White
        Me.legendaPrecoLiquido.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaPrecoLiquido.Location = New System.Drawing.Point(297, 75)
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
        Me.Label12.Location = New System.Drawing.Point(8, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(283, 25)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "PREÇO LÍQUIDO:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaTaxaRetencao
        '
        Me.legendaTaxaRetencao.BackColor = System.Drawing.Color.White
        Me.legendaTaxaRetencao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTaxaRetencao.Location = New System.Drawing.Point(297, 47)
        Me.legendaTaxaRetencao.Name = "legendaTaxaRetencao"
        Me.legendaTaxaRetencao.Size = New System.Drawing.Size(614, 25)
        Me.legendaTaxaRetencao.TabIndex = 38
        Me.legendaTaxaRetencao.Text = "0,00"
        Me.legendaTaxaRetencao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(283, 25)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "TAXA (Retenção na Fonte):"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaTaxaImposto
        '
        Me.legendaTaxaImposto.BackColor = System.Drawing.Color.White
        Me.legendaTaxaImposto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTaxaImposto.Location = New System.Drawing.Point(297, 19)
        Me.legendaTaxaImposto.Name = "legendaTaxaImposto"
        Me.legendaTaxaImposto.Size = New System.Drawing.Size(614, 25)
        Me.legendaTaxaImposto.TabIndex = 36
        Me.legendaTaxaImposto.Text = "0,00"
        Me.legendaTaxaImposto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 19)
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
        Me.Panel2.Size = New System.Drawing.Size(970, 57)
        Me.Panel2.TabIndex = 0
        '
        'legendaValidacao
        '
        Me.legendaValidacao.BackColor = System.Drawing.Color.White
        Me.legendaValidacao.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaValidacao.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidacao.Location = New System.Drawing.Point(362, 0)
        Me.legendaValidacao.Name = "legendaValidacao"
        Me.legendaValidacao.Size = New System.Drawing.Size(608, 57)
        Me.legendaValidacao.TabIndex = 301
        Me.legendaValidacao.Text = "AOA"
        Me.legendaValidacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoProduto, Me.ToolStripStatusLabel3, Me.rodapeCodigoCategoria, Me.ToolStripStatusLabel5, Me.rodapeCodigoImposto, Me.ToolStripStatusLabel7, Me.rodapeCodigoMotivoDeIsencao, Me.ToolStripStatusLabel9, Me.rodapeCodigoRetencao, Me.ToolStripStatusLabel6, Me.rodapeTaxaIVA, Me.ToolStripStatusLabel2, Me.rodapeStringDeConexaoPrincipal})
        Me.StatusStrip1.Location = New System.Drawing.Point(312, 35)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1048, 22)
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(107, 17)
        Me.ToolStripStatusLabel2.Text = "String de Conexão:"
        '
        'rodapeStringDeConexaoPrincipal
        '
        Me.rodapeStringDeConexaoPrincipal.Name = "rodapeStringDeConexaoPrincipal"
        Me.rodapeStringDeConexaoPrincipal.Size = New System.Drawing.Size(34, 17)
        Me.rodapeStringDeConexaoPrincipal.Text = "Vazio"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.botaoCancelar)
        Me.Panel5.Controls.Add(Me.botaoAdicionar)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(312, 57)
        Me.Panel5.TabIndex = 0
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.Black
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.Location = New System.Drawing.Point(144, 6)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(134, 44)
        Me.botaoCancelar.TabIndex = 387
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoCancelar.UseVisualStyleBackColor = True
        '
        'botaoAdicionar
        '
        Me.botaoAdicionar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoAdicionar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoAdicionar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoAdicionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoAdicionar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoAdicionar.ForeColor = System.Drawing.Color.Black
        Me.botaoAdicionar.Image = CType(resources.GetObject("botaoAdicionar.Image"), System.Drawing.Image)
        Me.botaoAdicionar.Location = New System.Drawing.Point(12, 6)
        Me.botaoAdicionar.Name = "botaoAdicionar"
        Me.botaoAdicionar.Size = New System.Drawing.Size(109, 44)
        Me.botaoAdicionar.TabIndex = 386
        Me.botaoAdicionar.Text = "Salvar"
        Me.botaoAdicionar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoAdicionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoAdicionar.UseVisualStyleBackColor = True
        '
        'FrmProdutosPSRG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 479)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmProdutosPSRG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Registo de Serviço"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.textoTempoDeGarantia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.botaoAddcategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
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
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents legendaPrecoLiquido As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents legendaTaxaRetencao As Label
    Friend WithEvents Label11 As Label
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
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoAdicionar As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents botaoAddcategoria As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaSemMotivoDeIsencao As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents comboMicroCategoria As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents comboMotivoDeIsencao As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents comboImposto As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents comboRetencaoNaFonte As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents textoPrecoDeVenda As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents textoDesignacao As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents comboUnidadeDesconto As ComboBox
    Friend WithEvents textoDescontoDePromocao As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents textoTempoDeGarantia As NumericUpDown
    Friend WithEvents legendaValidacao As Label
End Class
