Partial Class SalesScreen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesScreen))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.contentorCasa = New System.Windows.Forms.Panel()
        Me.contentorSala = New System.Windows.Forms.Panel()
        Me.contentorSalaCesto = New System.Windows.Forms.Panel()
        Me.contentorSalaSestoMesmo = New System.Windows.Forms.Panel()
        Me.tabelaCEXTO = New System.Windows.Forms.Panel()
        Me.StatusStrip7 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel35 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel37 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel38 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel36 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVenda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabelaPRODUTOSDOCEXTO = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contentorSalaSestoRodape = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.contentorSalaSestoTopo = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.contentorSalaProduto = New System.Windows.Forms.Panel()
        Me.contentorSalaProdutoTabela = New System.Windows.Forms.Panel()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorCaixa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorBanco = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorPagoAgora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorDivida = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel30 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabelaPRODUTOS = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StatusStrip6 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel22 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNifCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel29 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTelefoneCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel31 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoPais = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel33 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel34 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel24 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTemRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel32 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVendaAberta = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip5 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoActividadeEconomicaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel23 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeContaReceptora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel25 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel26 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel27 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel28 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalSemDesconto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeDescontoComercial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalComDescontoSemIva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalIVA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalComDescontoComIVA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeRetencaoExtra = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeDescontoFinanceiro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorFinalmente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoMoeda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel21 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTaxaMoeda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorAdiantado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel20 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoSerie = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorSalaProdutoPesquisa = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.textoNomeProdutoPesquisa = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.contentorSalaProdutoTopo = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.contentorTopo = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.legendaNomeCliente2 = New System.Windows.Forms.LinkLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaTelefone = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.comboClientes = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LEGENDAsERIE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.legendaNomeTipoDocumento = New System.Windows.Forms.Label()
        Me.legendaValorAdiantado = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.legendaNumeroItens = New System.Windows.Forms.Label()
        Me.textoDescontoFinanceiro = New System.Windows.Forms.TextBox()
        Me.textoDataEnvio = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboFormaPagamento = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.botaoPausarVenda = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoValorEntregue = New System.Windows.Forms.TextBox()
        Me.legendaTotalPorPagar = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.botaoConcluir = New System.Windows.Forms.Button()
        Me.legendaTotalAteIVA = New System.Windows.Forms.Label()
        Me.legendaTotalBruto = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.legendaretencaoNaFonte = New System.Windows.Forms.Label()
        Me.legendaDescontoComercial = New System.Windows.Forms.Label()
        Me.legendaRetencao = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaIVA = New System.Windows.Forms.Label()
        Me.legendaDescontoFinanceiro = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rodapeIdForma = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel40 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorCasa.SuspendLayout()
        Me.contentorSala.SuspendLayout()
        Me.contentorSalaCesto.SuspendLayout()
        Me.contentorSalaSestoMesmo.SuspendLayout()
        Me.tabelaCEXTO.SuspendLayout()
        Me.StatusStrip7.SuspendLayout()
        CType(Me.tabelaPRODUTOSDOCEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contentorSalaSestoRodape.SuspendLayout()
        Me.contentorSalaSestoTopo.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contentorSalaProduto.SuspendLayout()
        Me.contentorSalaProdutoTabela.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        CType(Me.tabelaPRODUTOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip6.SuspendLayout()
        Me.StatusStrip5.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.contentorSalaProdutoPesquisa.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contentorSalaProdutoTopo.SuspendLayout()
        Me.contentorRodape.SuspendLayout()
        Me.contentorTopo.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'contentorCasa
        '
        Me.contentorCasa.Controls.Add(Me.contentorSala)
        Me.contentorCasa.Controls.Add(Me.contentorRodape)
        Me.contentorCasa.Controls.Add(Me.contentorTopo)
        Me.contentorCasa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCasa.Location = New System.Drawing.Point(0, 0)
        Me.contentorCasa.Name = "contentorCasa"
        Me.contentorCasa.Size = New System.Drawing.Size(1470, 771)
        Me.contentorCasa.TabIndex = 1
        '
        'contentorSala
        '
        Me.contentorSala.Controls.Add(Me.contentorSalaCesto)
        Me.contentorSala.Controls.Add(Me.contentorSalaProduto)
        Me.contentorSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSala.Location = New System.Drawing.Point(0, 293)
        Me.contentorSala.Name = "contentorSala"
        Me.contentorSala.Size = New System.Drawing.Size(1470, 271)
        Me.contentorSala.TabIndex = 2
        '
        'contentorSalaCesto
        '
        Me.contentorSalaCesto.Controls.Add(Me.contentorSalaSestoMesmo)
        Me.contentorSalaCesto.Controls.Add(Me.contentorSalaSestoRodape)
        Me.contentorSalaCesto.Controls.Add(Me.contentorSalaSestoTopo)
        Me.contentorSalaCesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSalaCesto.Location = New System.Drawing.Point(744, 0)
        Me.contentorSalaCesto.Name = "contentorSalaCesto"
        Me.contentorSalaCesto.Size = New System.Drawing.Size(726, 271)
        Me.contentorSalaCesto.TabIndex = 2
        '
        'contentorSalaSestoMesmo
        '
        Me.contentorSalaSestoMesmo.Controls.Add(Me.tabelaCEXTO)
        Me.contentorSalaSestoMesmo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSalaSestoMesmo.Location = New System.Drawing.Point(0, 41)
        Me.contentorSalaSestoMesmo.Name = "contentorSalaSestoMesmo"
        Me.contentorSalaSestoMesmo.Size = New System.Drawing.Size(726, 171)
        Me.contentorSalaSestoMesmo.TabIndex = 4
        '
        'tabelaCEXTO
        '
        Me.tabelaCEXTO.BackColor = System.Drawing.Color.White
        Me.tabelaCEXTO.BackgroundImage = CType(resources.GetObject("tabelaCEXTO.BackgroundImage"), System.Drawing.Image)
        Me.tabelaCEXTO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tabelaCEXTO.Controls.Add(Me.StatusStrip7)
        Me.tabelaCEXTO.Controls.Add(Me.tabelaPRODUTOSDOCEXTO)
        Me.tabelaCEXTO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaCEXTO.Location = New System.Drawing.Point(0, 0)
        Me.tabelaCEXTO.Name = "tabelaCEXTO"
        Me.tabelaCEXTO.Size = New System.Drawing.Size(726, 171)
        Me.tabelaCEXTO.TabIndex = 0
        '
        'StatusStrip7
        '
        Me.StatusStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel35, Me.rodapeConexao, Me.ToolStripStatusLabel37, Me.ToolStripStatusLabel38, Me.ToolStripStatusLabel36, Me.rodapeUsername, Me.ToolStripStatusLabel1, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel3, Me.rodapeCodigoVenda, Me.ToolStripStatusLabel40, Me.rodapeIdForma})
        Me.StatusStrip7.Location = New System.Drawing.Point(0, 149)
        Me.StatusStrip7.Name = "StatusStrip7"
        Me.StatusStrip7.Size = New System.Drawing.Size(726, 22)
        Me.StatusStrip7.TabIndex = 14
        Me.StatusStrip7.Text = "StatusStrip7"
        '
        'ToolStripStatusLabel35
        '
        Me.ToolStripStatusLabel35.Name = "ToolStripStatusLabel35"
        Me.ToolStripStatusLabel35.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel35.Text = "Conexao: "
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeConexao.ForeColor = System.Drawing.Color.Red
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeConexao.Text = "Vazio"
        '
        'ToolStripStatusLabel37
        '
        Me.ToolStripStatusLabel37.Name = "ToolStripStatusLabel37"
        Me.ToolStripStatusLabel37.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel37.Text = "Cliente: "
        '
        'ToolStripStatusLabel38
        '
        Me.ToolStripStatusLabel38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel38.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabel38.Name = "ToolStripStatusLabel38"
        Me.ToolStripStatusLabel38.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel38.Text = "Vazio"
        '
        'ToolStripStatusLabel36
        '
        Me.ToolStripStatusLabel36.Name = "ToolStripStatusLabel36"
        Me.ToolStripStatusLabel36.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel36.Text = "Username:"
        '
        'rodapeUsername
        '
        Me.rodapeUsername.Name = "rodapeUsername"
        Me.rodapeUsername.Size = New System.Drawing.Size(34, 17)
        Me.rodapeUsername.Text = "Vazio"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel1.Text = "Cliente: "
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(45, 17)
        Me.ToolStripStatusLabel3.Text = "Venda: "
        '
        'rodapeCodigoVenda
        '
        Me.rodapeCodigoVenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoVenda.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoVenda.Name = "rodapeCodigoVenda"
        Me.rodapeCodigoVenda.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoVenda.Text = "Vazio"
        '
        'tabelaPRODUTOSDOCEXTO
        '
        Me.tabelaPRODUTOSDOCEXTO.AllowUserToAddRows = False
        Me.tabelaPRODUTOSDOCEXTO.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tabelaPRODUTOSDOCEXTO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.tabelaPRODUTOSDOCEXTO.BackgroundColor = System.Drawing.Color.White
        Me.tabelaPRODUTOSDOCEXTO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabelaPRODUTOSDOCEXTO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOSDOCEXTO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.tabelaPRODUTOSDOCEXTO.ColumnHeadersHeight = 25
        Me.tabelaPRODUTOSDOCEXTO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.tabelaPRODUTOSDOCEXTO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaPRODUTOSDOCEXTO.DoubleBuffered = True
        Me.tabelaPRODUTOSDOCEXTO.EnableHeadersVisualStyles = False
        Me.tabelaPRODUTOSDOCEXTO.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.tabelaPRODUTOSDOCEXTO.HeaderForeColor = System.Drawing.Color.White
        Me.tabelaPRODUTOSDOCEXTO.Location = New System.Drawing.Point(0, 0)
        Me.tabelaPRODUTOSDOCEXTO.Name = "tabelaPRODUTOSDOCEXTO"
        Me.tabelaPRODUTOSDOCEXTO.ReadOnly = True
        Me.tabelaPRODUTOSDOCEXTO.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOSDOCEXTO.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.tabelaPRODUTOSDOCEXTO.RowHeadersVisible = False
        Me.tabelaPRODUTOSDOCEXTO.RowHeadersWidth = 50
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabelaPRODUTOSDOCEXTO.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.tabelaPRODUTOSDOCEXTO.RowTemplate.Height = 30
        Me.tabelaPRODUTOSDOCEXTO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaPRODUTOSDOCEXTO.Size = New System.Drawing.Size(726, 171)
        Me.tabelaPRODUTOSDOCEXTO.TabIndex = 6
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "DESCRIÇÃO"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 340
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn9.HeaderText = "PREÇO"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 130
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn10.HeaderText = "QTD"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "IdItem"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'contentorSalaSestoRodape
        '
        Me.contentorSalaSestoRodape.Controls.Add(Me.Label2)
        Me.contentorSalaSestoRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorSalaSestoRodape.Location = New System.Drawing.Point(0, 212)
        Me.contentorSalaSestoRodape.Name = "contentorSalaSestoRodape"
        Me.contentorSalaSestoRodape.Size = New System.Drawing.Size(726, 59)
        Me.contentorSalaSestoRodape.TabIndex = 3
        Me.contentorSalaSestoRodape.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(84, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 41)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "PRODUTOS NO CESTO DO CLIENTE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorSalaSestoTopo
        '
        Me.contentorSalaSestoTopo.Controls.Add(Me.Panel7)
        Me.contentorSalaSestoTopo.Controls.Add(Me.Panel6)
        Me.contentorSalaSestoTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorSalaSestoTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaSestoTopo.Name = "contentorSalaSestoTopo"
        Me.contentorSalaSestoTopo.Size = New System.Drawing.Size(726, 41)
        Me.contentorSalaSestoTopo.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(46, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(680, 41)
        Me.Panel7.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PictureBox2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(46, 41)
        Me.Panel6.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(46, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'contentorSalaProduto
        '
        Me.contentorSalaProduto.Controls.Add(Me.contentorSalaProdutoTabela)
        Me.contentorSalaProduto.Controls.Add(Me.contentorSalaProdutoPesquisa)
        Me.contentorSalaProduto.Controls.Add(Me.contentorSalaProdutoTopo)
        Me.contentorSalaProduto.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorSalaProduto.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaProduto.Name = "contentorSalaProduto"
        Me.contentorSalaProduto.Size = New System.Drawing.Size(744, 271)
        Me.contentorSalaProduto.TabIndex = 0
        '
        'contentorSalaProdutoTabela
        '
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip3)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.tabelaPRODUTOS)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip6)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip5)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip2)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip4)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip1)
        Me.contentorSalaProdutoTabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSalaProdutoTabela.Location = New System.Drawing.Point(0, 28)
        Me.contentorSalaProdutoTabela.Name = "contentorSalaProdutoTabela"
        Me.contentorSalaProdutoTabela.Size = New System.Drawing.Size(744, 207)
        Me.contentorSalaProdutoTabela.TabIndex = 4
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.rodapeValorCaixa, Me.ToolStripStatusLabel12, Me.rodapeValorBanco, Me.ToolStripStatusLabel16, Me.rodapeValorPagoAgora, Me.ToolStripStatusLabel6, Me.rodapeValorDivida, Me.ToolStripStatusLabel30, Me.rodapeTipoItem})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 207)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip3.TabIndex = 7
        Me.StatusStrip3.Text = "StatusStrip3"
        Me.StatusStrip3.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel5.Text = "Valor Caixa: "
        '
        'rodapeValorCaixa
        '
        Me.rodapeValorCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorCaixa.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorCaixa.Name = "rodapeValorCaixa"
        Me.rodapeValorCaixa.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorCaixa.Text = "00000"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(75, 17)
        Me.ToolStripStatusLabel12.Text = "Valor Banco: "
        '
        'rodapeValorBanco
        '
        Me.rodapeValorBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorBanco.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorBanco.Name = "rodapeValorBanco"
        Me.rodapeValorBanco.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorBanco.Text = "00000"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel16.Text = "Valor Pago: "
        '
        'rodapeValorPagoAgora
        '
        Me.rodapeValorPagoAgora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorPagoAgora.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorPagoAgora.Name = "rodapeValorPagoAgora"
        Me.rodapeValorPagoAgora.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorPagoAgora.Text = "00000"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel6.Text = "Vaor a Prazo: "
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
        'tabelaPRODUTOS
        '
        Me.tabelaPRODUTOS.AllowUserToAddRows = False
        Me.tabelaPRODUTOS.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tabelaPRODUTOS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.tabelaPRODUTOS.BackgroundColor = System.Drawing.Color.White
        Me.tabelaPRODUTOS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabelaPRODUTOS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.tabelaPRODUTOS.ColumnHeadersHeight = 25
        Me.tabelaPRODUTOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column1, Me.Column2, Me.Column3})
        Me.tabelaPRODUTOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaPRODUTOS.DoubleBuffered = True
        Me.tabelaPRODUTOS.EnableHeadersVisualStyles = False
        Me.tabelaPRODUTOS.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.tabelaPRODUTOS.HeaderForeColor = System.Drawing.Color.White
        Me.tabelaPRODUTOS.Location = New System.Drawing.Point(0, 0)
        Me.tabelaPRODUTOS.Name = "tabelaPRODUTOS"
        Me.tabelaPRODUTOS.ReadOnly = True
        Me.tabelaPRODUTOS.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOS.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.tabelaPRODUTOS.RowHeadersVisible = False
        Me.tabelaPRODUTOS.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabelaPRODUTOS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.tabelaPRODUTOS.RowTemplate.Height = 30
        Me.tabelaPRODUTOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaPRODUTOS.Size = New System.Drawing.Size(744, 207)
        Me.tabelaPRODUTOS.TabIndex = 5
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "DESCRIÇÃO"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 340
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "PREÇO"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 130
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn5.HeaderText = "ESTOQUE"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'Column1
        '
        Me.Column1.HeaderText = "PrecoUnitario"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Quantidade"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "EhServico"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'StatusStrip6
        '
        Me.StatusStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel22, Me.rodapeNifCliente, Me.ToolStripStatusLabel29, Me.rodapeTelefoneCliente, Me.ToolStripStatusLabel31, Me.rodapeCodigoPais, Me.ToolStripStatusLabel33, Me.ToolStripStatusLabel34, Me.ToolStripStatusLabel24, Me.rodapeTemRetencao, Me.ToolStripStatusLabel32, Me.rodapeCodigoVendaAberta})
        Me.StatusStrip6.Location = New System.Drawing.Point(0, 207)
        Me.StatusStrip6.Name = "StatusStrip6"
        Me.StatusStrip6.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip6.TabIndex = 12
        Me.StatusStrip6.Text = "StatusStrip6"
        Me.StatusStrip6.Visible = False
        '
        'ToolStripStatusLabel22
        '
        Me.ToolStripStatusLabel22.Name = "ToolStripStatusLabel22"
        Me.ToolStripStatusLabel22.Size = New System.Drawing.Size(48, 17)
        Me.ToolStripStatusLabel22.Text = "NIF Cli: "
        '
        'rodapeNifCliente
        '
        Me.rodapeNifCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNifCliente.ForeColor = System.Drawing.Color.Red
        Me.rodapeNifCliente.Name = "rodapeNifCliente"
        Me.rodapeNifCliente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeNifCliente.Text = "00000"
        '
        'ToolStripStatusLabel29
        '
        Me.ToolStripStatusLabel29.Name = "ToolStripStatusLabel29"
        Me.ToolStripStatusLabel29.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel29.Text = "Telefone: "
        '
        'rodapeTelefoneCliente
        '
        Me.rodapeTelefoneCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTelefoneCliente.ForeColor = System.Drawing.Color.Green
        Me.rodapeTelefoneCliente.Name = "rodapeTelefoneCliente"
        Me.rodapeTelefoneCliente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTelefoneCliente.Text = "00000"
        '
        'ToolStripStatusLabel31
        '
        Me.ToolStripStatusLabel31.Name = "ToolStripStatusLabel31"
        Me.ToolStripStatusLabel31.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel31.Text = "País do Cli: "
        '
        'rodapeCodigoPais
        '
        Me.rodapeCodigoPais.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoPais.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoPais.Name = "rodapeCodigoPais"
        Me.rodapeCodigoPais.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoPais.Text = "00000"
        '
        'ToolStripStatusLabel33
        '
        Me.ToolStripStatusLabel33.Name = "ToolStripStatusLabel33"
        Me.ToolStripStatusLabel33.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel33.Text = "Vaor a Prazo: "
        '
        'ToolStripStatusLabel34
        '
        Me.ToolStripStatusLabel34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel34.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabel34.Name = "ToolStripStatusLabel34"
        Me.ToolStripStatusLabel34.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel34.Text = "00000"
        '
        'ToolStripStatusLabel24
        '
        Me.ToolStripStatusLabel24.Name = "ToolStripStatusLabel24"
        Me.ToolStripStatusLabel24.Size = New System.Drawing.Size(126, 17)
        Me.ToolStripStatusLabel24.Text = "Cliente com Retenção:"
        '
        'rodapeTemRetencao
        '
        Me.rodapeTemRetencao.Name = "rodapeTemRetencao"
        Me.rodapeTemRetencao.Size = New System.Drawing.Size(33, 17)
        Me.rodapeTemRetencao.Text = "False"
        '
        'ToolStripStatusLabel32
        '
        Me.ToolStripStatusLabel32.Name = "ToolStripStatusLabel32"
        Me.ToolStripStatusLabel32.Size = New System.Drawing.Size(80, 17)
        Me.ToolStripStatusLabel32.Text = "Venda Aberta:"
        '
        'rodapeCodigoVendaAberta
        '
        Me.rodapeCodigoVendaAberta.Name = "rodapeCodigoVendaAberta"
        Me.rodapeCodigoVendaAberta.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoVendaAberta.Text = "Vazio"
        '
        'StatusStrip5
        '
        Me.StatusStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel18, Me.rodapeCodigoActividadeEconomicaAGT, Me.ToolStripStatusLabel23, Me.rodapeContaReceptora, Me.ToolStripStatusLabel25, Me.ToolStripStatusLabel26, Me.ToolStripStatusLabel27, Me.ToolStripStatusLabel28})
        Me.StatusStrip5.Location = New System.Drawing.Point(0, 207)
        Me.StatusStrip5.Name = "StatusStrip5"
        Me.StatusStrip5.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip5.TabIndex = 11
        Me.StatusStrip5.Text = "StatusStrip5"
        Me.StatusStrip5.Visible = False
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(35, 17)
        Me.ToolStripStatusLabel18.Text = "CAE: "
        '
        'rodapeCodigoActividadeEconomicaAGT
        '
        Me.rodapeCodigoActividadeEconomicaAGT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoActividadeEconomicaAGT.Name = "rodapeCodigoActividadeEconomicaAGT"
        Me.rodapeCodigoActividadeEconomicaAGT.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoActividadeEconomicaAGT.Text = "00000"
        '
        'ToolStripStatusLabel23
        '
        Me.ToolStripStatusLabel23.Name = "ToolStripStatusLabel23"
        Me.ToolStripStatusLabel23.Size = New System.Drawing.Size(101, 17)
        Me.ToolStripStatusLabel23.Text = "Conta Receptora: "
        '
        'rodapeContaReceptora
        '
        Me.rodapeContaReceptora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeContaReceptora.ForeColor = System.Drawing.Color.Green
        Me.rodapeContaReceptora.Name = "rodapeContaReceptora"
        Me.rodapeContaReceptora.Size = New System.Drawing.Size(36, 17)
        Me.rodapeContaReceptora.Text = "Caixa"
        '
        'ToolStripStatusLabel25
        '
        Me.ToolStripStatusLabel25.Name = "ToolStripStatusLabel25"
        Me.ToolStripStatusLabel25.Size = New System.Drawing.Size(107, 17)
        Me.ToolStripStatusLabel25.Text = "Total C/Desc S/IVA:"
        '
        'ToolStripStatusLabel26
        '
        Me.ToolStripStatusLabel26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel26.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel26.Name = "ToolStripStatusLabel26"
        Me.ToolStripStatusLabel26.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel26.Text = "00000"
        '
        'ToolStripStatusLabel27
        '
        Me.ToolStripStatusLabel27.Name = "ToolStripStatusLabel27"
        Me.ToolStripStatusLabel27.Size = New System.Drawing.Size(27, 17)
        Me.ToolStripStatusLabel27.Text = "IVA:"
        '
        'ToolStripStatusLabel28
        '
        Me.ToolStripStatusLabel28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel28.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel28.Name = "ToolStripStatusLabel28"
        Me.ToolStripStatusLabel28.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel28.Text = "00000"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.rodapeTotalSemDesconto, Me.ToolStripStatusLabel8, Me.rodapeDescontoComercial, Me.ToolStripStatusLabel9, Me.rodapeTotalComDescontoSemIva, Me.ToolStripStatusLabel17, Me.rodapeTotalIVA})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 207)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip2.TabIndex = 10
        Me.StatusStrip2.Text = "StatusStrip2"
        Me.StatusStrip2.Visible = False
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel4.Text = "Total s/Desc: "
        '
        'rodapeTotalSemDesconto
        '
        Me.rodapeTotalSemDesconto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalSemDesconto.Name = "rodapeTotalSemDesconto"
        Me.rodapeTotalSemDesconto.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTotalSemDesconto.Text = "00000"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel8.Text = "Desc. Com: "
        '
        'rodapeDescontoComercial
        '
        Me.rodapeDescontoComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeDescontoComercial.ForeColor = System.Drawing.Color.Green
        Me.rodapeDescontoComercial.Name = "rodapeDescontoComercial"
        Me.rodapeDescontoComercial.Size = New System.Drawing.Size(42, 17)
        Me.rodapeDescontoComercial.Text = "00000"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(107, 17)
        Me.ToolStripStatusLabel9.Text = "Total C/Desc S/IVA:"
        '
        'rodapeTotalComDescontoSemIva
        '
        Me.rodapeTotalComDescontoSemIva.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalComDescontoSemIva.ForeColor = System.Drawing.Color.Black
        Me.rodapeTotalComDescontoSemIva.Name = "rodapeTotalComDescontoSemIva"
        Me.rodapeTotalComDescontoSemIva.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTotalComDescontoSemIva.Text = "00000"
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
        'StatusStrip4
        '
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel11, Me.rodapeTotalComDescontoComIVA, Me.ToolStripStatusLabel10, Me.rodapeRetencao, Me.ToolStripStatusLabel13, Me.rodapeRetencaoExtra, Me.ToolStripStatusLabel7, Me.rodapeDescontoFinanceiro, Me.ToolStripStatusLabel15, Me.rodapeValorFinalmente})
        Me.StatusStrip4.Location = New System.Drawing.Point(0, 207)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip4.TabIndex = 9
        Me.StatusStrip4.Text = "StatusStrip4"
        Me.StatusStrip4.Visible = False
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(112, 17)
        Me.ToolStripStatusLabel11.Text = "Total C/Desc C/IVA: "
        '
        'rodapeTotalComDescontoComIVA
        '
        Me.rodapeTotalComDescontoComIVA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalComDescontoComIVA.Name = "rodapeTotalComDescontoComIVA"
        Me.rodapeTotalComDescontoComIVA.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTotalComDescontoComIVA.Text = "00000"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel10.Text = "Retenção:"
        '
        'rodapeRetencao
        '
        Me.rodapeRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeRetencao.ForeColor = System.Drawing.Color.Red
        Me.rodapeRetencao.Name = "rodapeRetencao"
        Me.rodapeRetencao.Size = New System.Drawing.Size(42, 17)
        Me.rodapeRetencao.Text = "00000"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(91, 17)
        Me.ToolStripStatusLabel13.Text = "Retenção Extra: "
        '
        'rodapeRetencaoExtra
        '
        Me.rodapeRetencaoExtra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeRetencaoExtra.ForeColor = System.Drawing.Color.Black
        Me.rodapeRetencaoExtra.Name = "rodapeRetencaoExtra"
        Me.rodapeRetencaoExtra.Size = New System.Drawing.Size(42, 17)
        Me.rodapeRetencaoExtra.Text = "00000"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(54, 17)
        Me.ToolStripStatusLabel7.Text = "Desc Fin:"
        '
        'rodapeDescontoFinanceiro
        '
        Me.rodapeDescontoFinanceiro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeDescontoFinanceiro.ForeColor = System.Drawing.Color.Green
        Me.rodapeDescontoFinanceiro.Name = "rodapeDescontoFinanceiro"
        Me.rodapeDescontoFinanceiro.Size = New System.Drawing.Size(42, 17)
        Me.rodapeDescontoFinanceiro.Text = "00000"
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
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.rodapeCodigoTipoDocumento, Me.ToolStripStatusLabel19, Me.rodapeCodigoMoeda, Me.ToolStripStatusLabel21, Me.rodapeTaxaMoeda, Me.ToolStripStatusLabel14, Me.rodapeValorAdiantado, Me.ToolStripStatusLabel20, Me.rodapeCodigoSerie})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 207)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel2.Text = "Tipo Doc: "
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoTipoDocumento.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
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
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(81, 17)
        Me.ToolStripStatusLabel14.Text = "V. Adiantado: "
        '
        'rodapeValorAdiantado
        '
        Me.rodapeValorAdiantado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorAdiantado.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorAdiantado.Name = "rodapeValorAdiantado"
        Me.rodapeValorAdiantado.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorAdiantado.Text = "00000"
        '
        'ToolStripStatusLabel20
        '
        Me.ToolStripStatusLabel20.Name = "ToolStripStatusLabel20"
        Me.ToolStripStatusLabel20.Size = New System.Drawing.Size(38, 17)
        Me.ToolStripStatusLabel20.Text = "Série: "
        '
        'rodapeCodigoSerie
        '
        Me.rodapeCodigoSerie.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoSerie.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoSerie.Name = "rodapeCodigoSerie"
        Me.rodapeCodigoSerie.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoSerie.Text = "00000"
        '
        'contentorSalaProdutoPesquisa
        '
        Me.contentorSalaProdutoPesquisa.Controls.Add(Me.Panel5)
        Me.contentorSalaProdutoPesquisa.Controls.Add(Me.Panel4)
        Me.contentorSalaProdutoPesquisa.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorSalaProdutoPesquisa.Location = New System.Drawing.Point(0, 235)
        Me.contentorSalaProdutoPesquisa.Name = "contentorSalaProdutoPesquisa"
        Me.contentorSalaProdutoPesquisa.Size = New System.Drawing.Size(744, 36)
        Me.contentorSalaProdutoPesquisa.TabIndex = 3
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.textoNomeProdutoPesquisa)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(693, 36)
        Me.Panel5.TabIndex = 1
        '
        'textoNomeProdutoPesquisa
        '
        Me.textoNomeProdutoPesquisa.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textoNomeProdutoPesquisa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoNomeProdutoPesquisa.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeProdutoPesquisa.ForeColor = System.Drawing.Color.White
        Me.textoNomeProdutoPesquisa.Location = New System.Drawing.Point(0, 0)
        Me.textoNomeProdutoPesquisa.Multiline = True
        Me.textoNomeProdutoPesquisa.Name = "textoNomeProdutoPesquisa"
        Me.textoNomeProdutoPesquisa.Size = New System.Drawing.Size(693, 36)
        Me.textoNomeProdutoPesquisa.TabIndex = 0
        Me.textoNomeProdutoPesquisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(693, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(51, 36)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 36)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'contentorSalaProdutoTopo
        '
        Me.contentorSalaProdutoTopo.Controls.Add(Me.Label1)
        Me.contentorSalaProdutoTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorSalaProdutoTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaProdutoTopo.Name = "contentorSalaProdutoTopo"
        Me.contentorSalaProdutoTopo.Size = New System.Drawing.Size(744, 28)
        Me.contentorSalaProdutoTopo.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(744, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PRODUTOS EM STOCK"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorRodape
        '
        Me.contentorRodape.Controls.Add(Me.Button3)
        Me.contentorRodape.Controls.Add(Me.Button2)
        Me.contentorRodape.Controls.Add(Me.Button1)
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 564)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(1470, 207)
        Me.contentorRodape.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(329, 70)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(280, 86)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "Listar Produtos do Servidor"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(263, 31)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "Listar Clientes"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(318, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(313, 44)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "CriarJson do Item"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'contentorTopo
        '
        Me.contentorTopo.Controls.Add(Me.Panel3)
        Me.contentorTopo.Controls.Add(Me.Panel2)
        Me.contentorTopo.Controls.Add(Me.Panel1)
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(1470, 293)
        Me.contentorTopo.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.legendaNomeCliente2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(568, 293)
        Me.Panel3.TabIndex = 35
        '
        'legendaNomeCliente2
        '
        Me.legendaNomeCliente2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaNomeCliente2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeCliente2.Location = New System.Drawing.Point(0, 0)
        Me.legendaNomeCliente2.Name = "legendaNomeCliente2"
        Me.legendaNomeCliente2.Size = New System.Drawing.Size(568, 293)
        Me.legendaNomeCliente2.TabIndex = 34
        Me.legendaNomeCliente2.TabStop = True
        Me.legendaNomeCliente2.Text = "Nome do Cliente"
        Me.legendaNomeCliente2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.legendaTelefone)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.comboClientes)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.LEGENDAsERIE)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.legendaNomeTipoDocumento)
        Me.Panel2.Controls.Add(Me.legendaValorAdiantado)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.legendaNumeroItens)
        Me.Panel2.Controls.Add(Me.textoDescontoFinanceiro)
        Me.Panel2.Controls.Add(Me.textoDataEnvio)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.comboFormaPagamento)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(568, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(499, 293)
        Me.Panel2.TabIndex = 34
        '
        'legendaTelefone
        '
        Me.legendaTelefone.BackColor = System.Drawing.Color.White
        Me.legendaTelefone.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTelefone.Location = New System.Drawing.Point(349, 34)
        Me.legendaTelefone.Name = "legendaTelefone"
        Me.legendaTelefone.Size = New System.Drawing.Size(133, 38)
        Me.legendaTelefone.TabIndex = 37
        Me.legendaTelefone.Text = "Vazio"
        Me.legendaTelefone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(158, 28)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Cliente:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboClientes
        '
        Me.comboClientes.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboClientes.FormattingEnabled = True
        Me.comboClientes.Location = New System.Drawing.Point(170, 224)
        Me.comboClientes.Name = "comboClientes"
        Me.comboClientes.Size = New System.Drawing.Size(312, 28)
        Me.comboClientes.TabIndex = 35
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(158, 26)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "SÉRIE:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LEGENDAsERIE
        '
        Me.LEGENDAsERIE.BackColor = System.Drawing.Color.White
        Me.LEGENDAsERIE.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEGENDAsERIE.Location = New System.Drawing.Point(170, 16)
        Me.LEGENDAsERIE.Name = "LEGENDAsERIE"
        Me.LEGENDAsERIE.Size = New System.Drawing.Size(173, 26)
        Me.LEGENDAsERIE.TabIndex = 34
        Me.LEGENDAsERIE.Text = "Vazio"
        Me.LEGENDAsERIE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 26)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "TIPO/DOCUMENTO:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaNomeTipoDocumento
        '
        Me.legendaNomeTipoDocumento.BackColor = System.Drawing.Color.White
        Me.legendaNomeTipoDocumento.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeTipoDocumento.Location = New System.Drawing.Point(170, 46)
        Me.legendaNomeTipoDocumento.Name = "legendaNomeTipoDocumento"
        Me.legendaNomeTipoDocumento.Size = New System.Drawing.Size(173, 26)
        Me.legendaNomeTipoDocumento.TabIndex = 3
        Me.legendaNomeTipoDocumento.Text = "Vazio"
        Me.legendaNomeTipoDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaValorAdiantado
        '
        Me.legendaValorAdiantado.BackColor = System.Drawing.Color.White
        Me.legendaValorAdiantado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValorAdiantado.Location = New System.Drawing.Point(170, 134)
        Me.legendaValorAdiantado.Name = "legendaValorAdiantado"
        Me.legendaValorAdiantado.Size = New System.Drawing.Size(173, 23)
        Me.legendaValorAdiantado.TabIndex = 32
        Me.legendaValorAdiantado.Text = "00,00"
        Me.legendaValorAdiantado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 26)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Nº DE IENS:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(158, 23)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "VALOR ADIANTADO:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaNumeroItens
        '
        Me.legendaNumeroItens.BackColor = System.Drawing.Color.White
        Me.legendaNumeroItens.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNumeroItens.Location = New System.Drawing.Point(170, 75)
        Me.legendaNumeroItens.Name = "legendaNumeroItens"
        Me.legendaNumeroItens.Size = New System.Drawing.Size(173, 26)
        Me.legendaNumeroItens.TabIndex = 5
        Me.legendaNumeroItens.Text = "0"
        Me.legendaNumeroItens.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoDescontoFinanceiro
        '
        Me.textoDescontoFinanceiro.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDescontoFinanceiro.Location = New System.Drawing.Point(170, 161)
        Me.textoDescontoFinanceiro.Name = "textoDescontoFinanceiro"
        Me.textoDescontoFinanceiro.Size = New System.Drawing.Size(173, 25)
        Me.textoDescontoFinanceiro.TabIndex = 30
        Me.textoDescontoFinanceiro.Text = "0"
        '
        'textoDataEnvio
        '
        Me.textoDataEnvio.CalendarFont = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataEnvio.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataEnvio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoDataEnvio.Location = New System.Drawing.Point(170, 106)
        Me.textoDataEnvio.Name = "textoDataEnvio"
        Me.textoDataEnvio.Size = New System.Drawing.Size(173, 25)
        Me.textoDataEnvio.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(158, 26)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "DESC. FINANCEIRO:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(158, 26)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "DATA DE ENVIO:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 28)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "FORMA/PAGAMENTO"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboFormaPagamento
        '
        Me.comboFormaPagamento.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboFormaPagamento.FormattingEnabled = True
        Me.comboFormaPagamento.Location = New System.Drawing.Point(170, 190)
        Me.comboFormaPagamento.Name = "comboFormaPagamento"
        Me.comboFormaPagamento.Size = New System.Drawing.Size(173, 28)
        Me.comboFormaPagamento.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.botaoPausarVenda)
        Me.Panel1.Controls.Add(Me.botaoCancelar)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.textoValorEntregue)
        Me.Panel1.Controls.Add(Me.legendaTotalPorPagar)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.botaoConcluir)
        Me.Panel1.Controls.Add(Me.legendaTotalAteIVA)
        Me.Panel1.Controls.Add(Me.legendaTotalBruto)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.legendaretencaoNaFonte)
        Me.Panel1.Controls.Add(Me.legendaDescontoComercial)
        Me.Panel1.Controls.Add(Me.legendaRetencao)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.legendaIVA)
        Me.Panel1.Controls.Add(Me.legendaDescontoFinanceiro)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(1067, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(403, 293)
        Me.Panel1.TabIndex = 25
        '
        'botaoPausarVenda
        '
        Me.botaoPausarVenda.BackColor = System.Drawing.Color.White
        Me.botaoPausarVenda.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPausarVenda.ForeColor = System.Drawing.Color.Black
        Me.botaoPausarVenda.Location = New System.Drawing.Point(10, 217)
        Me.botaoPausarVenda.Name = "botaoPausarVenda"
        Me.botaoPausarVenda.Size = New System.Drawing.Size(125, 44)
        Me.botaoPausarVenda.TabIndex = 30
        Me.botaoPausarVenda.Text = "Pausar"
        Me.botaoPausarVenda.UseVisualStyleBackColor = False
        '
        'botaoCancelar
        '
        Me.botaoCancelar.BackColor = System.Drawing.Color.White
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.Red
        Me.botaoCancelar.Location = New System.Drawing.Point(141, 217)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(115, 44)
        Me.botaoCancelar.TabIndex = 29
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(197, 26)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "TOTAL ENTREGUE:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoValorEntregue
        '
        Me.textoValorEntregue.BackColor = System.Drawing.SystemColors.Info
        Me.textoValorEntregue.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoValorEntregue.Location = New System.Drawing.Point(209, 185)
        Me.textoValorEntregue.Name = "textoValorEntregue"
        Me.textoValorEntregue.Size = New System.Drawing.Size(186, 26)
        Me.textoValorEntregue.TabIndex = 27
        Me.textoValorEntregue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'legendaTotalPorPagar
        '
        Me.legendaTotalPorPagar.BackColor = System.Drawing.Color.White
        Me.legendaTotalPorPagar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalPorPagar.Location = New System.Drawing.Point(209, 159)
        Me.legendaTotalPorPagar.Name = "legendaTotalPorPagar"
        Me.legendaTotalPorPagar.Size = New System.Drawing.Size(186, 23)
        Me.legendaTotalPorPagar.TabIndex = 26
        Me.legendaTotalPorPagar.Text = "00,00"
        Me.legendaTotalPorPagar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(197, 23)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "TOTAL À PAGAR:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(197, 23)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "SUB TOTAL:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'botaoConcluir
        '
        Me.botaoConcluir.BackColor = System.Drawing.Color.White
        Me.botaoConcluir.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConcluir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.botaoConcluir.Location = New System.Drawing.Point(263, 217)
        Me.botaoConcluir.Name = "botaoConcluir"
        Me.botaoConcluir.Size = New System.Drawing.Size(132, 44)
        Me.botaoConcluir.TabIndex = 12
        Me.botaoConcluir.Text = "CONCLUIR"
        Me.botaoConcluir.UseVisualStyleBackColor = False
        '
        'legendaTotalAteIVA
        '
        Me.legendaTotalAteIVA.BackColor = System.Drawing.Color.White
        Me.legendaTotalAteIVA.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalAteIVA.Location = New System.Drawing.Point(209, 84)
        Me.legendaTotalAteIVA.Name = "legendaTotalAteIVA"
        Me.legendaTotalAteIVA.Size = New System.Drawing.Size(186, 23)
        Me.legendaTotalAteIVA.TabIndex = 24
        Me.legendaTotalAteIVA.Text = "00,00"
        Me.legendaTotalAteIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaTotalBruto
        '
        Me.legendaTotalBruto.BackColor = System.Drawing.Color.White
        Me.legendaTotalBruto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalBruto.Location = New System.Drawing.Point(209, 9)
        Me.legendaTotalBruto.Name = "legendaTotalBruto"
        Me.legendaTotalBruto.Size = New System.Drawing.Size(186, 23)
        Me.legendaTotalBruto.TabIndex = 11
        Me.legendaTotalBruto.Text = "00,00"
        Me.legendaTotalBruto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(197, 23)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "TOTAL LÍQUIDO:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(197, 23)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "DESCONTO COMERCIAL:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaretencaoNaFonte
        '
        Me.legendaretencaoNaFonte.BackColor = System.Drawing.Color.White
        Me.legendaretencaoNaFonte.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaretencaoNaFonte.Location = New System.Drawing.Point(209, 134)
        Me.legendaretencaoNaFonte.Name = "legendaretencaoNaFonte"
        Me.legendaretencaoNaFonte.Size = New System.Drawing.Size(186, 23)
        Me.legendaretencaoNaFonte.TabIndex = 22
        Me.legendaretencaoNaFonte.Text = "00,00"
        Me.legendaretencaoNaFonte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaDescontoComercial
        '
        Me.legendaDescontoComercial.BackColor = System.Drawing.Color.White
        Me.legendaDescontoComercial.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaDescontoComercial.Location = New System.Drawing.Point(209, 34)
        Me.legendaDescontoComercial.Name = "legendaDescontoComercial"
        Me.legendaDescontoComercial.Size = New System.Drawing.Size(186, 23)
        Me.legendaDescontoComercial.TabIndex = 16
        Me.legendaDescontoComercial.Text = "00,00"
        Me.legendaDescontoComercial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaRetencao
        '
        Me.legendaRetencao.BackColor = System.Drawing.Color.White
        Me.legendaRetencao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaRetencao.Location = New System.Drawing.Point(6, 134)
        Me.legendaRetencao.Name = "legendaRetencao"
        Me.legendaRetencao.Size = New System.Drawing.Size(197, 23)
        Me.legendaRetencao.TabIndex = 21
        Me.legendaRetencao.Text = "RETENÇÃO NA FONTE:"
        Me.legendaRetencao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(197, 23)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "DESCONTO FINANCEIRO:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaIVA
        '
        Me.legendaIVA.BackColor = System.Drawing.Color.White
        Me.legendaIVA.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaIVA.Location = New System.Drawing.Point(209, 59)
        Me.legendaIVA.Name = "legendaIVA"
        Me.legendaIVA.Size = New System.Drawing.Size(186, 23)
        Me.legendaIVA.TabIndex = 20
        Me.legendaIVA.Text = "00,00"
        Me.legendaIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaDescontoFinanceiro
        '
        Me.legendaDescontoFinanceiro.BackColor = System.Drawing.Color.White
        Me.legendaDescontoFinanceiro.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaDescontoFinanceiro.Location = New System.Drawing.Point(209, 109)
        Me.legendaDescontoFinanceiro.Name = "legendaDescontoFinanceiro"
        Me.legendaDescontoFinanceiro.Size = New System.Drawing.Size(186, 23)
        Me.legendaDescontoFinanceiro.TabIndex = 18
        Me.legendaDescontoFinanceiro.Text = "00,00"
        Me.legendaDescontoFinanceiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(197, 23)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "IVA:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rodapeIdForma
        '
        Me.rodapeIdForma.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeIdForma.ForeColor = System.Drawing.Color.Red
        Me.rodapeIdForma.Name = "rodapeIdForma"
        Me.rodapeIdForma.Size = New System.Drawing.Size(36, 17)
        Me.rodapeIdForma.Text = "Vazio"
        '
        'ToolStripStatusLabel40
        '
        Me.ToolStripStatusLabel40.Name = "ToolStripStatusLabel40"
        Me.ToolStripStatusLabel40.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel40.Text = "Id Forma: "
        '
        'SalesScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1470, 771)
        Me.Controls.Add(Me.contentorCasa)
        Me.Name = "FrmTelaDeVENDA27"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmTelaDeVENDA27"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.contentorCasa.ResumeLayout(False)
        Me.contentorSala.ResumeLayout(False)
        Me.contentorSalaCesto.ResumeLayout(False)
        Me.contentorSalaSestoMesmo.ResumeLayout(False)
        Me.tabelaCEXTO.ResumeLayout(False)
        Me.tabelaCEXTO.PerformLayout()
        Me.StatusStrip7.ResumeLayout(False)
        Me.StatusStrip7.PerformLayout()
        CType(Me.tabelaPRODUTOSDOCEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contentorSalaSestoRodape.ResumeLayout(False)
        Me.contentorSalaSestoTopo.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contentorSalaProduto.ResumeLayout(False)
        Me.contentorSalaProdutoTabela.ResumeLayout(False)
        Me.contentorSalaProdutoTabela.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        CType(Me.tabelaPRODUTOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip6.ResumeLayout(False)
        Me.StatusStrip6.PerformLayout()
        Me.StatusStrip5.ResumeLayout(False)
        Me.StatusStrip5.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.contentorSalaProdutoPesquisa.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contentorSalaProdutoTopo.ResumeLayout(False)
        Me.contentorRodape.ResumeLayout(False)
        Me.contentorTopo.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
