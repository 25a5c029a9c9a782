<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTelaVendaPagamento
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.selectorEntregaAoDomicilio = New System.Windows.Forms.CheckBox()
        Me.textoDataEnvio = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboMoeda = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.comboFormaPagamento = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoValorEntregue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.legendaNomeTipoDocumento = New System.Windows.Forms.Label()
        Me.legendaValorAdiantado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.legendaTotalBruto = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaValorDolar = New System.Windows.Forms.Label()
        Me.legendaIVA = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaRetencao = New System.Windows.Forms.Label()
        Me.legendaTotalPorPagar = New System.Windows.Forms.Label()
        Me.legendaDescontoComercial = New System.Windows.Forms.Label()
        Me.legendaretencaoNaFonte = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textoDescontoFinanceiro = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.legendaTotalAteIVA = New System.Windows.Forms.Label()
        Me.botaoConcluir = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorFinalmente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel24 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeContaReceptora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel36 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTelefoneCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel37 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoPais = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel35 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNifCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoMoeda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel21 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTaxaMoeda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel20 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoContabilidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel40 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTemRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVenda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEnviarNaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalIVA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaEntadoEnvioAGT = New System.Windows.Forms.Label()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorCaixa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorBanco = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorPagoAgora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel22 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorDivida = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel30 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.IdproformaOrigem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeVeioDaPp = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 647)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.botaoConcluir)
        Me.Panel4.Controls.Add(Me.botaoCancelar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 38)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(634, 595)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.selectorEntregaAoDomicilio)
        Me.GroupBox2.Controls.Add(Me.textoDataEnvio)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.comboMoeda)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.comboFormaPagamento)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.textoValorEntregue)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(11, 346)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(600, 190)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Observações finais"
        '
        'selectorEntregaAoDomicilio
        '
        Me.selectorEntregaAoDomicilio.AutoSize = True
        Me.selectorEntregaAoDomicilio.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorEntregaAoDomicilio.Location = New System.Drawing.Point(412, 46)
        Me.selectorEntregaAoDomicilio.Name = "selectorEntregaAoDomicilio"
        Me.selectorEntregaAoDomicilio.Size = New System.Drawing.Size(147, 22)
        Me.selectorEntregaAoDomicilio.TabIndex = 49
        Me.selectorEntregaAoDomicilio.Text = "Entrega ao domicílio"
        Me.selectorEntregaAoDomicilio.UseVisualStyleBackColor = True
        '
        'textoDataEnvio
        '
        Me.textoDataEnvio.CalendarFont = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataEnvio.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataEnvio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataEnvio.Location = New System.Drawing.Point(208, 44)
        Me.textoDataEnvio.Name = "textoDataEnvio"
        Me.textoDataEnvio.Size = New System.Drawing.Size(186, 25)
        Me.textoDataEnvio.TabIndex = 39
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(195, 26)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "DATA DE ENVIO:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboMoeda
        '
        Me.comboMoeda.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMoeda.FormattingEnabled = True
        Me.comboMoeda.Location = New System.Drawing.Point(208, 75)
        Me.comboMoeda.Name = "comboMoeda"
        Me.comboMoeda.Size = New System.Drawing.Size(186, 28)
        Me.comboMoeda.TabIndex = 45
        Me.comboMoeda.Text = "AOA"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(195, 28)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "MOEDA:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboFormaPagamento
        '
        Me.comboFormaPagamento.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboFormaPagamento.FormattingEnabled = True
        Me.comboFormaPagamento.Location = New System.Drawing.Point(208, 109)
        Me.comboFormaPagamento.Name = "comboFormaPagamento"
        Me.comboFormaPagamento.Size = New System.Drawing.Size(186, 28)
        Me.comboFormaPagamento.TabIndex = 37
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 28)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "FORMA/PAGAMENTO"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoValorEntregue
        '
        Me.textoValorEntregue.BackColor = System.Drawing.SystemColors.Info
        Me.textoValorEntregue.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoValorEntregue.Location = New System.Drawing.Point(208, 143)
        Me.textoValorEntregue.Name = "textoValorEntregue"
        Me.textoValorEntregue.Size = New System.Drawing.Size(186, 26)
        Me.textoValorEntregue.TabIndex = 47
        Me.textoValorEntregue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(197, 26)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "TOTAL ENTREGUE:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.legendaNomeTipoDocumento)
        Me.GroupBox1.Controls.Add(Me.legendaValorAdiantado)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.legendaTotalBruto)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.legendaValorDolar)
        Me.GroupBox1.Controls.Add(Me.legendaIVA)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.legendaRetencao)
        Me.GroupBox1.Controls.Add(Me.legendaTotalPorPagar)
        Me.GroupBox1.Controls.Add(Me.legendaDescontoComercial)
        Me.GroupBox1.Controls.Add(Me.legendaretencaoNaFonte)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.textoDescontoFinanceiro)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.legendaTotalAteIVA)
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 339)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Apuramento dos totais"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(249, 26)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "TIPO/DOCUMENTO:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaNomeTipoDocumento
        '
        Me.legendaNomeTipoDocumento.BackColor = System.Drawing.Color.White
        Me.legendaNomeTipoDocumento.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeTipoDocumento.Location = New System.Drawing.Point(268, 29)
        Me.legendaNomeTipoDocumento.Name = "legendaNomeTipoDocumento"
        Me.legendaNomeTipoDocumento.Size = New System.Drawing.Size(273, 26)
        Me.legendaNomeTipoDocumento.TabIndex = 71
        Me.legendaNomeTipoDocumento.Text = "Vazio"
        Me.legendaNomeTipoDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaValorAdiantado
        '
        Me.legendaValorAdiantado.BackColor = System.Drawing.Color.White
        Me.legendaValorAdiantado.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValorAdiantado.Location = New System.Drawing.Point(268, 241)
        Me.legendaValorAdiantado.Name = "legendaValorAdiantado"
        Me.legendaValorAdiantado.Size = New System.Drawing.Size(273, 27)
        Me.legendaValorAdiantado.TabIndex = 69
        Me.legendaValorAdiantado.Text = "00,00"
        Me.legendaValorAdiantado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 241)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(249, 27)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "VALOR ADIANTADO:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaTotalBruto
        '
        Me.legendaTotalBruto.BackColor = System.Drawing.Color.White
        Me.legendaTotalBruto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalBruto.Location = New System.Drawing.Point(268, 60)
        Me.legendaTotalBruto.Name = "legendaTotalBruto"
        Me.legendaTotalBruto.Size = New System.Drawing.Size(273, 27)
        Me.legendaTotalBruto.TabIndex = 53
        Me.legendaTotalBruto.Text = "00,00"
        Me.legendaTotalBruto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(249, 27)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "IVA:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaValorDolar
        '
        Me.legendaValorDolar.BackColor = System.Drawing.Color.White
        Me.legendaValorDolar.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValorDolar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.legendaValorDolar.Location = New System.Drawing.Point(268, 301)
        Me.legendaValorDolar.Name = "legendaValorDolar"
        Me.legendaValorDolar.Size = New System.Drawing.Size(273, 27)
        Me.legendaValorDolar.TabIndex = 67
        Me.legendaValorDolar.Text = "00,00"
        Me.legendaValorDolar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaIVA
        '
        Me.legendaIVA.BackColor = System.Drawing.Color.White
        Me.legendaIVA.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaIVA.Location = New System.Drawing.Point(268, 120)
        Me.legendaIVA.Name = "legendaIVA"
        Me.legendaIVA.Size = New System.Drawing.Size(273, 27)
        Me.legendaIVA.TabIndex = 59
        Me.legendaIVA.Text = "00,00"
        Me.legendaIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(13, 301)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(249, 27)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "VALOR EM USD/EUR:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(249, 27)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "DESCONTO FINANCEIRO:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaRetencao
        '
        Me.legendaRetencao.BackColor = System.Drawing.Color.White
        Me.legendaRetencao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaRetencao.Location = New System.Drawing.Point(13, 210)
        Me.legendaRetencao.Name = "legendaRetencao"
        Me.legendaRetencao.Size = New System.Drawing.Size(249, 27)
        Me.legendaRetencao.TabIndex = 60
        Me.legendaRetencao.Text = "RETENÇÃO NA FONTE:"
        Me.legendaRetencao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaTotalPorPagar
        '
        Me.legendaTotalPorPagar.BackColor = System.Drawing.Color.White
        Me.legendaTotalPorPagar.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalPorPagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.legendaTotalPorPagar.Location = New System.Drawing.Point(268, 271)
        Me.legendaTotalPorPagar.Name = "legendaTotalPorPagar"
        Me.legendaTotalPorPagar.Size = New System.Drawing.Size(273, 27)
        Me.legendaTotalPorPagar.TabIndex = 65
        Me.legendaTotalPorPagar.Text = "00,00"
        Me.legendaTotalPorPagar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaDescontoComercial
        '
        Me.legendaDescontoComercial.BackColor = System.Drawing.Color.White
        Me.legendaDescontoComercial.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaDescontoComercial.Location = New System.Drawing.Point(268, 90)
        Me.legendaDescontoComercial.Name = "legendaDescontoComercial"
        Me.legendaDescontoComercial.Size = New System.Drawing.Size(273, 27)
        Me.legendaDescontoComercial.TabIndex = 55
        Me.legendaDescontoComercial.Text = "00,00"
        Me.legendaDescontoComercial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaretencaoNaFonte
        '
        Me.legendaretencaoNaFonte.BackColor = System.Drawing.Color.White
        Me.legendaretencaoNaFonte.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaretencaoNaFonte.Location = New System.Drawing.Point(268, 210)
        Me.legendaretencaoNaFonte.Name = "legendaretencaoNaFonte"
        Me.legendaretencaoNaFonte.Size = New System.Drawing.Size(273, 27)
        Me.legendaretencaoNaFonte.TabIndex = 61
        Me.legendaretencaoNaFonte.Text = "00,00"
        Me.legendaretencaoNaFonte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 271)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(249, 27)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "TOTAL À PAGAR:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoDescontoFinanceiro
        '
        Me.textoDescontoFinanceiro.BackColor = System.Drawing.SystemColors.Info
        Me.textoDescontoFinanceiro.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDescontoFinanceiro.Location = New System.Drawing.Point(268, 181)
        Me.textoDescontoFinanceiro.Name = "textoDescontoFinanceiro"
        Me.textoDescontoFinanceiro.Size = New System.Drawing.Size(273, 25)
        Me.textoDescontoFinanceiro.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(249, 27)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "DESCONTO COMERCIAL:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(249, 27)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "SUB TOTAL:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 150)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(249, 27)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "TOTAL LÍQUIDO:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaTotalAteIVA
        '
        Me.legendaTotalAteIVA.BackColor = System.Drawing.Color.White
        Me.legendaTotalAteIVA.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalAteIVA.Location = New System.Drawing.Point(268, 150)
        Me.legendaTotalAteIVA.Name = "legendaTotalAteIVA"
        Me.legendaTotalAteIVA.Size = New System.Drawing.Size(273, 27)
        Me.legendaTotalAteIVA.TabIndex = 63
        Me.legendaTotalAteIVA.Text = "00,00"
        Me.legendaTotalAteIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoConcluir
        '
        Me.botaoConcluir.BackColor = System.Drawing.Color.White
        Me.botaoConcluir.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConcluir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.botaoConcluir.Location = New System.Drawing.Point(303, 542)
        Me.botaoConcluir.Name = "botaoConcluir"
        Me.botaoConcluir.Size = New System.Drawing.Size(132, 44)
        Me.botaoConcluir.TabIndex = 0
        Me.botaoConcluir.Text = "CONCLUIR"
        Me.botaoConcluir.UseVisualStyleBackColor = False
        '
        'botaoCancelar
        '
        Me.botaoCancelar.BackColor = System.Drawing.Color.White
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.Red
        Me.botaoCancelar.Location = New System.Drawing.Point(182, 542)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(115, 44)
        Me.botaoCancelar.TabIndex = 49
        Me.botaoCancelar.Text = "Voltar"
        Me.botaoCancelar.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.StatusStrip4)
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Controls.Add(Me.StatusStrip2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 633)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(634, 14)
        Me.Panel3.TabIndex = 1
        '
        'StatusStrip4
        '
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel15, Me.rodapeValorFinalmente, Me.ToolStripStatusLabel24, Me.rodapeContaReceptora, Me.ToolStripStatusLabel36, Me.rodapeTelefoneCliente, Me.ToolStripStatusLabel37, Me.rodapeCodigoPais, Me.ToolStripStatusLabel35, Me.rodapeNifCliente})
        Me.StatusStrip4.Location = New System.Drawing.Point(0, -8)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip4.TabIndex = 20
        Me.StatusStrip4.Text = "StatusStrip4"
        Me.StatusStrip4.Visible = False
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(122, 17)
        Me.ToolStripStatusLabel15.Text = "Valor Final a Ser Pago:"
        '
        'rodapeValorFinalmente
        '
        Me.rodapeValorFinalmente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorFinalmente.ForeColor = System.Drawing.Color.Blue
        Me.rodapeValorFinalmente.Name = "rodapeValorFinalmente"
        Me.rodapeValorFinalmente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorFinalmente.Text = "00000"
        '
        'ToolStripStatusLabel24
        '
        Me.ToolStripStatusLabel24.Name = "ToolStripStatusLabel24"
        Me.ToolStripStatusLabel24.Size = New System.Drawing.Size(101, 17)
        Me.ToolStripStatusLabel24.Text = "Conta Receptora: "
        '
        'rodapeContaReceptora
        '
        Me.rodapeContaReceptora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeContaReceptora.ForeColor = System.Drawing.Color.Green
        Me.rodapeContaReceptora.Name = "rodapeContaReceptora"
        Me.rodapeContaReceptora.Size = New System.Drawing.Size(36, 17)
        Me.rodapeContaReceptora.Text = "Caixa"
        '
        'ToolStripStatusLabel36
        '
        Me.ToolStripStatusLabel36.Name = "ToolStripStatusLabel36"
        Me.ToolStripStatusLabel36.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel36.Text = "Telefone: "
        '
        'rodapeTelefoneCliente
        '
        Me.rodapeTelefoneCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTelefoneCliente.ForeColor = System.Drawing.Color.Green
        Me.rodapeTelefoneCliente.Name = "rodapeTelefoneCliente"
        Me.rodapeTelefoneCliente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTelefoneCliente.Text = "00000"
        '
        'ToolStripStatusLabel37
        '
        Me.ToolStripStatusLabel37.Name = "ToolStripStatusLabel37"
        Me.ToolStripStatusLabel37.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel37.Text = "País do Cli: "
        '
        'rodapeCodigoPais
        '
        Me.rodapeCodigoPais.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoPais.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoPais.Name = "rodapeCodigoPais"
        Me.rodapeCodigoPais.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoPais.Text = "00000"
        '
        'ToolStripStatusLabel35
        '
        Me.ToolStripStatusLabel35.Name = "ToolStripStatusLabel35"
        Me.ToolStripStatusLabel35.Size = New System.Drawing.Size(48, 17)
        Me.ToolStripStatusLabel35.Text = "NIF Cli: "
        '
        'rodapeNifCliente
        '
        Me.rodapeNifCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNifCliente.ForeColor = System.Drawing.Color.Red
        Me.rodapeNifCliente.Name = "rodapeNifCliente"
        Me.rodapeNifCliente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeNifCliente.Text = "00000"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel19, Me.rodapeCodigoMoeda, Me.ToolStripStatusLabel21, Me.rodapeTaxaMoeda, Me.ToolStripStatusLabel20, Me.rodapeTipoContabilidade, Me.ToolStripStatusLabel40, Me.rodapeTemRetencao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, -8)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip1.TabIndex = 15
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel19
        '
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel19.Text = "Moeda: "
        '
        'rodapeCodigoMoeda
        '
        Me.rodapeCodigoMoeda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoMoeda.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoMoeda.Name = "rodapeCodigoMoeda"
        Me.rodapeCodigoMoeda.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoMoeda.Text = "Vazio"
        '
        'ToolStripStatusLabel21
        '
        Me.ToolStripStatusLabel21.Name = "ToolStripStatusLabel21"
        Me.ToolStripStatusLabel21.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel21.Text = "Tax Moeda: "
        '
        'rodapeTaxaMoeda
        '
        Me.rodapeTaxaMoeda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTaxaMoeda.ForeColor = System.Drawing.Color.Green
        Me.rodapeTaxaMoeda.Name = "rodapeTaxaMoeda"
        Me.rodapeTaxaMoeda.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTaxaMoeda.Text = "00000"
        '
        'ToolStripStatusLabel20
        '
        Me.ToolStripStatusLabel20.Name = "ToolStripStatusLabel20"
        Me.ToolStripStatusLabel20.Size = New System.Drawing.Size(110, 17)
        Me.ToolStripStatusLabel20.Text = "TipoContabilidade: "
        '
        'rodapeTipoContabilidade
        '
        Me.rodapeTipoContabilidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoContabilidade.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoContabilidade.Name = "rodapeTipoContabilidade"
        Me.rodapeTipoContabilidade.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoContabilidade.Text = "Vazio"
        '
        'ToolStripStatusLabel40
        '
        Me.ToolStripStatusLabel40.Name = "ToolStripStatusLabel40"
        Me.ToolStripStatusLabel40.Size = New System.Drawing.Size(126, 17)
        Me.ToolStripStatusLabel40.Text = "Cliente com Retenção:"
        '
        'rodapeTemRetencao
        '
        Me.rodapeTemRetencao.Name = "rodapeTemRetencao"
        Me.rodapeTemRetencao.Size = New System.Drawing.Size(33, 17)
        Me.rodapeTemRetencao.Text = "False"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.rodapeCodigoVenda, Me.ToolStripStatusLabel2, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel8, Me.rodapeCodigoTipoDocumento, Me.ToolStripStatusLabel9, Me.rodapeEnviarNaAGT, Me.ToolStripStatusLabel17, Me.rodapeTotalIVA})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, -8)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip2.TabIndex = 21
        Me.StatusStrip2.Text = "StatusStrip2"
        Me.StatusStrip2.Visible = False
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(45, 17)
        Me.ToolStripStatusLabel4.Text = "Venda: "
        '
        'rodapeCodigoVenda
        '
        Me.rodapeCodigoVenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoVenda.Name = "rodapeCodigoVenda"
        Me.rodapeCodigoVenda.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoVenda.Text = "00000"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel2.Text = "Cliente: "
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel8.Text = "Tipo Doc: "
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoTipoDocumento.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoTipoDocumento.Text = "00000"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel9.Text = "Enviar na AGT:"
        '
        'rodapeEnviarNaAGT
        '
        Me.rodapeEnviarNaAGT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEnviarNaAGT.ForeColor = System.Drawing.Color.Black
        Me.rodapeEnviarNaAGT.Name = "rodapeEnviarNaAGT"
        Me.rodapeEnviarNaAGT.Size = New System.Drawing.Size(34, 17)
        Me.rodapeEnviarNaAGT.Text = "False"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(27, 17)
        Me.ToolStripStatusLabel17.Text = "IVA:"
        '
        'rodapeTotalIVA
        '
        Me.rodapeTotalIVA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalIVA.ForeColor = System.Drawing.Color.Red
        Me.rodapeTotalIVA.Name = "rodapeTotalIVA"
        Me.rodapeTotalIVA.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTotalIVA.Text = "00000"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.legendaEntadoEnvioAGT)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(634, 38)
        Me.Panel2.TabIndex = 12
        '
        'legendaEntadoEnvioAGT
        '
        Me.legendaEntadoEnvioAGT.BackColor = System.Drawing.Color.White
        Me.legendaEntadoEnvioAGT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaEntadoEnvioAGT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEntadoEnvioAGT.Location = New System.Drawing.Point(0, 0)
        Me.legendaEntadoEnvioAGT.Name = "legendaEntadoEnvioAGT"
        Me.legendaEntadoEnvioAGT.Size = New System.Drawing.Size(634, 38)
        Me.legendaEntadoEnvioAGT.TabIndex = 72
        Me.legendaEntadoEnvioAGT.Text = "Vazio"
        Me.legendaEntadoEnvioAGT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel12, Me.rodapeValorCaixa, Me.ToolStripStatusLabel16, Me.rodapeValorBanco, Me.ToolStripStatusLabel18, Me.rodapeValorPagoAgora, Me.ToolStripStatusLabel22, Me.rodapeValorDivida, Me.ToolStripStatusLabel30, Me.rodapeTipoItem, Me.ToolStripStatusLabel1, Me.IdproformaOrigem, Me.ToolStripStatusLabel3, Me.rodapeVeioDaPp})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 625)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(966, 22)
        Me.StatusStrip3.TabIndex = 17
        Me.StatusStrip3.Text = "StatusStrip3"
        Me.StatusStrip3.Visible = False
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel12.Text = "Valor Caixa: "
        '
        'rodapeValorCaixa
        '
        Me.rodapeValorCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorCaixa.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorCaixa.Name = "rodapeValorCaixa"
        Me.rodapeValorCaixa.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorCaixa.Text = "00000"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(75, 17)
        Me.ToolStripStatusLabel16.Text = "Valor Banco: "
        '
        'rodapeValorBanco
        '
        Me.rodapeValorBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorBanco.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorBanco.Name = "rodapeValorBanco"
        Me.rodapeValorBanco.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorBanco.Text = "00000"
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel18.Text = "Valor Pago: "
        '
        'rodapeValorPagoAgora
        '
        Me.rodapeValorPagoAgora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorPagoAgora.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorPagoAgora.Name = "rodapeValorPagoAgora"
        Me.rodapeValorPagoAgora.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorPagoAgora.Text = "00000"
        '
        'ToolStripStatusLabel22
        '
        Me.ToolStripStatusLabel22.Name = "ToolStripStatusLabel22"
        Me.ToolStripStatusLabel22.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel22.Text = "Vaor a Prazo: "
        '
        'rodapeValorDivida
        '
        Me.rodapeValorDivida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorDivida.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorDivida.Name = "rodapeValorDivida"
        Me.rodapeValorDivida.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorDivida.Text = "00000"
        '
        'ToolStripStatusLabel30
        '
        Me.ToolStripStatusLabel30.Name = "ToolStripStatusLabel30"
        Me.ToolStripStatusLabel30.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel30.Text = "Item:"
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoItem.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoItem.Text = "Vazio"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(80, 17)
        Me.ToolStripStatusLabel1.Text = "Id PP Origem:"
        '
        'IdproformaOrigem
        '
        Me.IdproformaOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdproformaOrigem.ForeColor = System.Drawing.Color.Blue
        Me.IdproformaOrigem.Name = "IdproformaOrigem"
        Me.IdproformaOrigem.Size = New System.Drawing.Size(36, 17)
        Me.IdproformaOrigem.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(65, 17)
        Me.ToolStripStatusLabel3.Text = "Veio de PP:"
        '
        'rodapeVeioDaPp
        '
        Me.rodapeVeioDaPp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeVeioDaPp.ForeColor = System.Drawing.Color.Blue
        Me.rodapeVeioDaPp.Name = "rodapeVeioDaPp"
        Me.rodapeVeioDaPp.Size = New System.Drawing.Size(34, 17)
        Me.rodapeVeioDaPp.Text = "False"
        '
        'FrmTelaVendaPagamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 647)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmTelaVendaPagamento"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Registo de Pagamento"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents comboMoeda As ComboBox
    Friend WithEvents textoDescontoFinanceiro As TextBox
    Friend WithEvents textoDataEnvio As DateTimePicker
    Friend WithEvents Label11 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents comboFormaPagamento As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents textoValorEntregue As TextBox
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoConcluir As Button
    Friend WithEvents legendaValorDolar As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents legendaTotalPorPagar As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents legendaTotalAteIVA As Label
    Friend WithEvents legendaTotalBruto As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents legendaretencaoNaFonte As Label
    Friend WithEvents legendaDescontoComercial As Label
    Friend WithEvents legendaRetencao As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaIVA As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents StatusStrip4 As StatusStrip
    Friend WithEvents ToolStripStatusLabel15 As ToolStripStatusLabel
    Friend WithEvents rodapeValorFinalmente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel24 As ToolStripStatusLabel
    Friend WithEvents rodapeContaReceptora As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel36 As ToolStripStatusLabel
    Friend WithEvents rodapeTelefoneCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel37 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoPais As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel35 As ToolStripStatusLabel
    Friend WithEvents rodapeNifCliente As ToolStripStatusLabel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents legendaValorAdiantado As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoVenda As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoTipoDocumento As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Public WithEvents rodapeEnviarNaAGT As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel17 As ToolStripStatusLabel
    Friend WithEvents rodapeTotalIVA As ToolStripStatusLabel
    Friend WithEvents Label5 As Label
    Friend WithEvents legendaNomeTipoDocumento As Label
    Friend WithEvents legendaEntadoEnvioAGT As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel19 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoMoeda As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel21 As ToolStripStatusLabel
    Friend WithEvents rodapeTaxaMoeda As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel20 As ToolStripStatusLabel
    Friend WithEvents rodapeTipoContabilidade As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel40 As ToolStripStatusLabel
    Friend WithEvents rodapeTemRetencao As ToolStripStatusLabel
    Friend WithEvents StatusStrip3 As StatusStrip
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Friend WithEvents rodapeValorCaixa As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel16 As ToolStripStatusLabel
    Friend WithEvents rodapeValorBanco As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel18 As ToolStripStatusLabel
    Friend WithEvents rodapeValorPagoAgora As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel22 As ToolStripStatusLabel
    Friend WithEvents rodapeValorDivida As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel30 As ToolStripStatusLabel
    Friend WithEvents rodapeTipoItem As ToolStripStatusLabel
    Friend WithEvents selectorEntregaAoDomicilio As CheckBox
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents IdproformaOrigem As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeVeioDaPp As ToolStripStatusLabel
End Class
