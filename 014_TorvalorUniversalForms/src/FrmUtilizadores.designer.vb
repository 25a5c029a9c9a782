<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUtilizadores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUtilizadores))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.contentorCentral = New System.Windows.Forms.Panel()
        Me.ContentorCentralTABELA = New System.Windows.Forms.Panel()
        Me.Tabela = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.itemNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcluirUsuárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GERIRPRIVILÉGIOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecarrgarTabelaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.contentorCentralCONTEUDO = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.comboTituloApelido = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textoApelido = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoSenha = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.botaoNovaSuperCategoria = New System.Windows.Forms.PictureBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.legendaValidaNome = New System.Windows.Forms.Label()
        Me.legendaValidaEmail = New System.Windows.Forms.Label()
        Me.legendaValidaTelefone = New System.Windows.Forms.Label()
        Me.legendaValidaGenero = New System.Windows.Forms.Label()
        Me.textoEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoTelefone = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.comboGenero = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.legendavalidaUsername = New System.Windows.Forms.Label()
        Me.textoNomeCompleto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboCategoria = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaValidaCategoria = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaValidaTudo = New System.Windows.Forms.Label()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.textoUsername = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeAccao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEstamosEmTeste = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEntidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.contentorTOPO = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.botaoPrivilegios = New System.Windows.Forms.Button()
        Me.contentorPesquisa = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.comboModuloMenu = New System.Windows.Forms.ComboBox()
        Me.contentorAjustePesquisa2 = New System.Windows.Forms.Panel()
        Me.contentorAjustePesquisa1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoNovo = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.contentorCentral.SuspendLayout()
        Me.ContentorCentralTABELA.SuspendLayout()
        CType(Me.Tabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.contentorCentralCONTEUDO.SuspendLayout()
        CType(Me.botaoNovaSuperCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.rodape.SuspendLayout()
        Me.contentorTOPO.SuspendLayout()
        Me.contentorPesquisa.SuspendLayout()
        Me.Panel5.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(663, 541)
        Me.Panel1.TabIndex = 0
        '
        'contentorCentral
        '
        Me.contentorCentral.Controls.Add(Me.ContentorCentralTABELA)
        Me.contentorCentral.Controls.Add(Me.contentorCentralCONTEUDO)
        Me.contentorCentral.Controls.Add(Me.rodape)
        Me.contentorCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCentral.Location = New System.Drawing.Point(0, 44)
        Me.contentorCentral.Name = "contentorCentral"
        Me.contentorCentral.Size = New System.Drawing.Size(663, 467)
        Me.contentorCentral.TabIndex = 3
        '
        'ContentorCentralTABELA
        '
        Me.ContentorCentralTABELA.Controls.Add(Me.Tabela)
        Me.ContentorCentralTABELA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentorCentralTABELA.Location = New System.Drawing.Point(0, 341)
        Me.ContentorCentralTABELA.Name = "ContentorCentralTABELA"
        Me.ContentorCentralTABELA.Size = New System.Drawing.Size(663, 104)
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
        Me.Tabela.ColumnHeadersHeight = 22
        Me.Tabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column1, Me.Column4, Me.Column3})
        Me.Tabela.ContextMenuStrip = Me.ContextMenuStrip1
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
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tabela.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Tabela.RowTemplate.Height = 32
        Me.Tabela.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Tabela.Size = New System.Drawing.Size(663, 104)
        Me.Tabela.TabIndex = 1
        '
        'Column2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "Nº"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 40
        '
        'Column1
        '
        Me.Column1.HeaderText = "USERNAME"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'Column4
        '
        Me.Column4.FillWeight = 98.47716!
        Me.Column4.HeaderText = "NOME COMPLETO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 250
        '
        'Column3
        '
        Me.Column3.HeaderText = "CATEGORIA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 220
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itemNovo, Me.EditarRegistoToolStripMenuItem, Me.ExcluirUsuárioToolStripMenuItem, Me.GERIRPRIVILÉGIOSToolStripMenuItem, Me.RecarrgarTabelaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(205, 124)
        '
        'itemNovo
        '
        Me.itemNovo.Name = "itemNovo"
        Me.itemNovo.Size = New System.Drawing.Size(204, 24)
        Me.itemNovo.Text = "Adicionar novo"
        '
        'EditarRegistoToolStripMenuItem
        '
        Me.EditarRegistoToolStripMenuItem.Name = "EditarRegistoToolStripMenuItem"
        Me.EditarRegistoToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.EditarRegistoToolStripMenuItem.Text = "Editar registo"
        '
        'ExcluirUsuárioToolStripMenuItem
        '
        Me.ExcluirUsuárioToolStripMenuItem.Name = "ExcluirUsuárioToolStripMenuItem"
        Me.ExcluirUsuárioToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.ExcluirUsuárioToolStripMenuItem.Text = "Excluir usuário"
        '
        'GERIRPRIVILÉGIOSToolStripMenuItem
        '
        Me.GERIRPRIVILÉGIOSToolStripMenuItem.Name = "GERIRPRIVILÉGIOSToolStripMenuItem"
        Me.GERIRPRIVILÉGIOSToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.GERIRPRIVILÉGIOSToolStripMenuItem.Text = "Gerir privilégios"
        '
        'RecarrgarTabelaToolStripMenuItem
        '
        Me.RecarrgarTabelaToolStripMenuItem.Name = "RecarrgarTabelaToolStripMenuItem"
        Me.RecarrgarTabelaToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.RecarrgarTabelaToolStripMenuItem.Text = "Recarrgar tabela"
        '
        'contentorCentralCONTEUDO
        '
        Me.contentorCentralCONTEUDO.BackColor = System.Drawing.Color.White
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label12)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.comboTituloApelido)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label11)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label9)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoApelido)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label10)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label4)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoSenha)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label6)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.botaoNovaSuperCategoria)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.LinkLabel2)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.legendaValidaNome)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.legendaValidaEmail)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.legendaValidaTelefone)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.legendaValidaGenero)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoEmail)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label8)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoTelefone)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label7)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.comboGenero)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label5)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.legendavalidaUsername)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoNomeCompleto)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label2)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.comboCategoria)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label3)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.legendaValidaCategoria)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Panel2)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.textoUsername)
        Me.contentorCentralCONTEUDO.Controls.Add(Me.Label1)
        Me.contentorCentralCONTEUDO.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorCentralCONTEUDO.Location = New System.Drawing.Point(0, 0)
        Me.contentorCentralCONTEUDO.Name = "contentorCentralCONTEUDO"
        Me.contentorCentralCONTEUDO.Size = New System.Drawing.Size(663, 341)
        Me.contentorCentralCONTEUDO.TabIndex = 3
        Me.contentorCentralCONTEUDO.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(9, 304)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(647, 30)
        Me.Label12.TabIndex = 318
        Me.Label12.Text = "Sem apelido"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'comboTituloApelido
        '
        Me.comboTituloApelido.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTituloApelido.FormattingEnabled = True
        Me.comboTituloApelido.Items.AddRange(New Object() {"Nenhum", "Cota", "Mano", "Papoite", "Mamoite", "Dr.", "Sr.", "Chefe"})
        Me.comboTituloApelido.Location = New System.Drawing.Point(386, 271)
        Me.comboTituloApelido.Name = "comboTituloApelido"
        Me.comboTituloApelido.Size = New System.Drawing.Size(149, 25)
        Me.comboTituloApelido.TabIndex = 317
        Me.comboTituloApelido.Text = "Nenhum"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(541, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 23)
        Me.Label11.TabIndex = 316
        Me.Label11.Text = "**"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label11.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(349, 271)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 23)
        Me.Label9.TabIndex = 313
        Me.Label9.Text = "**"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label9.Visible = False
        '
        'textoApelido
        '
        Me.textoApelido.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoApelido.Location = New System.Drawing.Point(150, 271)
        Me.textoApelido.Name = "textoApelido"
        Me.textoApelido.Size = New System.Drawing.Size(193, 23)
        Me.textoApelido.TabIndex = 312
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 271)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 23)
        Me.Label10.TabIndex = 311
        Me.Label10.Text = "Apelido:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(541, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 23)
        Me.Label4.TabIndex = 310
        Me.Label4.Text = "**"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label4.Visible = False
        '
        'textoSenha
        '
        Me.textoSenha.BackColor = System.Drawing.SystemColors.Info
        Me.textoSenha.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenha.Location = New System.Drawing.Point(150, 133)
        Me.textoSenha.Name = "textoSenha"
        Me.textoSenha.Size = New System.Drawing.Size(385, 23)
        Me.textoSenha.TabIndex = 309
        Me.textoSenha.UseSystemPasswordChar = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 23)
        Me.Label6.TabIndex = 308
        Me.Label6.Text = "Palavra passe:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoNovaSuperCategoria
        '
        Me.botaoNovaSuperCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoNovaSuperCategoria.Image = CType(resources.GetObject("botaoNovaSuperCategoria.Image"), System.Drawing.Image)
        Me.botaoNovaSuperCategoria.Location = New System.Drawing.Point(541, 47)
        Me.botaoNovaSuperCategoria.Name = "botaoNovaSuperCategoria"
        Me.botaoNovaSuperCategoria.Size = New System.Drawing.Size(24, 26)
        Me.botaoNovaSuperCategoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.botaoNovaSuperCategoria.TabIndex = 307
        Me.botaoNovaSuperCategoria.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(600, 211)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(56, 13)
        Me.LinkLabel2.TabIndex = 306
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Preencher"
        '
        'legendaValidaNome
        '
        Me.legendaValidaNome.BackColor = System.Drawing.Color.Transparent
        Me.legendaValidaNome.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaNome.ForeColor = System.Drawing.Color.Red
        Me.legendaValidaNome.Location = New System.Drawing.Point(541, 76)
        Me.legendaValidaNome.Name = "legendaValidaNome"
        Me.legendaValidaNome.Size = New System.Drawing.Size(31, 23)
        Me.legendaValidaNome.TabIndex = 305
        Me.legendaValidaNome.Text = "**"
        Me.legendaValidaNome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.legendaValidaNome.Visible = False
        '
        'legendaValidaEmail
        '
        Me.legendaValidaEmail.BackColor = System.Drawing.Color.Transparent
        Me.legendaValidaEmail.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaEmail.ForeColor = System.Drawing.Color.Red
        Me.legendaValidaEmail.Location = New System.Drawing.Point(541, 230)
        Me.legendaValidaEmail.Name = "legendaValidaEmail"
        Me.legendaValidaEmail.Size = New System.Drawing.Size(31, 23)
        Me.legendaValidaEmail.TabIndex = 304
        Me.legendaValidaEmail.Text = "**"
        Me.legendaValidaEmail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.legendaValidaEmail.Visible = False
        '
        'legendaValidaTelefone
        '
        Me.legendaValidaTelefone.BackColor = System.Drawing.Color.Transparent
        Me.legendaValidaTelefone.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaTelefone.ForeColor = System.Drawing.Color.Red
        Me.legendaValidaTelefone.Location = New System.Drawing.Point(541, 199)
        Me.legendaValidaTelefone.Name = "legendaValidaTelefone"
        Me.legendaValidaTelefone.Size = New System.Drawing.Size(31, 23)
        Me.legendaValidaTelefone.TabIndex = 303
        Me.legendaValidaTelefone.Text = "**"
        Me.legendaValidaTelefone.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.legendaValidaTelefone.Visible = False
        '
        'legendaValidaGenero
        '
        Me.legendaValidaGenero.BackColor = System.Drawing.Color.Transparent
        Me.legendaValidaGenero.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaGenero.ForeColor = System.Drawing.Color.Red
        Me.legendaValidaGenero.Location = New System.Drawing.Point(541, 169)
        Me.legendaValidaGenero.Name = "legendaValidaGenero"
        Me.legendaValidaGenero.Size = New System.Drawing.Size(31, 23)
        Me.legendaValidaGenero.TabIndex = 302
        Me.legendaValidaGenero.Text = "**"
        Me.legendaValidaGenero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.legendaValidaGenero.Visible = False
        '
        'textoEmail
        '
        Me.textoEmail.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEmail.Location = New System.Drawing.Point(150, 230)
        Me.textoEmail.Name = "textoEmail"
        Me.textoEmail.Size = New System.Drawing.Size(385, 23)
        Me.textoEmail.TabIndex = 301
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 23)
        Me.Label8.TabIndex = 300
        Me.Label8.Text = "Email:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTelefone
        '
        Me.textoTelefone.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTelefone.Location = New System.Drawing.Point(150, 201)
        Me.textoTelefone.Name = "textoTelefone"
        Me.textoTelefone.Size = New System.Drawing.Size(385, 23)
        Me.textoTelefone.TabIndex = 299
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 23)
        Me.Label7.TabIndex = 298
        Me.Label7.Text = "Telefone:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboGenero
        '
        Me.comboGenero.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboGenero.FormattingEnabled = True
        Me.comboGenero.Items.AddRange(New Object() {"M", "F"})
        Me.comboGenero.Location = New System.Drawing.Point(150, 169)
        Me.comboGenero.Name = "comboGenero"
        Me.comboGenero.Size = New System.Drawing.Size(385, 25)
        Me.comboGenero.TabIndex = 281
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 23)
        Me.Label5.TabIndex = 279
        Me.Label5.Text = "Gênero:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendavalidaUsername
        '
        Me.legendavalidaUsername.BackColor = System.Drawing.Color.Transparent
        Me.legendavalidaUsername.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendavalidaUsername.ForeColor = System.Drawing.Color.Red
        Me.legendavalidaUsername.Location = New System.Drawing.Point(541, 104)
        Me.legendavalidaUsername.Name = "legendavalidaUsername"
        Me.legendavalidaUsername.Size = New System.Drawing.Size(31, 23)
        Me.legendavalidaUsername.TabIndex = 278
        Me.legendavalidaUsername.Text = "**"
        Me.legendavalidaUsername.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.legendavalidaUsername.Visible = False
        '
        'textoNomeCompleto
        '
        Me.textoNomeCompleto.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeCompleto.Location = New System.Drawing.Point(150, 76)
        Me.textoNomeCompleto.Name = "textoNomeCompleto"
        Me.textoNomeCompleto.Size = New System.Drawing.Size(385, 23)
        Me.textoNomeCompleto.TabIndex = 276
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 23)
        Me.Label2.TabIndex = 275
        Me.Label2.Text = "Nome completo:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboCategoria
        '
        Me.comboCategoria.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCategoria.FormattingEnabled = True
        Me.comboCategoria.Location = New System.Drawing.Point(150, 47)
        Me.comboCategoria.Name = "comboCategoria"
        Me.comboCategoria.Size = New System.Drawing.Size(385, 25)
        Me.comboCategoria.TabIndex = 274
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 25)
        Me.Label3.TabIndex = 273
        Me.Label3.Text = "Tipo de usuário:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaValidaCategoria
        '
        Me.legendaValidaCategoria.BackColor = System.Drawing.Color.Transparent
        Me.legendaValidaCategoria.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaCategoria.ForeColor = System.Drawing.Color.Red
        Me.legendaValidaCategoria.Location = New System.Drawing.Point(571, 49)
        Me.legendaValidaCategoria.Name = "legendaValidaCategoria"
        Me.legendaValidaCategoria.Size = New System.Drawing.Size(44, 23)
        Me.legendaValidaCategoria.TabIndex = 270
        Me.legendaValidaCategoria.Text = "**"
        Me.legendaValidaCategoria.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.legendaValidaCategoria.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.legendaValidaTudo)
        Me.Panel2.Controls.Add(Me.botaoCancelar)
        Me.Panel2.Controls.Add(Me.botaoGravar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(663, 42)
        Me.Panel2.TabIndex = 47
        '
        'legendaValidaTudo
        '
        Me.legendaValidaTudo.BackColor = System.Drawing.Color.Transparent
        Me.legendaValidaTudo.Dock = System.Windows.Forms.DockStyle.Right
        Me.legendaValidaTudo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaTudo.ForeColor = System.Drawing.Color.Red
        Me.legendaValidaTudo.Location = New System.Drawing.Point(258, 0)
        Me.legendaValidaTudo.Name = "legendaValidaTudo"
        Me.legendaValidaTudo.Size = New System.Drawing.Size(405, 42)
        Me.legendaValidaTudo.TabIndex = 306
        Me.legendaValidaTudo.Text = "**"
        Me.legendaValidaTudo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.legendaValidaTudo.Visible = False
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
        Me.botaoCancelar.Location = New System.Drawing.Point(112, 6)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(110, 30)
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
        Me.botaoGravar.Location = New System.Drawing.Point(5, 6)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(99, 30)
        Me.botaoGravar.TabIndex = 43
        Me.botaoGravar.Text = "Gravar"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoGravar.UseVisualStyleBackColor = True
        '
        'textoUsername
        '
        Me.textoUsername.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername.Location = New System.Drawing.Point(150, 104)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(385, 23)
        Me.textoUsername.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 23)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Nome de usuário:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rodape
        '
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeStringDeConexao, Me.ToolStripStatusLabel2, Me.rodapeCodigoTipo, Me.ToolStripStatusLabel1, Me.rodapeAccao, Me.ToolStripStatusLabel4, Me.rodapeEstamosEmTeste, Me.ToolStripStatusLabel5, Me.rodapeEntidade})
        Me.rodape.Location = New System.Drawing.Point(0, 445)
        Me.rodape.Name = "rodape"
        Me.rodape.Size = New System.Drawing.Size(663, 22)
        Me.rodape.TabIndex = 2
        Me.rodape.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(105, 17)
        Me.ToolStripStatusLabel3.Text = "StringDeConexao: "
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Size = New System.Drawing.Size(34, 17)
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel2.Text = "Tipo: "
        '
        'rodapeCodigoTipo
        '
        Me.rodapeCodigoTipo.Name = "rodapeCodigoTipo"
        Me.rodapeCodigoTipo.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoTipo.Text = "Vazio"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel1.Text = "Acção: "
        '
        'rodapeAccao
        '
        Me.rodapeAccao.Name = "rodapeAccao"
        Me.rodapeAccao.Size = New System.Drawing.Size(36, 17)
        Me.rodapeAccao.Text = "Novo"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel4.Text = "Em teste: "
        '
        'rodapeEstamosEmTeste
        '
        Me.rodapeEstamosEmTeste.Name = "rodapeEstamosEmTeste"
        Me.rodapeEstamosEmTeste.Size = New System.Drawing.Size(33, 17)
        Me.rodapeEstamosEmTeste.Text = "False"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel5.Text = "Entidade: "
        '
        'rodapeEntidade
        '
        Me.rodapeEntidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEntidade.ForeColor = System.Drawing.Color.Blue
        Me.rodapeEntidade.Name = "rodapeEntidade"
        Me.rodapeEntidade.Size = New System.Drawing.Size(36, 17)
        Me.rodapeEntidade.Text = "Vazio"
        '
        'contentorRodape
        '
        Me.contentorRodape.BackColor = System.Drawing.Color.White
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 511)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(663, 30)
        Me.contentorRodape.TabIndex = 2
        Me.contentorRodape.Visible = False
        '
        'contentorTOPO
        '
        Me.contentorTOPO.BackColor = System.Drawing.Color.White
        Me.contentorTOPO.Controls.Add(Me.LinkLabel1)
        Me.contentorTOPO.Controls.Add(Me.botaoPrivilegios)
        Me.contentorTOPO.Controls.Add(Me.contentorPesquisa)
        Me.contentorTOPO.Controls.Add(Me.Button1)
        Me.contentorTOPO.Controls.Add(Me.botaoEditar)
        Me.contentorTOPO.Controls.Add(Me.botaoNovo)
        Me.contentorTOPO.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTOPO.Location = New System.Drawing.Point(0, 0)
        Me.contentorTOPO.Name = "contentorTOPO"
        Me.contentorTOPO.Size = New System.Drawing.Size(663, 44)
        Me.contentorTOPO.TabIndex = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(432, 12)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(74, 16)
        Me.LinkLabel1.TabIndex = 279
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Gerir Perfis"
        '
        'botaoPrivilegios
        '
        Me.botaoPrivilegios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoPrivilegios.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoPrivilegios.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoPrivilegios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoPrivilegios.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPrivilegios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoPrivilegios.Image = CType(resources.GetObject("botaoPrivilegios.Image"), System.Drawing.Image)
        Me.botaoPrivilegios.Location = New System.Drawing.Point(305, 6)
        Me.botaoPrivilegios.Name = "botaoPrivilegios"
        Me.botaoPrivilegios.Size = New System.Drawing.Size(121, 32)
        Me.botaoPrivilegios.TabIndex = 52
        Me.botaoPrivilegios.Text = "Privilégios"
        Me.botaoPrivilegios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoPrivilegios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoPrivilegios.UseVisualStyleBackColor = True
        '
        'contentorPesquisa
        '
        Me.contentorPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.contentorPesquisa.Controls.Add(Me.Panel5)
        Me.contentorPesquisa.Controls.Add(Me.contentorAjustePesquisa2)
        Me.contentorPesquisa.Controls.Add(Me.contentorAjustePesquisa1)
        Me.contentorPesquisa.Dock = System.Windows.Forms.DockStyle.Right
        Me.contentorPesquisa.Location = New System.Drawing.Point(556, 0)
        Me.contentorPesquisa.Name = "contentorPesquisa"
        Me.contentorPesquisa.Size = New System.Drawing.Size(107, 44)
        Me.contentorPesquisa.TabIndex = 51
        Me.contentorPesquisa.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.comboModuloMenu)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(107, 28)
        Me.Panel5.TabIndex = 54
        '
        'comboModuloMenu
        '
        Me.comboModuloMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.comboModuloMenu.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboModuloMenu.FormattingEnabled = True
        Me.comboModuloMenu.Location = New System.Drawing.Point(0, 0)
        Me.comboModuloMenu.Name = "comboModuloMenu"
        Me.comboModuloMenu.Size = New System.Drawing.Size(107, 28)
        Me.comboModuloMenu.TabIndex = 275
        '
        'contentorAjustePesquisa2
        '
        Me.contentorAjustePesquisa2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.contentorAjustePesquisa2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorAjustePesquisa2.Location = New System.Drawing.Point(0, 36)
        Me.contentorAjustePesquisa2.Name = "contentorAjustePesquisa2"
        Me.contentorAjustePesquisa2.Size = New System.Drawing.Size(107, 8)
        Me.contentorAjustePesquisa2.TabIndex = 53
        '
        'contentorAjustePesquisa1
        '
        Me.contentorAjustePesquisa1.BackColor = System.Drawing.Color.Yellow
        Me.contentorAjustePesquisa1.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorAjustePesquisa1.Location = New System.Drawing.Point(0, 0)
        Me.contentorAjustePesquisa1.Name = "contentorAjustePesquisa1"
        Me.contentorAjustePesquisa1.Size = New System.Drawing.Size(107, 8)
        Me.contentorAjustePesquisa1.TabIndex = 52
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(188, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 32)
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
        Me.botaoEditar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoEditar.Image = CType(resources.GetObject("botaoEditar.Image"), System.Drawing.Image)
        Me.botaoEditar.Location = New System.Drawing.Point(94, 6)
        Me.botaoEditar.Name = "botaoEditar"
        Me.botaoEditar.Size = New System.Drawing.Size(90, 32)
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
        Me.botaoNovo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoNovo.Image = CType(resources.GetObject("botaoNovo.Image"), System.Drawing.Image)
        Me.botaoNovo.Location = New System.Drawing.Point(3, 6)
        Me.botaoNovo.Name = "botaoNovo"
        Me.botaoNovo.Size = New System.Drawing.Size(85, 32)
        Me.botaoNovo.TabIndex = 45
        Me.botaoNovo.Text = "Novo"
        Me.botaoNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoNovo.UseVisualStyleBackColor = True
        '
        'FrmUtilizadores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(663, 541)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUtilizadores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Utilizadores"
        Me.Panel1.ResumeLayout(False)
        Me.contentorCentral.ResumeLayout(False)
        Me.contentorCentral.PerformLayout()
        Me.ContentorCentralTABELA.ResumeLayout(False)
        CType(Me.Tabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.contentorCentralCONTEUDO.ResumeLayout(False)
        Me.contentorCentralCONTEUDO.PerformLayout()
        CType(Me.botaoNovaSuperCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.rodape.ResumeLayout(False)
        Me.rodape.PerformLayout()
        Me.contentorTOPO.ResumeLayout(False)
        Me.contentorTOPO.PerformLayout()
        Me.contentorPesquisa.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents contentorCentral As System.Windows.Forms.Panel
    Friend WithEvents contentorRodape As System.Windows.Forms.Panel
    Friend WithEvents contentorTOPO As System.Windows.Forms.Panel
    Friend WithEvents Tabela As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rodape As System.Windows.Forms.StatusStrip
    Friend WithEvents ContentorCentralTABELA As System.Windows.Forms.Panel
    Friend WithEvents contentorCentralCONTEUDO As System.Windows.Forms.Panel
    Friend WithEvents botaoGravar As System.Windows.Forms.Button
    Friend WithEvents textoUsername As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents itemNovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoNovo As System.Windows.Forms.Button
    Friend WithEvents botaoEditar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents botaoCancelar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents contentorPesquisa As System.Windows.Forms.Panel
    Friend WithEvents contentorAjustePesquisa2 As System.Windows.Forms.Panel
    Friend WithEvents contentorAjustePesquisa1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents legendaValidaCategoria As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents comboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoTipo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents comboModuloMenu As System.Windows.Forms.ComboBox
    Friend WithEvents botaoPrivilegios As System.Windows.Forms.Button
    Friend WithEvents textoNomeCompleto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeAccao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents legendavalidaUsername As System.Windows.Forms.Label
    Friend WithEvents EditarRegistoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcluirUsuárioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GERIRPRIVILÉGIOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecarrgarTabelaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents comboGenero As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textoEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents textoTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents legendaValidaNome As System.Windows.Forms.Label
    Friend WithEvents legendaValidaEmail As System.Windows.Forms.Label
    Friend WithEvents legendaValidaTelefone As System.Windows.Forms.Label
    Friend WithEvents legendaValidaGenero As System.Windows.Forms.Label
    Friend WithEvents legendaValidaTudo As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeEstamosEmTeste As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents botaoNovaSuperCategoria As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents textoSenha As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents comboTituloApelido As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents textoApelido As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents rodapeEntidade As System.Windows.Forms.ToolStripStatusLabel
End Class
