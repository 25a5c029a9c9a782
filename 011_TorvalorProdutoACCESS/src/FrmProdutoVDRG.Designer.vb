Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdutoVDRG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProdutoVDRG))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.botaoAddcategoria = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.selectorConhecoTaxa = New System.Windows.Forms.RadioButton()
        Me.selectorConhecoPreco = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.textoTaxaLucro = New System.Windows.Forms.TextBox()
        Me.textoPrecoCompra = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaSemMotivoDeIsencao = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboMicroCategoria = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.comboMotivoDeIsencao = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboImposto = New System.Windows.Forms.ComboBox()
        Me.comboUnidadeDesconto = New System.Windows.Forms.ComboBox()
        Me.textoTempoDeGarantia = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoDescontoDePromocao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoPrecoDeVenda = New System.Windows.Forms.TextBox()
        Me.textoDesignacao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.legendaPrecoLiquido = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaTaxaImposto = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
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
        Me.botaoAdicionar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.botaoAddcategoria, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(980, 454)
        Me.Panel1.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.botaoAddcategoria)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.selectorConhecoTaxa)
        Me.Panel4.Controls.Add(Me.selectorConhecoPreco)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.textoTaxaLucro)
        Me.Panel4.Controls.Add(Me.textoPrecoCompra)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.legendaSemMotivoDeIsencao)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.comboMicroCategoria)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.comboMotivoDeIsencao)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.comboImposto)
        Me.Panel4.Controls.Add(Me.comboUnidadeDesconto)
        Me.Panel4.Controls.Add(Me.textoTempoDeGarantia)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.textoDescontoDePromocao)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.textoPrecoDeVenda)
        Me.Panel4.Controls.Add(Me.textoDesignacao)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 57)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(980, 315)
        Me.Panel4.TabIndex = 2
        '
        'botaoAddcategoria
        '
        Me.botaoAddcategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoAddcategoria.Image = CType(resources.GetObject("botaoAddcategoria.Image"), System.Drawing.Image)
        Me.botaoAddcategoria.Location = New System.Drawing.Point(921, 54)
        Me.botaoAddcategoria.Name = "botaoAddcategoria"
        Me.botaoAddcategoria.Size = New System.Drawing.Size(42, 30)
        Me.botaoAddcategoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.botaoAddcategoria.TabIndex = 279
        Me.botaoAddcategoria.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(611, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 30)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "DIAS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(834, 233)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 30)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "AOA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'selectorConhecoTaxa
        '
        Me.selectorConhecoTaxa.AutoSize = True
        Me.selectorConhecoTaxa.BackColor = System.Drawing.Color.White
        Me.selectorConhecoTaxa.Checked = True
        Me.selectorConhecoTaxa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorConhecoTaxa.Location = New System.Drawing.Point(96, 234)
        Me.selectorConhecoTaxa.Name = "selectorConhecoTaxa"
        Me.selectorConhecoTaxa.Size = New System.Drawing.Size(199, 28)
        Me.selectorConhecoTaxa.TabIndex = 39
        Me.selectorConhecoTaxa.TabStop = True
        Me.selectorConhecoTaxa.Text = "MARGEM DE LUCRO:"
        Me.selectorConhecoTaxa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.selectorConhecoTaxa.UseVisualStyleBackColor = False
        '
        'selectorConhecoPreco
        '
        Me.selectorConhecoPreco.AutoSize = True
        Me.selectorConhecoPreco.BackColor = System.Drawing.Color.White
        Me.selectorConhecoPreco.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorConhecoPreco.Location = New System.Drawing.Point(502, 234)
        Me.selectorConhecoPreco.Name = "selectorConhecoPreco"
        Me.selectorConhecoPreco.Size = New System.Drawing.Size(181, 28)
        Me.selectorConhecoPreco.TabIndex = 38
        Me.selectorConhecoPreco.Text = "PREÇO DE VENDA:"
        Me.selectorConhecoPreco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.selectorConhecoPreco.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(446, 234)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 30)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoTaxaLucro
        '
        Me.textoTaxaLucro.BackColor = System.Drawing.Color.White
        Me.textoTaxaLucro.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTaxaLucro.Location = New System.Drawing.Point(301, 234)
        Me.textoTaxaLucro.Name = "textoTaxaLucro"
        Me.textoTaxaLucro.Size = New System.Drawing.Size(139, 30)
        Me.textoTaxaLucro.TabIndex = 35
        Me.textoTaxaLucro.Text = "10"
        '
        'textoPrecoCompra
        '
        Me.textoPrecoCompra.BackColor = System.Drawing.SystemColors.Info
        Me.textoPrecoCompra.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoCompra.Location = New System.Drawing.Point(301, 162)
        Me.textoPrecoCompra.Name = "textoPrecoCompra"
        Me.textoPrecoCompra.Size = New System.Drawing.Size(139, 30)
        Me.textoPrecoCompra.TabIndex = 33
        Me.textoPrecoCompra.Text = "20000"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(283, 30)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "PREÇO DE COMPRA:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaSemMotivoDeIsencao
        '
        Me.legendaSemMotivoDeIsencao.BackColor = System.Drawing.Color.White
        Me.legendaSemMotivoDeIsencao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSemMotivoDeIsencao.Location = New System.Drawing.Point(301, 126)
        Me.legendaSemMotivoDeIsencao.Name = "legendaSemMotivoDeIsencao"
        Me.legendaSemMotivoDeIsencao.Size = New System.Drawing.Size(537, 30)
        Me.legendaSemMotivoDeIsencao.TabIndex = 30
        Me.legendaSemMotivoDeIsencao.Text = "Não aplicável"
        Me.legendaSemMotivoDeIsencao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1121, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(174, 66)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Prencrer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(283, 30)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "CATEGORIA:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboMicroCategoria
        '
        Me.comboMicroCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMicroCategoria.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMicroCategoria.FormattingEnabled = True
        Me.comboMicroCategoria.Location = New System.Drawing.Point(301, 54)
        Me.comboMicroCategoria.Name = "comboMicroCategoria"
        Me.comboMicroCategoria.Size = New System.Drawing.Size(614, 30)
        Me.comboMicroCategoria.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(283, 30)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "MOTIVO DE ISENÇÃO:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboMotivoDeIsencao
        '
        Me.comboMotivoDeIsencao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMotivoDeIsencao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMotivoDeIsencao.FormattingEnabled = True
        Me.comboMotivoDeIsencao.Location = New System.Drawing.Point(301, 126)
        Me.comboMotivoDeIsencao.Name = "comboMotivoDeIsencao"
        Me.comboMotivoDeIsencao.Size = New System.Drawing.Size(614, 30)
        Me.comboMotivoDeIsencao.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(283, 30)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "TIPO DE IMPOSTO:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboImposto
        '
        Me.comboImposto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboImposto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboImposto.FormattingEnabled = True
        Me.comboImposto.Location = New System.Drawing.Point(301, 90)
        Me.comboImposto.Name = "comboImposto"
        Me.comboImposto.Size = New System.Drawing.Size(614, 30)
        Me.comboImposto.TabIndex = 15
        '
        'comboUnidadeDesconto
        '
        Me.comboUnidadeDesconto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboUnidadeDesconto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboUnidadeDesconto.FormattingEnabled = True
        Me.comboUnidadeDesconto.Items.AddRange(New Object() {"AOA", "%"})
        Me.comboUnidadeDesconto.Location = New System.Drawing.Point(615, 270)
        Me.comboUnidadeDesconto.Name = "comboUnidadeDesconto"
        Me.comboUnidadeDesconto.Size = New System.Drawing.Size(300, 30)
        Me.comboUnidadeDesconto.TabIndex = 14
        '
        'textoTempoDeGarantia
        '
        Me.textoTempoDeGarantia.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempoDeGarantia.Location = New System.Drawing.Point(301, 198)
        Me.textoTempoDeGarantia.Name = "textoTempoDeGarantia"
        Me.textoTempoDeGarantia.Size = New System.Drawing.Size(308, 30)
        Me.textoTempoDeGarantia.TabIndex = 9
        Me.textoTempoDeGarantia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(283, 30)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "TEMPO DE GARANTIA:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDescontoDePromocao
        '
        Me.textoDescontoDePromocao.BackColor = System.Drawing.SystemColors.Info
        Me.textoDescontoDePromocao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDescontoDePromocao.Location = New System.Drawing.Point(301, 270)
        Me.textoDescontoDePromocao.Name = "textoDescontoDePromocao"
        Me.textoDescontoDePromocao.Size = New System.Drawing.Size(308, 30)
        Me.textoDescontoDePromocao.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 270)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(283, 30)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "DESCONTO DE PROMOÇÃO:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoPrecoDeVenda
        '
        Me.textoPrecoDeVenda.BackColor = System.Drawing.Color.White
        Me.textoPrecoDeVenda.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoDeVenda.Location = New System.Drawing.Point(689, 233)
        Me.textoPrecoDeVenda.Name = "textoPrecoDeVenda"
        Me.textoPrecoDeVenda.Size = New System.Drawing.Size(139, 30)
        Me.textoPrecoDeVenda.TabIndex = 3
        Me.textoPrecoDeVenda.Text = "0"
        '
        'textoDesignacao
        '
        Me.textoDesignacao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDesignacao.Location = New System.Drawing.Point(301, 18)
        Me.textoDesignacao.Name = "textoDesignacao"
        Me.textoDesignacao.Size = New System.Drawing.Size(614, 30)
        Me.textoDesignacao.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DESIGNAÇÃO DO SERVIÇO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 372)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(980, 82)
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
        Me.GroupBox1.Size = New System.Drawing.Size(980, 82)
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
        Me.Panel2.Controls.Add(Me.StatusStrip1)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(980, 57)
        Me.Panel2.TabIndex = 0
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
        Me.Panel5.Controls.Add(Me.botaoAdicionar)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(312, 57)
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
        'FrmProdutoVDRG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmProdutoVDRG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Registo de Produto"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.botaoAddcategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comboMicroCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents comboMotivoDeIsencao As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comboImposto As System.Windows.Forms.ComboBox
    Friend WithEvents comboUnidadeDesconto As System.Windows.Forms.ComboBox
    Friend WithEvents textoTempoDeGarantia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textoDescontoDePromocao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents textoPrecoDeVenda As System.Windows.Forms.TextBox
    Friend WithEvents textoDesignacao As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoProduto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoCategoria As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoImposto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoMotivoDeIsencao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeCodigoRetencao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeTaxaIVA As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexaoPrincipal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents botaoEditar As System.Windows.Forms.Button
    Friend WithEvents botaoAdicionar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents legendaPrecoLiquido As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents legendaTaxaImposto As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents legendaSemMotivoDeIsencao As System.Windows.Forms.Label
    Friend WithEvents textoTaxaLucro As System.Windows.Forms.TextBox
    Friend WithEvents textoPrecoCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents selectorConhecoTaxa As System.Windows.Forms.RadioButton
    Friend WithEvents selectorConhecoPreco As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents botaoAddcategoria As System.Windows.Forms.PictureBox
End Class
