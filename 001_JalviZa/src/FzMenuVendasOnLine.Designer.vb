<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzMenuVendasOnLine
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FzMenuVendasOnLine))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoFormaPagamento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoProduto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoModulo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEhServico = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorCaixa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabelaVendas = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.botaoLimparFiltro = New System.Windows.Forms.Button()
        Me.botaoPesquisar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textodata1 = New System.Windows.Forms.DateTimePicker()
        Me.textoNomeOuNif = New System.Windows.Forms.TextBox()
        Me.textoData2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.botaoRelatorio = New System.Windows.Forms.Button()
        Me.botaoBuscarJsonVenda = New System.Windows.Forms.LinkLabel()
        Me.botaoSegundaVia = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.botaorecarregar = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoNotaDeCredito2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoAnularDocumento2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoGiaDeRemessa2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoCartaDegarantia2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoNovorecibo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoNovaFactura2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoNovaFacturaRecibo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImagensESTADOAGT = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.tabelaVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.StatusStrip1)
        Me.Panel1.Controls.Add(Me.tabelaVendas)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1384, 746)
        Me.Panel1.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoFormaPagamento, Me.ToolStripStatusLabel2, Me.rodapeCodigoProduto, Me.ToolStripStatusLabel4, Me.rodapeCodigoModulo, Me.ToolStripStatusLabel3, Me.rodapeCodigoTipoDocumento, Me.ToolStripStatusLabel6, Me.rodapeEhServico, Me.ToolStripStatusLabel5, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel7, Me.rodapeValorCaixa, Me.ToolStripStatusLabel9, Me.rodapeTipoItem})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 642)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1384, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel1.Text = "Data Inicio: "
        '
        'rodapeCodigoFormaPagamento
        '
        Me.rodapeCodigoFormaPagamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoFormaPagamento.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoFormaPagamento.Name = "rodapeCodigoFormaPagamento"
        Me.rodapeCodigoFormaPagamento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoFormaPagamento.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel2.Text = "Data Fim: "
        '
        'rodapeCodigoProduto
        '
        Me.rodapeCodigoProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoProduto.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoProduto.Name = "rodapeCodigoProduto"
        Me.rodapeCodigoProduto.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoProduto.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(87, 17)
        Me.ToolStripStatusLabel4.Text = "Nome ou NIF:: "
        '
        'rodapeCodigoModulo
        '
        Me.rodapeCodigoModulo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoModulo.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoModulo.Name = "rodapeCodigoModulo"
        Me.rodapeCodigoModulo.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoModulo.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel3.Text = "Nome: "
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoTipoDocumento.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel6.Text = "E serviço: "
        '
        'rodapeEhServico
        '
        Me.rodapeEhServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEhServico.ForeColor = System.Drawing.Color.Blue
        Me.rodapeEhServico.Name = "rodapeEhServico"
        Me.rodapeEhServico.Size = New System.Drawing.Size(36, 17)
        Me.rodapeEhServico.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel5.Text = "Cliente: "
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel7.Text = "Valor Caixa: "
        '
        'rodapeValorCaixa
        '
        Me.rodapeValorCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorCaixa.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorCaixa.Name = "rodapeValorCaixa"
        Me.rodapeValorCaixa.Size = New System.Drawing.Size(36, 17)
        Me.rodapeValorCaixa.Text = "Vazio"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel9.Text = "Tipo de Item:"
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoItem.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Size = New System.Drawing.Size(39, 17)
        Me.rodapeTipoItem.Text = "Todos"
        '
        'tabelaVendas
        '
        Me.tabelaVendas.AllowUserToAddRows = False
        Me.tabelaVendas.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tabelaVendas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.tabelaVendas.BackgroundColor = System.Drawing.Color.White
        Me.tabelaVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabelaVendas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaVendas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.tabelaVendas.ColumnHeadersHeight = 25
        Me.tabelaVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column4, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.tabelaVendas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaVendas.DoubleBuffered = True
        Me.tabelaVendas.EnableHeadersVisualStyles = False
        Me.tabelaVendas.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.tabelaVendas.HeaderForeColor = System.Drawing.Color.White
        Me.tabelaVendas.Location = New System.Drawing.Point(0, 55)
        Me.tabelaVendas.Name = "tabelaVendas"
        Me.tabelaVendas.ReadOnly = True
        Me.tabelaVendas.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaVendas.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.tabelaVendas.RowHeadersVisible = False
        Me.tabelaVendas.RowHeadersWidth = 50
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabelaVendas.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.tabelaVendas.RowTemplate.Height = 26
        Me.tabelaVendas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaVendas.Size = New System.Drawing.Size(1384, 607)
        Me.tabelaVendas.TabIndex = 2
        '
        'Column1
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column1.HeaderText = "Nº"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "ID"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Nº DA VENDA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 160
        '
        'Column5
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column5.HeaderText = "DATA"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'Column4
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column4.HeaderText = "VALOR"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column6
        '
        Me.Column6.HeaderText = "NOME DO CLIENTE"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 450
        '
        'Column7
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column7.HeaderText = "ESTADO"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = "IdTipoDocumento"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column9.HeaderText = "PARCERIA"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.HeaderText = "UTILIZADOR"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 662)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1384, 84)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.botaoLimparFiltro)
        Me.GroupBox1.Controls.Add(Me.botaoPesquisar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.textodata1)
        Me.GroupBox1.Controls.Add(Me.textoNomeOuNif)
        Me.GroupBox1.Controls.Add(Me.textoData2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(861, 84)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opções de pesquisa múltipla"
        '
        'botaoLimparFiltro
        '
        Me.botaoLimparFiltro.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoLimparFiltro.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoLimparFiltro.Image = CType(resources.GetObject("botaoLimparFiltro.Image"), System.Drawing.Image)
        Me.botaoLimparFiltro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.botaoLimparFiltro.Location = New System.Drawing.Point(732, 22)
        Me.botaoLimparFiltro.Name = "botaoLimparFiltro"
        Me.botaoLimparFiltro.Size = New System.Drawing.Size(115, 55)
        Me.botaoLimparFiltro.TabIndex = 9
        Me.botaoLimparFiltro.Text = "Limpar"
        Me.botaoLimparFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoLimparFiltro.UseVisualStyleBackColor = False
        '
        'botaoPesquisar
        '
        Me.botaoPesquisar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoPesquisar.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPesquisar.Image = CType(resources.GetObject("botaoPesquisar.Image"), System.Drawing.Image)
        Me.botaoPesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.botaoPesquisar.Location = New System.Drawing.Point(611, 22)
        Me.botaoPesquisar.Name = "botaoPesquisar"
        Me.botaoPesquisar.Size = New System.Drawing.Size(115, 55)
        Me.botaoPesquisar.TabIndex = 8
        Me.botaoPesquisar.Text = "Buscar"
        Me.botaoPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoPesquisar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Período:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textodata1
        '
        Me.textodata1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textodata1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textodata1.Location = New System.Drawing.Point(6, 48)
        Me.textodata1.Name = "textodata1"
        Me.textodata1.Size = New System.Drawing.Size(137, 26)
        Me.textodata1.TabIndex = 0
        '
        'textoNomeOuNif
        '
        Me.textoNomeOuNif.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeOuNif.Location = New System.Drawing.Point(292, 48)
        Me.textoNomeOuNif.Name = "textoNomeOuNif"
        Me.textoNomeOuNif.Size = New System.Drawing.Size(313, 26)
        Me.textoNomeOuNif.TabIndex = 5
        '
        'textoData2
        '
        Me.textoData2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoData2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoData2.Location = New System.Drawing.Point(149, 48)
        Me.textoData2.Name = "textoData2"
        Me.textoData2.Size = New System.Drawing.Size(137, 26)
        Me.textoData2.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(292, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(313, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Nome ou NIF do Cliente:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.botaoBuscarJsonVenda)
        Me.Panel2.Controls.Add(Me.botaoSegundaVia)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1384, 55)
        Me.Panel2.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.botaoRelatorio)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1241, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(143, 55)
        Me.Panel4.TabIndex = 10
        '
        'botaoRelatorio
        '
        Me.botaoRelatorio.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoRelatorio.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoRelatorio.Image = CType(resources.GetObject("botaoRelatorio.Image"), System.Drawing.Image)
        Me.botaoRelatorio.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoRelatorio.Location = New System.Drawing.Point(8, 7)
        Me.botaoRelatorio.Name = "botaoRelatorio"
        Me.botaoRelatorio.Size = New System.Drawing.Size(123, 41)
        Me.botaoRelatorio.TabIndex = 5
        Me.botaoRelatorio.Text = "Relatório"
        Me.botaoRelatorio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoRelatorio.UseVisualStyleBackColor = False
        Me.botaoRelatorio.Visible = False
        '
        'botaoBuscarJsonVenda
        '
        Me.botaoBuscarJsonVenda.AutoSize = True
        Me.botaoBuscarJsonVenda.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoBuscarJsonVenda.Location = New System.Drawing.Point(607, 16)
        Me.botaoBuscarJsonVenda.Name = "botaoBuscarJsonVenda"
        Me.botaoBuscarJsonVenda.Size = New System.Drawing.Size(161, 22)
        Me.botaoBuscarJsonVenda.TabIndex = 6
        Me.botaoBuscarJsonVenda.TabStop = True
        Me.botaoBuscarJsonVenda.Text = "Buscar Json da Vneda"
        Me.botaoBuscarJsonVenda.Visible = False
        '
        'botaoSegundaVia
        '
        Me.botaoSegundaVia.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoSegundaVia.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoSegundaVia.Image = CType(resources.GetObject("botaoSegundaVia.Image"), System.Drawing.Image)
        Me.botaoSegundaVia.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoSegundaVia.Location = New System.Drawing.Point(10, 7)
        Me.botaoSegundaVia.Name = "botaoSegundaVia"
        Me.botaoSegundaVia.Size = New System.Drawing.Size(168, 41)
        Me.botaoSegundaVia.TabIndex = 4
        Me.botaoSegundaVia.Text = "Pré-Visualizar"
        Me.botaoSegundaVia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoSegundaVia.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaorecarregar, Me.botaoNotaDeCredito2, Me.botaoAnularDocumento2, Me.botaoGiaDeRemessa2, Me.botaoCartaDegarantia2, Me.botaoNovorecibo2, Me.botaoNovaFactura2, Me.botaoNovaFacturaRecibo2, Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(299, 346)
        '
        'botaorecarregar
        '
        Me.botaorecarregar.Image = CType(resources.GetObject("botaorecarregar.Image"), System.Drawing.Image)
        Me.botaorecarregar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaorecarregar.Name = "botaorecarregar"
        Me.botaorecarregar.Size = New System.Drawing.Size(298, 38)
        Me.botaorecarregar.Text = "Recarregar Tabela"
        '
        'botaoNotaDeCredito2
        '
        Me.botaoNotaDeCredito2.Image = CType(resources.GetObject("botaoNotaDeCredito2.Image"), System.Drawing.Image)
        Me.botaoNotaDeCredito2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoNotaDeCredito2.Name = "botaoNotaDeCredito2"
        Me.botaoNotaDeCredito2.Size = New System.Drawing.Size(298, 38)
        Me.botaoNotaDeCredito2.Text = "Emitir Nota de Crédito"
        '
        'botaoAnularDocumento2
        '
        Me.botaoAnularDocumento2.Image = CType(resources.GetObject("botaoAnularDocumento2.Image"), System.Drawing.Image)
        Me.botaoAnularDocumento2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoAnularDocumento2.Name = "botaoAnularDocumento2"
        Me.botaoAnularDocumento2.Size = New System.Drawing.Size(298, 38)
        Me.botaoAnularDocumento2.Text = "Anular Documento"
        '
        'botaoGiaDeRemessa2
        '
        Me.botaoGiaDeRemessa2.Image = CType(resources.GetObject("botaoGiaDeRemessa2.Image"), System.Drawing.Image)
        Me.botaoGiaDeRemessa2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoGiaDeRemessa2.Name = "botaoGiaDeRemessa2"
        Me.botaoGiaDeRemessa2.Size = New System.Drawing.Size(298, 38)
        Me.botaoGiaDeRemessa2.Text = "Emitir Guia de remessa"
        '
        'botaoCartaDegarantia2
        '
        Me.botaoCartaDegarantia2.Image = CType(resources.GetObject("botaoCartaDegarantia2.Image"), System.Drawing.Image)
        Me.botaoCartaDegarantia2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoCartaDegarantia2.Name = "botaoCartaDegarantia2"
        Me.botaoCartaDegarantia2.Size = New System.Drawing.Size(298, 38)
        Me.botaoCartaDegarantia2.Text = "Emitir Carta de Garantia"
        '
        'botaoNovorecibo2
        '
        Me.botaoNovorecibo2.Image = CType(resources.GetObject("botaoNovorecibo2.Image"), System.Drawing.Image)
        Me.botaoNovorecibo2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoNovorecibo2.Name = "botaoNovorecibo2"
        Me.botaoNovorecibo2.Size = New System.Drawing.Size(298, 38)
        Me.botaoNovorecibo2.Text = "Emitir Recibo de Pagamento"
        '
        'botaoNovaFactura2
        '
        Me.botaoNovaFactura2.Image = CType(resources.GetObject("botaoNovaFactura2.Image"), System.Drawing.Image)
        Me.botaoNovaFactura2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoNovaFactura2.Name = "botaoNovaFactura2"
        Me.botaoNovaFactura2.Size = New System.Drawing.Size(298, 38)
        Me.botaoNovaFactura2.Text = "Emitir Nova factura"
        '
        'botaoNovaFacturaRecibo2
        '
        Me.botaoNovaFacturaRecibo2.Image = CType(resources.GetObject("botaoNovaFacturaRecibo2.Image"), System.Drawing.Image)
        Me.botaoNovaFacturaRecibo2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoNovaFacturaRecibo2.Name = "botaoNovaFacturaRecibo2"
        Me.botaoNovaFacturaRecibo2.Size = New System.Drawing.Size(298, 38)
        Me.botaoNovaFacturaRecibo2.Text = "Nova Factura Recibo"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(298, 38)
        Me.ToolStripMenuItem1.Text = "Emitir Segunda Via"
        '
        'ImagensESTADOAGT
        '
        Me.ImagensESTADOAGT.ImageStream = CType(resources.GetObject("ImagensESTADOAGT.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImagensESTADOAGT.TransparentColor = System.Drawing.Color.Transparent
        Me.ImagensESTADOAGT.Images.SetKeyName(0, "PendenteA32.png")
        Me.ImagensESTADOAGT.Images.SetKeyName(1, "BomB32.png")
        Me.ImagensESTADOAGT.Images.SetKeyName(2, "DeleteA32.png")
        Me.ImagensESTADOAGT.Images.SetKeyName(3, "CancelarB32.png")
        Me.ImagensESTADOAGT.Images.SetKeyName(4, "NovidadesB32.png")
        Me.ImagensESTADOAGT.Images.SetKeyName(5, "AjudaF32.png")
        '
        'FzMenuVendasOnLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FzMenuVendasOnLine"
        Me.Size = New System.Drawing.Size(1384, 746)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.tabelaVendas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoFormaPagamento As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoProduto As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoModulo As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoTipoDocumento As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents rodapeEhServico As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents rodapeValorCaixa As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents tabelaVendas As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents botaoLimparFiltro As Button
    Friend WithEvents botaoPesquisar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents textodata1 As DateTimePicker
    Friend WithEvents textoNomeOuNif As TextBox
    Friend WithEvents textoData2 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents botaoRelatorio As Button
    Friend WithEvents botaoBuscarJsonVenda As LinkLabel
    Friend WithEvents botaoSegundaVia As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents botaorecarregar As ToolStripMenuItem
    Friend WithEvents botaoNotaDeCredito2 As ToolStripMenuItem
    Friend WithEvents botaoAnularDocumento2 As ToolStripMenuItem
    Friend WithEvents botaoGiaDeRemessa2 As ToolStripMenuItem
    Friend WithEvents botaoCartaDegarantia2 As ToolStripMenuItem
    Friend WithEvents botaoNovorecibo2 As ToolStripMenuItem
    Friend WithEvents botaoNovaFactura2 As ToolStripMenuItem
    Friend WithEvents botaoNovaFacturaRecibo2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ImagensESTADOAGT As ImageList
    Public WithEvents rodapeTipoItem As ToolStripStatusLabel
End Class
