<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInstalacaoMulti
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInstalacaoMulti))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.contentorCentral = New System.Windows.Forms.Panel()
        Me.ContentorCentralTABELA = New System.Windows.Forms.Panel()
        Me.Tabela = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contentorCentralCONTEUDO = New System.Windows.Forms.Panel()
        Me.textoNifDaEmpresa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaValidacao = New System.Windows.Forms.Label()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.textoNomeEmpresa = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.contentorTOPO = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.contentorPesquisa = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.textoPesquisa = New System.Windows.Forms.TextBox()
        Me.botaoPesquisa = New System.Windows.Forms.PictureBox()
        Me.contentorAjustePesquisa2 = New System.Windows.Forms.Panel()
        Me.contentorAjustePesquisa1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoNovo = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RecarregarTabelaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoAdicionar2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoEditar2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoDesactivar2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoTornarPadrao2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.contentorCentral.SuspendLayout()
        Me.ContentorCentralTABELA.SuspendLayout()
        CType(Me.Tabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contentorCentralCONTEUDO.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.contentorTOPO.SuspendLayout()
        Me.contentorPesquisa.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.botaoPesquisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.contentorCentral)
        Me.Panel1.Controls.Add(Me.contentorRodape)
        Me.Panel1.Controls.Add(Me.contentorTOPO)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(903, 588)
        Me.Panel1.TabIndex = 4
        '
        'contentorCentral
        '
        Me.contentorCentral.Controls.Add(Me.ContentorCentralTABELA)
        Me.contentorCentral.Controls.Add(Me.contentorCentralCONTEUDO)
        Me.contentorCentral.Controls.Add(Me.rodape)
        Me.contentorCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCentral.Location = New System.Drawing.Point(0, 47)
        Me.contentorCentral.Name = "contentorCentral"
        Me.contentorCentral.Size = New System.Drawing.Size(903, 509)
        Me.contentorCentral.TabIndex = 3
        '
        'ContentorCentralTABELA
        '
        Me.ContentorCentralTABELA.Controls.Add(Me.Tabela)
        Me.ContentorCentralTABELA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentorCentralTABELA.Location = New System.Drawing.Point(0, 145)
        Me.ContentorCentralTABELA.Name = "ContentorCentralTABELA"
        Me.ContentorCentralTABELA.Size = New System.Drawing.Size(903, 364)
        Me.ContentorCentralTABELA.TabIndex = 4
        '
        'Tabela
        '
        Me.Tabela.AllowUserToAddRows = False
        Me.Tabela.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Tabela.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Tabela.BackgroundColor = System.Drawing.Color.White
        Me.Tabela.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tabela.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabela.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Tabela.ColumnHeadersHeight = 20
        Me.Tabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column1})
        Me.Tabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabela.DoubleBuffered = True
        Me.Tabela.EnableHeadersVisualStyles = False
        Me.Tabela.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.Tabela.HeaderForeColor = System.Drawing.Color.White
        Me.Tabela.Location = New System.Drawing.Point(0, 0)
        Me.Tabela.Name = "Tabela"
        Me.Tabela.ReadOnly = True
        Me.Tabela.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabela.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Tabela.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tabela.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Tabela.RowTemplate.Height = 28
        Me.Tabela.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Tabela.Size = New System.Drawing.Size(903, 364)
        Me.Tabela.TabIndex = 2
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 90
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 98.47716!
        Me.DataGridViewTextBoxColumn3.HeaderText = "DESIGNAÇÃO"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 400
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.HeaderText = "NIF"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "DATA DE REGISTO"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 160
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn6.HeaderText = "ESTADO"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Padrao"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 150
        '
        'Column1
        '
        Me.Column1.HeaderText = "Activada"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'contentorCentralCONTEUDO
        '
        Me.contentorCentralCONTEUDO.BackColor = System.Drawing.Color.White
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoNifDaEmpresa)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label2)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Panel2)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoNomeEmpresa)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label1)
        Me.contentorCentralCONTEUDO.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorCentralCONTEUDO.Location = New System.Drawing.Point(0, 0)
        Me.contentorCentralCONTEUDO.Name = "contentorCentralCONTEUDO"
        Me.contentorCentralCONTEUDO.Size = New System.Drawing.Size(903, 145)
        Me.contentorCentralCONTEUDO.TabIndex = 3
        Me.contentorCentralCONTEUDO.Visible = False
        '
        'textoNifDaEmpresa
        '
        Me.textoNifDaEmpresa.BackColor = System.Drawing.SystemColors.Info
        Me.textoNifDaEmpresa.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNifDaEmpresa.Location = New System.Drawing.Point(604, 96)
        Me.textoNifDaEmpresa.MaxLength = 20
        Me.textoNifDaEmpresa.Name = "textoNifDaEmpresa"
        Me.textoNifDaEmpresa.Size = New System.Drawing.Size(267, 33)
        Me.textoNifDaEmpresa.TabIndex = 273
        Me.textoNifDaEmpresa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(604, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 33)
        Me.Label2.TabIndex = 272
        Me.Label2.Text = "NIF DA EMPRESA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.legendaValidacao)
        Me.Panel2.Controls.Add(Me.botaoCancelar)
        Me.Panel2.Controls.Add(Me.botaoGravar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(903, 44)
        Me.Panel2.TabIndex = 47
        '
        'legendaValidacao
        '
        Me.legendaValidacao.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaValidacao.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidacao.ForeColor = System.Drawing.Color.Red
        Me.legendaValidacao.Location = New System.Drawing.Point(271, 0)
        Me.legendaValidacao.Name = "legendaValidacao"
        Me.legendaValidacao.Size = New System.Drawing.Size(632, 44)
        Me.legendaValidacao.TabIndex = 272
        Me.legendaValidacao.Text = "Não conseguimos reconhecer este país"
        Me.legendaValidacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.legendaValidacao.Visible = False
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.Location = New System.Drawing.Point(112, 4)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(110, 35)
        Me.botaoCancelar.TabIndex = 44
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoCancelar.UseVisualStyleBackColor = True
        '
        'botaoGravar
        '
        Me.botaoGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoGravar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoGravar.Image = CType(resources.GetObject("botaoGravar.Image"), System.Drawing.Image)
        Me.botaoGravar.Location = New System.Drawing.Point(5, 4)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(99, 35)
        Me.botaoGravar.TabIndex = 43
        Me.botaoGravar.Text = "Gravar"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoGravar.UseVisualStyleBackColor = True
        '
        'textoNomeEmpresa
        '
        Me.textoNomeEmpresa.BackColor = System.Drawing.SystemColors.Info
        Me.textoNomeEmpresa.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeEmpresa.Location = New System.Drawing.Point(12, 96)
        Me.textoNomeEmpresa.MaxLength = 100
        Me.textoNomeEmpresa.Name = "textoNomeEmpresa"
        Me.textoNomeEmpresa.Size = New System.Drawing.Size(586, 33)
        Me.textoNomeEmpresa.TabIndex = 45
        Me.textoNomeEmpresa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(586, 33)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "NOME DA EMPRESA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeConexao, Me.ToolStripStatusLabel3, Me.rodapeCodigoEmpresa})
        Me.rodape.Location = New System.Drawing.Point(0, 641)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(1274, 22)
        Me.rodape.TabIndex = 2
        Me.rodape.Text = "StatusStrip1"
        Me.rodape.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel1.Text = "Conexão: "
        '
        'rodapeConexao
        '
        Me.rodapeConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeConexao.ForeColor = System.Drawing.Color.Green
        Me.rodapeConexao.Name = "rodapeConexao"
        Me.rodapeConexao.Size = New System.Drawing.Size(37, 17)
        Me.rodapeConexao.Text = "Novo"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel3.Text = "Empresa: "
        '
        'rodapeCodigoEmpresa
        '
        Me.rodapeCodigoEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoEmpresa.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoEmpresa.Name = "rodapeCodigoEmpresa"
        Me.rodapeCodigoEmpresa.Size = New System.Drawing.Size(37, 17)
        Me.rodapeCodigoEmpresa.Text = "Novo"
        '
        'contentorRodape
        '
        Me.contentorRodape.BackColor = System.Drawing.Color.White
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 556)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(903, 32)
        Me.contentorRodape.TabIndex = 2
        Me.contentorRodape.Visible = False
        '
        'contentorTOPO
        '
        Me.contentorTOPO.BackColor = System.Drawing.Color.White
        Me.contentorTOPO.Controls.Add(Me.Button3)
        Me.contentorTOPO.Controls.Add(Me.Button2)
        Me.contentorTOPO.Controls.Add(Me.contentorPesquisa)
        Me.contentorTOPO.Controls.Add(Me.Button1)
        Me.contentorTOPO.Controls.Add(Me.botaoEditar)
        Me.contentorTOPO.Controls.Add(Me.botaoNovo)
        Me.contentorTOPO.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTOPO.Location = New System.Drawing.Point(0, 0)
        Me.contentorTOPO.Name = "contentorTOPO"
        Me.contentorTOPO.Size = New System.Drawing.Size(903, 47)
        Me.contentorTOPO.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(521, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(202, 35)
        Me.Button3.TabIndex = 53
        Me.Button3.Text = "Reiniciar Aplicação"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(347, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(149, 35)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "Tornar Padrão"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'contentorPesquisa
        '
        Me.contentorPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.contentorPesquisa.Controls.Add(Me.Panel5)
        Me.contentorPesquisa.Controls.Add(Me.contentorAjustePesquisa2)
        Me.contentorPesquisa.Controls.Add(Me.contentorAjustePesquisa1)
        Me.contentorPesquisa.Dock = System.Windows.Forms.DockStyle.Right
        Me.contentorPesquisa.Location = New System.Drawing.Point(759, 0)
        Me.contentorPesquisa.Name = "contentorPesquisa"
        Me.contentorPesquisa.Size = New System.Drawing.Size(144, 47)
        Me.contentorPesquisa.TabIndex = 51
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.textoPesquisa)
        Me.Panel5.Controls.Add(Me.botaoPesquisa)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(144, 31)
        Me.Panel5.TabIndex = 54
        '
        'textoPesquisa
        '
        Me.textoPesquisa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoPesquisa.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPesquisa.Location = New System.Drawing.Point(0, 0)
        Me.textoPesquisa.Name = "textoPesquisa"
        Me.textoPesquisa.Size = New System.Drawing.Size(112, 27)
        Me.textoPesquisa.TabIndex = 49
        '
        'botaoPesquisa
        '
        Me.botaoPesquisa.Dock = System.Windows.Forms.DockStyle.Right
        Me.botaoPesquisa.Image = CType(resources.GetObject("botaoPesquisa.Image"), System.Drawing.Image)
        Me.botaoPesquisa.Location = New System.Drawing.Point(112, 0)
        Me.botaoPesquisa.Name = "botaoPesquisa"
        Me.botaoPesquisa.Size = New System.Drawing.Size(32, 31)
        Me.botaoPesquisa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.botaoPesquisa.TabIndex = 50
        Me.botaoPesquisa.TabStop = False
        '
        'contentorAjustePesquisa2
        '
        Me.contentorAjustePesquisa2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.contentorAjustePesquisa2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorAjustePesquisa2.Location = New System.Drawing.Point(0, 39)
        Me.contentorAjustePesquisa2.Name = "contentorAjustePesquisa2"
        Me.contentorAjustePesquisa2.Size = New System.Drawing.Size(144, 8)
        Me.contentorAjustePesquisa2.TabIndex = 53
        '
        'contentorAjustePesquisa1
        '
        Me.contentorAjustePesquisa1.BackColor = System.Drawing.Color.Yellow
        Me.contentorAjustePesquisa1.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorAjustePesquisa1.Location = New System.Drawing.Point(0, 0)
        Me.contentorAjustePesquisa1.Name = "contentorAjustePesquisa1"
        Me.contentorAjustePesquisa1.Size = New System.Drawing.Size(144, 8)
        Me.contentorAjustePesquisa1.TabIndex = 52
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(202, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 35)
        Me.Button1.TabIndex = 47
        Me.Button1.Text = "Desactivar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'botaoEditar
        '
        Me.botaoEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoEditar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoEditar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditar.ForeColor = System.Drawing.Color.Black
        Me.botaoEditar.Image = CType(resources.GetObject("botaoEditar.Image"), System.Drawing.Image)
        Me.botaoEditar.Location = New System.Drawing.Point(100, 6)
        Me.botaoEditar.Name = "botaoEditar"
        Me.botaoEditar.Size = New System.Drawing.Size(90, 35)
        Me.botaoEditar.TabIndex = 46
        Me.botaoEditar.Text = "Editar"
        Me.botaoEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoEditar.UseVisualStyleBackColor = True
        '
        'botaoNovo
        '
        Me.botaoNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoNovo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoNovo.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoNovo.ForeColor = System.Drawing.Color.Black
        Me.botaoNovo.Image = CType(resources.GetObject("botaoNovo.Image"), System.Drawing.Image)
        Me.botaoNovo.Location = New System.Drawing.Point(5, 6)
        Me.botaoNovo.Name = "botaoNovo"
        Me.botaoNovo.Size = New System.Drawing.Size(85, 35)
        Me.botaoNovo.TabIndex = 45
        Me.botaoNovo.Text = "Novo"
        Me.botaoNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoNovo.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecarregarTabelaToolStripMenuItem, Me.botaoAdicionar2, Me.botaoEditar2, Me.botaoDesactivar2, Me.botaoTornarPadrao2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(285, 154)
        '
        'RecarregarTabelaToolStripMenuItem
        '
        Me.RecarregarTabelaToolStripMenuItem.Image = CType(resources.GetObject("RecarregarTabelaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecarregarTabelaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RecarregarTabelaToolStripMenuItem.Name = "RecarregarTabelaToolStripMenuItem"
        Me.RecarregarTabelaToolStripMenuItem.Size = New System.Drawing.Size(284, 30)
        Me.RecarregarTabelaToolStripMenuItem.Text = "Recarregar Tabela"
        '
        'botaoAdicionar2
        '
        Me.botaoAdicionar2.Name = "botaoAdicionar2"
        Me.botaoAdicionar2.Size = New System.Drawing.Size(284, 30)
        Me.botaoAdicionar2.Text = "Adicionar Nova Empresa"
        '
        'botaoEditar2
        '
        Me.botaoEditar2.Name = "botaoEditar2"
        Me.botaoEditar2.Size = New System.Drawing.Size(284, 30)
        Me.botaoEditar2.Text = "Editar Esta Empresa"
        '
        'botaoDesactivar2
        '
        Me.botaoDesactivar2.Name = "botaoDesactivar2"
        Me.botaoDesactivar2.Size = New System.Drawing.Size(284, 30)
        Me.botaoDesactivar2.Text = "Desactivar Esta Empresa"
        '
        'botaoTornarPadrao2
        '
        Me.botaoTornarPadrao2.Name = "botaoTornarPadrao2"
        Me.botaoTornarPadrao2.Size = New System.Drawing.Size(284, 30)
        Me.botaoTornarPadrao2.Text = "Tornar esta Empresa Padrão"
        '
        'FrmInstalacaoMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 588)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInstalacaoMulti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/CONTROLO MULTI-EMPRESAS"
        Me.Panel1.ResumeLayout(False)
        Me.contentorCentral.ResumeLayout(False)
        Me.contentorCentral.PerformLayout()
        Me.ContentorCentralTABELA.ResumeLayout(False)
        CType(Me.Tabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contentorCentralCONTEUDO.ResumeLayout(False)
        Me.contentorCentralCONTEUDO.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.contentorTOPO.ResumeLayout(False)
        Me.contentorPesquisa.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.botaoPesquisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents contentorCentral As Panel
    Friend WithEvents ContentorCentralTABELA As Panel
    Friend WithEvents Tabela As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents contentorCentralCONTEUDO As Panel
    Friend WithEvents textoNifDaEmpresa As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoGravar As Button
    Friend WithEvents textoNomeEmpresa As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents rodape As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeConexao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoEmpresa As ToolStripStatusLabel
    Friend WithEvents contentorRodape As Panel
    Friend WithEvents contentorTOPO As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents contentorPesquisa As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents textoPesquisa As TextBox
    Friend WithEvents botaoPesquisa As PictureBox
    Friend WithEvents contentorAjustePesquisa2 As Panel
    Friend WithEvents contentorAjustePesquisa1 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents botaoEditar As Button
    Friend WithEvents botaoNovo As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents RecarregarTabelaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoAdicionar2 As ToolStripMenuItem
    Friend WithEvents botaoEditar2 As ToolStripMenuItem
    Friend WithEvents botaoDesactivar2 As ToolStripMenuItem
    Friend WithEvents botaoTornarPadrao2 As ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents legendaValidacao As Label
    Friend WithEvents Button3 As Button
End Class
