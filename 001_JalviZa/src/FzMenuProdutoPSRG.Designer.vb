<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzMenuProdutoPSRG
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FzMenuProdutoPSRG))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tabelaPRODUTOS = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RecarregarTabelaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorrigirStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexaoPrincipal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminhoDaLogo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.botaoPesquisar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.comboCategoria = New System.Windows.Forms.ComboBox()
        Me.textoNomeOuNif = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.botaoDesactivar = New System.Windows.Forms.Button()
        Me.botaoRelatorioProduto = New System.Windows.Forms.Button()
        Me.notaoExcluir = New System.Windows.Forms.Button()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoNovoProduto = New System.Windows.Forms.Button()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.tabelaPRODUTOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabelaPRODUTOS)
        Me.Panel1.Controls.Add(Me.StatusStrip1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1592, 769)
        Me.Panel1.TabIndex = 4
        '
        'tabelaPRODUTOS
        '
        Me.tabelaPRODUTOS.AllowUserToAddRows = False
        Me.tabelaPRODUTOS.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tabelaPRODUTOS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tabelaPRODUTOS.BackgroundColor = System.Drawing.Color.White
        Me.tabelaPRODUTOS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabelaPRODUTOS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.tabelaPRODUTOS.ColumnHeadersHeight = 25
        Me.tabelaPRODUTOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column6, Me.Column5, Me.Column7, Me.Column10, Me.Column4, Me.Column11})
        Me.tabelaPRODUTOS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.tabelaPRODUTOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaPRODUTOS.DoubleBuffered = True
        Me.tabelaPRODUTOS.EnableHeadersVisualStyles = False
        Me.tabelaPRODUTOS.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.tabelaPRODUTOS.HeaderForeColor = System.Drawing.Color.White
        Me.tabelaPRODUTOS.Location = New System.Drawing.Point(0, 55)
        Me.tabelaPRODUTOS.Name = "tabelaPRODUTOS"
        Me.tabelaPRODUTOS.ReadOnly = True
        Me.tabelaPRODUTOS.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOS.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.tabelaPRODUTOS.RowHeadersVisible = False
        Me.tabelaPRODUTOS.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabelaPRODUTOS.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.tabelaPRODUTOS.RowTemplate.Height = 26
        Me.tabelaPRODUTOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaPRODUTOS.Size = New System.Drawing.Size(1592, 612)
        Me.tabelaPRODUTOS.TabIndex = 10
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecarregarTabelaToolStripMenuItem, Me.CorrigirStockToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(206, 56)
        '
        'RecarregarTabelaToolStripMenuItem
        '
        Me.RecarregarTabelaToolStripMenuItem.Name = "RecarregarTabelaToolStripMenuItem"
        Me.RecarregarTabelaToolStripMenuItem.Size = New System.Drawing.Size(205, 26)
        Me.RecarregarTabelaToolStripMenuItem.Text = "Recarregar tabela"
        '
        'CorrigirStockToolStripMenuItem
        '
        Me.CorrigirStockToolStripMenuItem.Name = "CorrigirStockToolStripMenuItem"
        Me.CorrigirStockToolStripMenuItem.Size = New System.Drawing.Size(205, 26)
        Me.CorrigirStockToolStripMenuItem.Text = "Corrigir stock"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel12, Me.rodapeConexaoPrincipal, Me.ToolStripStatusLabel1, Me.rodapeCaminhoDaLogo, Me.ToolStripStatusLabel2, Me.rodapeUsername})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 645)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1592, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(79, 17)
        Me.ToolStripStatusLabel5.Text = "Tipo de Item: "
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(109, 17)
        Me.ToolStripStatusLabel12.Text = "Conexão Principal: "
        '
        'rodapeConexaoPrincipal
        '
        Me.rodapeConexaoPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeConexaoPrincipal.ForeColor = System.Drawing.Color.Red
        Me.rodapeConexaoPrincipal.Name = "rodapeConexaoPrincipal"
        Me.rodapeConexaoPrincipal.Size = New System.Drawing.Size(36, 17)
        Me.rodapeConexaoPrincipal.Text = "Vazio"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel1.Text = "Logo:"
        '
        'rodapeCaminhoDaLogo
        '
        Me.rodapeCaminhoDaLogo.Name = "rodapeCaminhoDaLogo"
        Me.rodapeCaminhoDaLogo.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCaminhoDaLogo.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel2.Text = "Username:"
        '
        'rodapeUsername
        '
        Me.rodapeUsername.Name = "rodapeUsername"
        Me.rodapeUsername.Size = New System.Drawing.Size(34, 17)
        Me.rodapeUsername.Text = "Vazio"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 667)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1592, 102)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.botaoPesquisar)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.comboCategoria)
        Me.GroupBox1.Controls.Add(Me.textoNomeOuNif)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(797, 102)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opções de pesquisa múltipla"
        '
        'botaoPesquisar
        '
        Me.botaoPesquisar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoPesquisar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPesquisar.Image = CType(resources.GetObject("botaoPesquisar.Image"), System.Drawing.Image)
        Me.botaoPesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.botaoPesquisar.Location = New System.Drawing.Point(662, 50)
        Me.botaoPesquisar.Name = "botaoPesquisar"
        Me.botaoPesquisar.Size = New System.Drawing.Size(114, 29)
        Me.botaoPesquisar.TabIndex = 8
        Me.botaoPesquisar.Text = "Buscar"
        Me.botaoPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoPesquisar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(269, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(387, 26)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Categoria:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboCategoria
        '
        Me.comboCategoria.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCategoria.FormattingEnabled = True
        Me.comboCategoria.Location = New System.Drawing.Point(269, 51)
        Me.comboCategoria.Name = "comboCategoria"
        Me.comboCategoria.Size = New System.Drawing.Size(387, 28)
        Me.comboCategoria.TabIndex = 6
        '
        'textoNomeOuNif
        '
        Me.textoNomeOuNif.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeOuNif.Location = New System.Drawing.Point(6, 50)
        Me.textoNomeOuNif.Name = "textoNomeOuNif"
        Me.textoNomeOuNif.Size = New System.Drawing.Size(248, 26)
        Me.textoNomeOuNif.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Designação Serviço"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.botaoDesactivar)
        Me.Panel2.Controls.Add(Me.botaoRelatorioProduto)
        Me.Panel2.Controls.Add(Me.notaoExcluir)
        Me.Panel2.Controls.Add(Me.botaoEditar)
        Me.Panel2.Controls.Add(Me.botaoNovoProduto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1592, 55)
        Me.Panel2.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(675, 23)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(46, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Exportar"
        '
        'botaoDesactivar
        '
        Me.botaoDesactivar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoDesactivar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoDesactivar.Image = CType(resources.GetObject("botaoDesactivar.Image"), System.Drawing.Image)
        Me.botaoDesactivar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoDesactivar.Location = New System.Drawing.Point(345, 7)
        Me.botaoDesactivar.Name = "botaoDesactivar"
        Me.botaoDesactivar.Size = New System.Drawing.Size(144, 41)
        Me.botaoDesactivar.TabIndex = 4
        Me.botaoDesactivar.Text = "Desactivar"
        Me.botaoDesactivar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoDesactivar.UseVisualStyleBackColor = False
        '
        'botaoRelatorioProduto
        '
        Me.botaoRelatorioProduto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoRelatorioProduto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoRelatorioProduto.Image = CType(resources.GetObject("botaoRelatorioProduto.Image"), System.Drawing.Image)
        Me.botaoRelatorioProduto.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoRelatorioProduto.Location = New System.Drawing.Point(497, 7)
        Me.botaoRelatorioProduto.Name = "botaoRelatorioProduto"
        Me.botaoRelatorioProduto.Size = New System.Drawing.Size(131, 41)
        Me.botaoRelatorioProduto.TabIndex = 3
        Me.botaoRelatorioProduto.Text = "Listagem"
        Me.botaoRelatorioProduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoRelatorioProduto.UseVisualStyleBackColor = False
        '
        'notaoExcluir
        '
        Me.notaoExcluir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.notaoExcluir.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notaoExcluir.Image = CType(resources.GetObject("notaoExcluir.Image"), System.Drawing.Image)
        Me.notaoExcluir.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.notaoExcluir.Location = New System.Drawing.Point(226, 8)
        Me.notaoExcluir.Name = "notaoExcluir"
        Me.notaoExcluir.Size = New System.Drawing.Size(110, 41)
        Me.notaoExcluir.TabIndex = 2
        Me.notaoExcluir.Text = "Excluir"
        Me.notaoExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.notaoExcluir.UseVisualStyleBackColor = False
        '
        'botaoEditar
        '
        Me.botaoEditar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoEditar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditar.Image = CType(resources.GetObject("botaoEditar.Image"), System.Drawing.Image)
        Me.botaoEditar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoEditar.Location = New System.Drawing.Point(112, 7)
        Me.botaoEditar.Name = "botaoEditar"
        Me.botaoEditar.Size = New System.Drawing.Size(105, 41)
        Me.botaoEditar.TabIndex = 1
        Me.botaoEditar.Text = "Editar"
        Me.botaoEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoEditar.UseVisualStyleBackColor = False
        '
        'botaoNovoProduto
        '
        Me.botaoNovoProduto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoNovoProduto.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoNovoProduto.Image = CType(resources.GetObject("botaoNovoProduto.Image"), System.Drawing.Image)
        Me.botaoNovoProduto.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoNovoProduto.Location = New System.Drawing.Point(4, 7)
        Me.botaoNovoProduto.Name = "botaoNovoProduto"
        Me.botaoNovoProduto.Size = New System.Drawing.Size(100, 41)
        Me.botaoNovoProduto.TabIndex = 0
        Me.botaoNovoProduto.Text = "Novo"
        Me.botaoNovoProduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoNovoProduto.UseVisualStyleBackColor = False
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "Nº"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 40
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
        Me.Column3.HeaderText = "DESCRIÇÃO"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 450
        '
        'Column6
        '
        Me.Column6.HeaderText = "CATEGORIA"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 200
        '
        'Column5
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "PREÇO DE VENDA"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 130
        '
        'Column7
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column7.HeaderText = "DESCONTO"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 90
        '
        'Column10
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column10.HeaderText = "IVA"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 60
        '
        'Column4
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column4.HeaderText = "PREÇO LÍQUIDO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 130
        '
        'Column11
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column11.HeaderText = "VRT"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 80
        '
        'FzMenuProdutoPSRG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FzMenuProdutoPSRG"
        Me.Size = New System.Drawing.Size(1592, 769)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tabelaPRODUTOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents tabelaPRODUTOS As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Public WithEvents rodapeConexaoPrincipal As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeCaminhoDaLogo As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents rodapeUsername As ToolStripStatusLabel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents botaoPesquisar As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents comboCategoria As ComboBox
    Friend WithEvents textoNomeOuNif As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents botaoDesactivar As Button
    Friend WithEvents botaoRelatorioProduto As Button
    Friend WithEvents notaoExcluir As Button
    Friend WithEvents botaoEditar As Button
    Friend WithEvents botaoNovoProduto As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents RecarregarTabelaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CorrigirStockToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
End Class
