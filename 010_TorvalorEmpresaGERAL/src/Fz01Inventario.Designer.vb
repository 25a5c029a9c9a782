<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fz01Inventario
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fz01Inventario))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminho = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeusername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNomeCompletoDoutilizador = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminhoLogo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCima = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoPagina = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeExistePaginaActualizada = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaReponsavel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeControlaHoras = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Tabela_Funcionario = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.panelPaginaLivro = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.botaoVerHistorico = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.botaoVerPreInventario = New System.Windows.Forms.Button()
        Me.botaoVerInventario = New System.Windows.Forms.Button()
        Me.botaoExcluir = New System.Windows.Forms.Button()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoRubricar2 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.REcarregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PréInventárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rodapePreInventarioVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.rodapePreInventarioHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.rodapeCima.SuspendLayout()
        CType(Me.Tabela_Funcionario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelPaginaLivro.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.panelPaginaLivro)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1326, 752)
        Me.Panel1.TabIndex = 25
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1326, 699)
        Me.Panel2.TabIndex = 25
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.StatusStrip1)
        Me.Panel6.Controls.Add(Me.rodapeCima)
        Me.Panel6.Controls.Add(Me.Tabela_Funcionario)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1326, 661)
        Me.Panel6.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.rodapeCaminho, Me.ToolStripStatusLabel7, Me.rodapeusername, Me.ToolStripStatusLabel5, Me.rodapeNomeCompletoDoutilizador, Me.ToolStripStatusLabel9, Me.rodapeCaminhoLogo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 617)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1326, 22)
        Me.StatusStrip1.TabIndex = 115
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel6.Text = "Caminho: "
        '
        'rodapeCaminho
        '
        Me.rodapeCaminho.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCaminho.ForeColor = System.Drawing.Color.Red
        Me.rodapeCaminho.Name = "rodapeCaminho"
        Me.rodapeCaminho.Size = New System.Drawing.Size(28, 17)
        Me.rodapeCaminho.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel7.Text = "Username: "
        '
        'rodapeusername
        '
        Me.rodapeusername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeusername.ForeColor = System.Drawing.Color.Red
        Me.rodapeusername.Name = "rodapeusername"
        Me.rodapeusername.Size = New System.Drawing.Size(36, 17)
        Me.rodapeusername.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(116, 17)
        Me.ToolStripStatusLabel5.Text = "Nome do Utilizador: "
        '
        'rodapeNomeCompletoDoutilizador
        '
        Me.rodapeNomeCompletoDoutilizador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNomeCompletoDoutilizador.ForeColor = System.Drawing.Color.Red
        Me.rodapeNomeCompletoDoutilizador.Name = "rodapeNomeCompletoDoutilizador"
        Me.rodapeNomeCompletoDoutilizador.Size = New System.Drawing.Size(36, 17)
        Me.rodapeNomeCompletoDoutilizador.Text = "Vazio"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(40, 17)
        Me.ToolStripStatusLabel9.Text = "Logo: "
        '
        'rodapeCaminhoLogo
        '
        Me.rodapeCaminhoLogo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCaminhoLogo.ForeColor = System.Drawing.Color.Red
        Me.rodapeCaminhoLogo.Name = "rodapeCaminhoLogo"
        Me.rodapeCaminhoLogo.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCaminhoLogo.Text = "Vazio"
        '
        'rodapeCima
        '
        Me.rodapeCima.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.rodapeCodigoPagina, Me.ToolStripStatusLabel3, Me.rodapeExistePaginaActualizada, Me.ToolStripStatusLabel1, Me.legendaReponsavel, Me.ToolStripStatusLabel4, Me.rodapeControlaHoras})
        Me.rodapeCima.Location = New System.Drawing.Point(0, 639)
        Me.rodapeCima.Name = "rodapeCima"
        Me.rodapeCima.Size = New System.Drawing.Size(1326, 22)
        Me.rodapeCima.TabIndex = 34
        Me.rodapeCima.Text = "StatusStrip1"
        Me.rodapeCima.Visible = False
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(49, 17)
        Me.ToolStripStatusLabel2.Text = "Página: "
        '
        'rodapeCodigoPagina
        '
        Me.rodapeCodigoPagina.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoPagina.Name = "rodapeCodigoPagina"
        Me.rodapeCodigoPagina.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoPagina.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(141, 17)
        Me.ToolStripStatusLabel3.Text = "There are page for today: "
        '
        'rodapeExistePaginaActualizada
        '
        Me.rodapeExistePaginaActualizada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeExistePaginaActualizada.Name = "rodapeExistePaginaActualizada"
        Me.rodapeExistePaginaActualizada.Size = New System.Drawing.Size(42, 17)
        Me.rodapeExistePaginaActualizada.Text = "Empty"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(102, 17)
        Me.ToolStripStatusLabel1.Text = "    O Responsável: "
        '
        'legendaReponsavel
        '
        Me.legendaReponsavel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaReponsavel.Name = "legendaReponsavel"
        Me.legendaReponsavel.Size = New System.Drawing.Size(36, 17)
        Me.legendaReponsavel.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(102, 17)
        Me.ToolStripStatusLabel4.Text = "   Controla Horas: "
        '
        'rodapeControlaHoras
        '
        Me.rodapeControlaHoras.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeControlaHoras.Name = "rodapeControlaHoras"
        Me.rodapeControlaHoras.Size = New System.Drawing.Size(36, 17)
        Me.rodapeControlaHoras.Text = "Vazio"
        '
        'Tabela_Funcionario
        '
        Me.Tabela_Funcionario.AllowUserToAddRows = False
        Me.Tabela_Funcionario.AllowUserToDeleteRows = False
        Me.Tabela_Funcionario.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Tabela_Funcionario.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Tabela_Funcionario.BackgroundColor = System.Drawing.Color.White
        Me.Tabela_Funcionario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tabela_Funcionario.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabela_Funcionario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Tabela_Funcionario.ColumnHeadersHeight = 22
        Me.Tabela_Funcionario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column8, Me.Column6, Me.Column4, Me.Column5, Me.Column7, Me.Column9})
        Me.Tabela_Funcionario.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tabela_Funcionario.DefaultCellStyle = DataGridViewCellStyle3
        Me.Tabela_Funcionario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabela_Funcionario.DoubleBuffered = True
        Me.Tabela_Funcionario.EnableHeadersVisualStyles = False
        Me.Tabela_Funcionario.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.Tabela_Funcionario.HeaderForeColor = System.Drawing.Color.White
        Me.Tabela_Funcionario.Location = New System.Drawing.Point(0, 0)
        Me.Tabela_Funcionario.Name = "Tabela_Funcionario"
        Me.Tabela_Funcionario.ReadOnly = True
        Me.Tabela_Funcionario.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabela_Funcionario.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Tabela_Funcionario.RowHeadersVisible = False
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tabela_Funcionario.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Tabela_Funcionario.RowTemplate.Height = 27
        Me.Tabela_Funcionario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Tabela_Funcionario.Size = New System.Drawing.Size(1326, 661)
        Me.Tabela_Funcionario.TabIndex = 0
        '
        'Column1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column1.HeaderText = "Nº"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 45
        '
        'Column2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle7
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
        Me.Column3.Width = 400
        '
        'Column8
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column8.HeaderText = "DATA"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 110
        '
        'Column6
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column6.HeaderText = "PRODUTOS"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 90
        '
        'Column4
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column4.HeaderText = "EXECUÇÃO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 90
        '
        'Column5
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column5.HeaderText = "HISTÓRICO"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 450
        '
        'Column7
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column7.HeaderText = "TaxaExecussao"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column9
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column9.HeaderText = "Confirmado"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 661)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1326, 38)
        Me.Panel5.TabIndex = 1
        Me.Panel5.Visible = False
        '
        'panelPaginaLivro
        '
        Me.panelPaginaLivro.BackColor = System.Drawing.Color.White
        Me.panelPaginaLivro.Controls.Add(Me.Panel4)
        Me.panelPaginaLivro.Controls.Add(Me.Panel3)
        Me.panelPaginaLivro.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelPaginaLivro.Location = New System.Drawing.Point(0, 0)
        Me.panelPaginaLivro.Name = "panelPaginaLivro"
        Me.panelPaginaLivro.Size = New System.Drawing.Size(1326, 53)
        Me.panelPaginaLivro.TabIndex = 23
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.botaoVerHistorico)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(766, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(560, 53)
        Me.Panel4.TabIndex = 37
        '
        'botaoVerHistorico
        '
        Me.botaoVerHistorico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVerHistorico.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoVerHistorico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoVerHistorico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoVerHistorico.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVerHistorico.ForeColor = System.Drawing.Color.Black
        Me.botaoVerHistorico.Image = CType(resources.GetObject("botaoVerHistorico.Image"), System.Drawing.Image)
        Me.botaoVerHistorico.Location = New System.Drawing.Point(21, 6)
        Me.botaoVerHistorico.Name = "botaoVerHistorico"
        Me.botaoVerHistorico.Size = New System.Drawing.Size(146, 41)
        Me.botaoVerHistorico.TabIndex = 42
        Me.botaoVerHistorico.Text = "Ver Histórico"
        Me.botaoVerHistorico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoVerHistorico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoVerHistorico.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.botaoVerPreInventario)
        Me.Panel3.Controls.Add(Me.botaoVerInventario)
        Me.Panel3.Controls.Add(Me.botaoExcluir)
        Me.Panel3.Controls.Add(Me.botaoEditar)
        Me.Panel3.Controls.Add(Me.botaoRubricar2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(766, 53)
        Me.Panel3.TabIndex = 36
        '
        'botaoVerPreInventario
        '
        Me.botaoVerPreInventario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVerPreInventario.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoVerPreInventario.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoVerPreInventario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoVerPreInventario.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVerPreInventario.ForeColor = System.Drawing.Color.Black
        Me.botaoVerPreInventario.Image = CType(resources.GetObject("botaoVerPreInventario.Image"), System.Drawing.Image)
        Me.botaoVerPreInventario.Location = New System.Drawing.Point(353, 5)
        Me.botaoVerPreInventario.Name = "botaoVerPreInventario"
        Me.botaoVerPreInventario.Size = New System.Drawing.Size(160, 41)
        Me.botaoVerPreInventario.TabIndex = 48
        Me.botaoVerPreInventario.Text = "Pré-Inventário"
        Me.botaoVerPreInventario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoVerPreInventario.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoVerPreInventario.UseVisualStyleBackColor = True
        '
        'botaoVerInventario
        '
        Me.botaoVerInventario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoVerInventario.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoVerInventario.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoVerInventario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoVerInventario.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVerInventario.ForeColor = System.Drawing.Color.Black
        Me.botaoVerInventario.Image = CType(resources.GetObject("botaoVerInventario.Image"), System.Drawing.Image)
        Me.botaoVerInventario.Location = New System.Drawing.Point(519, 5)
        Me.botaoVerInventario.Name = "botaoVerInventario"
        Me.botaoVerInventario.Size = New System.Drawing.Size(131, 41)
        Me.botaoVerInventario.TabIndex = 47
        Me.botaoVerInventario.Text = "Inventário"
        Me.botaoVerInventario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoVerInventario.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoVerInventario.UseVisualStyleBackColor = True
        '
        'botaoExcluir
        '
        Me.botaoExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoExcluir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoExcluir.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExcluir.ForeColor = System.Drawing.Color.Black
        Me.botaoExcluir.Image = CType(resources.GetObject("botaoExcluir.Image"), System.Drawing.Image)
        Me.botaoExcluir.Location = New System.Drawing.Point(115, 5)
        Me.botaoExcluir.Name = "botaoExcluir"
        Me.botaoExcluir.Size = New System.Drawing.Size(109, 41)
        Me.botaoExcluir.TabIndex = 46
        Me.botaoExcluir.Text = "Excluir"
        Me.botaoExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoExcluir.UseVisualStyleBackColor = True
        '
        'botaoEditar
        '
        Me.botaoEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoEditar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoEditar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditar.ForeColor = System.Drawing.Color.Black
        Me.botaoEditar.Image = CType(resources.GetObject("botaoEditar.Image"), System.Drawing.Image)
        Me.botaoEditar.Location = New System.Drawing.Point(230, 5)
        Me.botaoEditar.Name = "botaoEditar"
        Me.botaoEditar.Size = New System.Drawing.Size(117, 41)
        Me.botaoEditar.TabIndex = 45
        Me.botaoEditar.Text = "Executar"
        Me.botaoEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoEditar.UseVisualStyleBackColor = True
        '
        'botaoRubricar2
        '
        Me.botaoRubricar2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoRubricar2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoRubricar2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoRubricar2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoRubricar2.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoRubricar2.ForeColor = System.Drawing.Color.Black
        Me.botaoRubricar2.Image = CType(resources.GetObject("botaoRubricar2.Image"), System.Drawing.Image)
        Me.botaoRubricar2.Location = New System.Drawing.Point(5, 5)
        Me.botaoRubricar2.Name = "botaoRubricar2"
        Me.botaoRubricar2.Size = New System.Drawing.Size(104, 41)
        Me.botaoRubricar2.TabIndex = 43
        Me.botaoRubricar2.Text = "Novo"
        Me.botaoRubricar2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoRubricar2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoRubricar2.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "EditarB24.png")
        Me.ImageList1.Images.SetKeyName(1, "BomVerdeA24.png")
        Me.ImageList1.Images.SetKeyName(2, "CalandarioA24.png")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.REcarregarToolStripMenuItem, Me.PréInventárioToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(235, 64)
        '
        'REcarregarToolStripMenuItem
        '
        Me.REcarregarToolStripMenuItem.Image = CType(resources.GetObject("REcarregarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.REcarregarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.REcarregarToolStripMenuItem.Name = "REcarregarToolStripMenuItem"
        Me.REcarregarToolStripMenuItem.Size = New System.Drawing.Size(234, 30)
        Me.REcarregarToolStripMenuItem.Text = "Recarregar Tabela"
        '
        'PréInventárioToolStripMenuItem
        '
        Me.PréInventárioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapePreInventarioVertical, Me.rodapePreInventarioHorizontal})
        Me.PréInventárioToolStripMenuItem.Name = "PréInventárioToolStripMenuItem"
        Me.PréInventárioToolStripMenuItem.Size = New System.Drawing.Size(234, 30)
        Me.PréInventárioToolStripMenuItem.Text = "Pré-Inventário"
        '
        'rodapePreInventarioVertical
        '
        Me.rodapePreInventarioVertical.Name = "rodapePreInventarioVertical"
        Me.rodapePreInventarioVertical.Size = New System.Drawing.Size(180, 26)
        Me.rodapePreInventarioVertical.Text = "Vertical"
        '
        'rodapePreInventarioHorizontal
        '
        Me.rodapePreInventarioHorizontal.Name = "rodapePreInventarioHorizontal"
        Me.rodapePreInventarioHorizontal.Size = New System.Drawing.Size(180, 26)
        Me.rodapePreInventarioHorizontal.Text = "Horizontal"
        '
        'Fz01Inventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Fz01Inventario"
        Me.Size = New System.Drawing.Size(1326, 752)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.rodapeCima.ResumeLayout(False)
        Me.rodapeCima.PerformLayout()
        CType(Me.Tabela_Funcionario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelPaginaLivro.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents rodapeCima As StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoPagina As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents rodapeExistePaginaActualizada As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents legendaReponsavel As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents rodapeControlaHoras As ToolStripStatusLabel
    Friend WithEvents Tabela_Funcionario As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Panel5 As Panel
    Friend WithEvents panelPaginaLivro As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents botaoVerHistorico As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents botaoVerPreInventario As Button
    Friend WithEvents botaoVerInventario As Button
    Friend WithEvents botaoExcluir As Button
    Friend WithEvents botaoEditar As Button
    Friend WithEvents botaoRubricar2 As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents REcarregarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapeCaminho As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Public WithEvents rodapeusername As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapeNomeCompletoDoutilizador As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Public WithEvents rodapeCaminhoLogo As ToolStripStatusLabel
    Friend WithEvents PréInventárioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents rodapePreInventarioVertical As ToolStripMenuItem
    Friend WithEvents rodapePreInventarioHorizontal As ToolStripMenuItem
End Class
