<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpDateGeral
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUpDateGeral))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.grelhaTabelasAdicionais = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabelaDeColunas = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grelhaDevariaveis = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.botaoMotivos = New System.Windows.Forms.LinkLabel()
        Me.textoMotivos = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.botaoTabelas = New System.Windows.Forms.LinkLabel()
        Me.textoTabelas = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.botaoColunas = New System.Windows.Forms.LinkLabel()
        Me.botaoVariaveis = New System.Windows.Forms.LinkLabel()
        Me.textoCampos = New System.Windows.Forms.Label()
        Me.legendaTabelas = New System.Windows.Forms.Label()
        Me.textoVariaveis = New System.Windows.Forms.Label()
        Me.legendaVariaveis = New System.Windows.Forms.Label()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalErros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaPercentagem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodateTotalErrosDeMotivo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalTabelasEmFalta = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.legendaTitulo = New System.Windows.Forms.Label()
        Me.TempoResolucao = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.grelhaTabelasAdicionais, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabelaDeColunas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grelhaDevariaveis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(642, 454)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.grelhaTabelasAdicionais)
        Me.Panel4.Controls.Add(Me.TabelaDeColunas)
        Me.Panel4.Controls.Add(Me.grelhaDevariaveis)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 29)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(642, 147)
        Me.Panel4.TabIndex = 2
        Me.Panel4.Visible = False
        '
        'grelhaTabelasAdicionais
        '
        Me.grelhaTabelasAdicionais.AllowUserToAddRows = False
        Me.grelhaTabelasAdicionais.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grelhaTabelasAdicionais.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grelhaTabelasAdicionais.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grelhaTabelasAdicionais.BackgroundColor = System.Drawing.Color.White
        Me.grelhaTabelasAdicionais.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grelhaTabelasAdicionais.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grelhaTabelasAdicionais.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grelhaTabelasAdicionais.ColumnHeadersHeight = 30
        Me.grelhaTabelasAdicionais.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.Column10, Me.DataGridViewTextBoxColumn15})
        Me.grelhaTabelasAdicionais.DoubleBuffered = True
        Me.grelhaTabelasAdicionais.EnableHeadersVisualStyles = False
        Me.grelhaTabelasAdicionais.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.grelhaTabelasAdicionais.HeaderForeColor = System.Drawing.Color.White
        Me.grelhaTabelasAdicionais.Location = New System.Drawing.Point(12, 202)
        Me.grelhaTabelasAdicionais.Name = "grelhaTabelasAdicionais"
        Me.grelhaTabelasAdicionais.ReadOnly = True
        Me.grelhaTabelasAdicionais.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grelhaTabelasAdicionais.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grelhaTabelasAdicionais.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grelhaTabelasAdicionais.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grelhaTabelasAdicionais.RowTemplate.Height = 32
        Me.grelhaTabelasAdicionais.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grelhaTabelasAdicionais.Size = New System.Drawing.Size(385, 134)
        Me.grelhaTabelasAdicionais.TabIndex = 13
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn9.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 43
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 40
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "NOME DA TABELA"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 125
        '
        'Column10
        '
        Me.Column10.HeaderText = "CodigoSQL"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 89
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "JaExiste"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 72
        '
        'TabelaDeColunas
        '
        Me.TabelaDeColunas.AllowUserToAddRows = False
        Me.TabelaDeColunas.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabelaDeColunas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.TabelaDeColunas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.TabelaDeColunas.BackgroundColor = System.Drawing.Color.White
        Me.TabelaDeColunas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TabelaDeColunas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TabelaDeColunas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.TabelaDeColunas.ColumnHeadersHeight = 30
        Me.TabelaDeColunas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.TabelaDeColunas.DoubleBuffered = True
        Me.TabelaDeColunas.EnableHeadersVisualStyles = False
        Me.TabelaDeColunas.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.TabelaDeColunas.HeaderForeColor = System.Drawing.Color.White
        Me.TabelaDeColunas.Location = New System.Drawing.Point(558, 6)
        Me.TabelaDeColunas.Name = "TabelaDeColunas"
        Me.TabelaDeColunas.ReadOnly = True
        Me.TabelaDeColunas.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TabelaDeColunas.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.TabelaDeColunas.RowHeadersVisible = False
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabelaDeColunas.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.TabelaDeColunas.RowTemplate.Height = 32
        Me.TabelaDeColunas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TabelaDeColunas.Size = New System.Drawing.Size(544, 134)
        Me.TabelaDeColunas.TabIndex = 12
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 43
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "COLUNA"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 76
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "TABELA"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 69
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "TIPO-DESCRIÇÃO"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 120
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "TIPO"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 53
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "JaExiste"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 72
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn8.HeaderText = "LETRA"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 61
        '
        'grelhaDevariaveis
        '
        Me.grelhaDevariaveis.AllowUserToAddRows = False
        Me.grelhaDevariaveis.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grelhaDevariaveis.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grelhaDevariaveis.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grelhaDevariaveis.BackgroundColor = System.Drawing.Color.White
        Me.grelhaDevariaveis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grelhaDevariaveis.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grelhaDevariaveis.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grelhaDevariaveis.ColumnHeadersHeight = 30
        Me.grelhaDevariaveis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column1, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.grelhaDevariaveis.DoubleBuffered = True
        Me.grelhaDevariaveis.EnableHeadersVisualStyles = False
        Me.grelhaDevariaveis.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.grelhaDevariaveis.HeaderForeColor = System.Drawing.Color.White
        Me.grelhaDevariaveis.Location = New System.Drawing.Point(12, 6)
        Me.grelhaDevariaveis.Name = "grelhaDevariaveis"
        Me.grelhaDevariaveis.ReadOnly = True
        Me.grelhaDevariaveis.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grelhaDevariaveis.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grelhaDevariaveis.RowHeadersVisible = False
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grelhaDevariaveis.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grelhaDevariaveis.RowTemplate.Height = 32
        Me.grelhaDevariaveis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grelhaDevariaveis.Size = New System.Drawing.Size(461, 177)
        Me.grelhaDevariaveis.TabIndex = 11
        '
        'Column2
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column2.HeaderText = "Nº"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 43
        '
        'Column1
        '
        Me.Column1.HeaderText = "GRUPO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        Me.Column1.Width = 69
        '
        'Column3
        '
        Me.Column3.HeaderText = "NOME"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 64
        '
        'Column4
        '
        Me.Column4.HeaderText = "VALOR"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 67
        '
        'Column5
        '
        Me.Column5.HeaderText = "OBSERVACAO"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        Me.Column5.Width = 106
        '
        'Column6
        '
        Me.Column6.HeaderText = "DESCRIÇÃO DO GRUPO"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        Me.Column6.Width = 154
        '
        'Column7
        '
        Me.Column7.HeaderText = "JaExiste"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 72
        '
        'Column8
        '
        Me.Column8.HeaderText = "Tabela"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 66
        '
        'Column9
        '
        Me.Column9.HeaderText = "Posicao"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 73
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.botaoMotivos)
        Me.Panel3.Controls.Add(Me.textoMotivos)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.botaoTabelas)
        Me.Panel3.Controls.Add(Me.textoTabelas)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.botaoColunas)
        Me.Panel3.Controls.Add(Me.botaoVariaveis)
        Me.Panel3.Controls.Add(Me.textoCampos)
        Me.Panel3.Controls.Add(Me.legendaTabelas)
        Me.Panel3.Controls.Add(Me.textoVariaveis)
        Me.Panel3.Controls.Add(Me.legendaVariaveis)
        Me.Panel3.Controls.Add(Me.rodape)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 176)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(642, 278)
        Me.Panel3.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeStringDeConexao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 256)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(642, 22)
        Me.StatusStrip1.TabIndex = 60
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel3.Text = "StCon:"
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeStringDeConexao.ForeColor = System.Drawing.Color.Red
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Size = New System.Drawing.Size(31, 17)
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(692, 163)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(333, 42)
        Me.Button2.TabIndex = 59
        Me.Button2.Text = "AGT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'botaoMotivos
        '
        Me.botaoMotivos.BackColor = System.Drawing.Color.Gainsboro
        Me.botaoMotivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoMotivos.Location = New System.Drawing.Point(420, 111)
        Me.botaoMotivos.Name = "botaoMotivos"
        Me.botaoMotivos.Size = New System.Drawing.Size(123, 39)
        Me.botaoMotivos.TabIndex = 58
        Me.botaoMotivos.TabStop = True
        Me.botaoMotivos.Text = "RESOLVER"
        Me.botaoMotivos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoMotivos
        '
        Me.textoMotivos.BackColor = System.Drawing.Color.Gainsboro
        Me.textoMotivos.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMotivos.Location = New System.Drawing.Point(324, 109)
        Me.textoMotivos.Name = "textoMotivos"
        Me.textoMotivos.Size = New System.Drawing.Size(79, 40)
        Me.textoMotivos.TabIndex = 57
        Me.textoMotivos.Text = "000"
        Me.textoMotivos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(73, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(245, 40)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Variáveis fiscais:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(692, 103)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(333, 42)
        Me.Button1.TabIndex = 55
        Me.Button1.Text = "AGT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'botaoTabelas
        '
        Me.botaoTabelas.BackColor = System.Drawing.Color.Gainsboro
        Me.botaoTabelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoTabelas.Location = New System.Drawing.Point(420, 154)
        Me.botaoTabelas.Name = "botaoTabelas"
        Me.botaoTabelas.Size = New System.Drawing.Size(123, 39)
        Me.botaoTabelas.TabIndex = 54
        Me.botaoTabelas.TabStop = True
        Me.botaoTabelas.Text = "RESOLVER"
        Me.botaoTabelas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoTabelas
        '
        Me.textoTabelas.BackColor = System.Drawing.Color.Gainsboro
        Me.textoTabelas.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTabelas.Location = New System.Drawing.Point(324, 149)
        Me.textoTabelas.Name = "textoTabelas"
        Me.textoTabelas.Size = New System.Drawing.Size(79, 40)
        Me.textoTabelas.TabIndex = 53
        Me.textoTabelas.Text = "000"
        Me.textoTabelas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(73, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 40)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Tabelas em falta:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoColunas
        '
        Me.botaoColunas.BackColor = System.Drawing.Color.Gainsboro
        Me.botaoColunas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoColunas.Location = New System.Drawing.Point(420, 66)
        Me.botaoColunas.Name = "botaoColunas"
        Me.botaoColunas.Size = New System.Drawing.Size(123, 39)
        Me.botaoColunas.TabIndex = 51
        Me.botaoColunas.TabStop = True
        Me.botaoColunas.Text = "RESOLVER"
        Me.botaoColunas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'botaoVariaveis
        '
        Me.botaoVariaveis.BackColor = System.Drawing.Color.Gainsboro
        Me.botaoVariaveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVariaveis.Location = New System.Drawing.Point(420, 17)
        Me.botaoVariaveis.Name = "botaoVariaveis"
        Me.botaoVariaveis.Size = New System.Drawing.Size(123, 39)
        Me.botaoVariaveis.TabIndex = 50
        Me.botaoVariaveis.TabStop = True
        Me.botaoVariaveis.Text = "RESOLVER"
        Me.botaoVariaveis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoCampos
        '
        Me.textoCampos.BackColor = System.Drawing.Color.Gainsboro
        Me.textoCampos.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCampos.Location = New System.Drawing.Point(324, 64)
        Me.textoCampos.Name = "textoCampos"
        Me.textoCampos.Size = New System.Drawing.Size(79, 40)
        Me.textoCampos.TabIndex = 49
        Me.textoCampos.Text = "000"
        Me.textoCampos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaTabelas
        '
        Me.legendaTabelas.BackColor = System.Drawing.Color.Gainsboro
        Me.legendaTabelas.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTabelas.Location = New System.Drawing.Point(73, 64)
        Me.legendaTabelas.Name = "legendaTabelas"
        Me.legendaTabelas.Size = New System.Drawing.Size(245, 40)
        Me.legendaTabelas.TabIndex = 48
        Me.legendaTabelas.Text = "Campos desactualizados:"
        Me.legendaTabelas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoVariaveis
        '
        Me.textoVariaveis.BackColor = System.Drawing.Color.Gainsboro
        Me.textoVariaveis.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoVariaveis.Location = New System.Drawing.Point(324, 16)
        Me.textoVariaveis.Name = "textoVariaveis"
        Me.textoVariaveis.Size = New System.Drawing.Size(79, 38)
        Me.textoVariaveis.TabIndex = 47
        Me.textoVariaveis.Text = "000"
        Me.textoVariaveis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaVariaveis
        '
        Me.legendaVariaveis.BackColor = System.Drawing.Color.Gainsboro
        Me.legendaVariaveis.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaVariaveis.Location = New System.Drawing.Point(73, 16)
        Me.legendaVariaveis.Name = "legendaVariaveis"
        Me.legendaVariaveis.Size = New System.Drawing.Size(245, 38)
        Me.legendaVariaveis.TabIndex = 46
        Me.legendaVariaveis.Text = "Variáveis desactualizadas:"
        Me.legendaVariaveis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeTotalErros, Me.ToolStripStatusLabel2, Me.legendaPercentagem, Me.ToolStripStatusLabel4, Me.rodateTotalErrosDeMotivo, Me.ToolStripStatusLabel5, Me.rodapeTotalTabelasEmFalta})
        Me.rodape.Location = New System.Drawing.Point(0, 256)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(642, 22)
        Me.rodape.TabIndex = 3
        Me.rodape.Text = "StatusStrip1"
        Me.rodape.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel1.Text = " Total erros: "
        '
        'rodapeTotalErros
        '
        Me.rodapeTotalErros.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalErros.ForeColor = System.Drawing.Color.Blue
        Me.rodapeTotalErros.Name = "rodapeTotalErros"
        Me.rodapeTotalErros.Size = New System.Drawing.Size(41, 17)
        Me.rodapeTotalErros.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel2.Text = "Percentagem: "
        '
        'legendaPercentagem
        '
        Me.legendaPercentagem.Name = "legendaPercentagem"
        Me.legendaPercentagem.Size = New System.Drawing.Size(34, 17)
        Me.legendaPercentagem.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(99, 17)
        Me.ToolStripStatusLabel4.Text = " Erros de motivo: "
        '
        'rodateTotalErrosDeMotivo
        '
        Me.rodateTotalErrosDeMotivo.Name = "rodateTotalErrosDeMotivo"
        Me.rodateTotalErrosDeMotivo.Size = New System.Drawing.Size(13, 17)
        Me.rodateTotalErrosDeMotivo.Text = "0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(97, 17)
        Me.ToolStripStatusLabel5.Text = "Tabelas em falta: "
        '
        'rodapeTotalTabelasEmFalta
        '
        Me.rodapeTotalTabelasEmFalta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalTabelasEmFalta.ForeColor = System.Drawing.Color.Red
        Me.rodapeTotalTabelasEmFalta.Name = "rodapeTotalTabelasEmFalta"
        Me.rodapeTotalTabelasEmFalta.Size = New System.Drawing.Size(41, 17)
        Me.rodapeTotalTabelasEmFalta.Text = "Vazio"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(642, 29)
        Me.Panel2.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.legendaTitulo)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(642, 29)
        Me.Panel6.TabIndex = 4
        '
        'legendaTitulo
        '
        Me.legendaTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.legendaTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaTitulo.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTitulo.ForeColor = System.Drawing.Color.White
        Me.legendaTitulo.Location = New System.Drawing.Point(0, 0)
        Me.legendaTitulo.Name = "legendaTitulo"
        Me.legendaTitulo.Size = New System.Drawing.Size(642, 29)
        Me.legendaTitulo.TabIndex = 11
        Me.legendaTitulo.Text = "------"
        Me.legendaTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TempoResolucao
        '
        Me.TempoResolucao.Interval = 2000
        '
        'FrmUpDateGeral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 454)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmUpDateGeral"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Actualizando Variáveis String Pequenas"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.grelhaTabelasAdicionais, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabelaDeColunas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grelhaDevariaveis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rodape As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TempoResolucao As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeTotalErros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents legendaPercentagem As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grelhaDevariaveis As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabelaDeColunas As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents legendaTitulo As System.Windows.Forms.Label
    Friend WithEvents textoCampos As System.Windows.Forms.Label
    Friend WithEvents legendaTabelas As System.Windows.Forms.Label
    Friend WithEvents textoVariaveis As System.Windows.Forms.Label
    Friend WithEvents legendaVariaveis As System.Windows.Forms.Label
    Friend WithEvents botaoColunas As System.Windows.Forms.LinkLabel
    Friend WithEvents botaoVariaveis As System.Windows.Forms.LinkLabel
    Friend WithEvents botaoTabelas As System.Windows.Forms.LinkLabel
    Friend WithEvents textoTabelas As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grelhaTabelasAdicionais As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents botaoMotivos As System.Windows.Forms.LinkLabel
    Friend WithEvents textoMotivos As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodateTotalErrosDeMotivo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeTotalTabelasEmFalta As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
End Class
