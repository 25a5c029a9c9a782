<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FzMenuVendasGestaoFE
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FzMenuVendasGestaoFE))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tabelaVendas = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.botaorecarregar = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoNotaDeCredito2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReenviarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitarEstadoDesteDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorrigirDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaisOpçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarTodosDocumentosPendentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoVisualizarPayloadCompleto = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerDetalhesDesteDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorBanco = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorEntregue = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoContaDaForma = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeGeraLicenca = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorLiquido = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.selectorMostrarTudo = New System.Windows.Forms.CheckBox()
        Me.botaoPesquisar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textodata1 = New System.Windows.Forms.DateTimePicker()
        Me.comboUsername = New System.Windows.Forms.ComboBox()
        Me.textoNomeOuNif = New System.Windows.Forms.TextBox()
        Me.textoData2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.botaoAjuda = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.botaoCorrigir = New System.Windows.Forms.Button()
        Me.botaoVerDetalhes = New System.Windows.Forms.Button()
        Me.botaoEnviar = New System.Windows.Forms.Button()
        Me.botaoSolicitarEstado = New System.Windows.Forms.Button()
        Me.botaoReenviar = New System.Windows.Forms.Button()
        Me.ImagensESTADOAGT = New System.Windows.Forms.ImageList(Me.components)
        Me.MANUTENÇÃOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReenviarDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.tabelaVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabelaVendas)
        Me.Panel1.Controls.Add(Me.StatusStrip1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1392, 779)
        Me.Panel1.TabIndex = 2
        '
        'tabelaVendas
        '
        Me.tabelaVendas.AllowUserToAddRows = False
        Me.tabelaVendas.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tabelaVendas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tabelaVendas.BackgroundColor = System.Drawing.Color.White
        Me.tabelaVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabelaVendas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaVendas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.tabelaVendas.ColumnHeadersHeight = 25
        Me.tabelaVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column9, Me.Column12, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.tabelaVendas.ContextMenuStrip = Me.ContextMenuStrip1
        Me.tabelaVendas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaVendas.DoubleBuffered = True
        Me.tabelaVendas.EnableHeadersVisualStyles = False
        Me.tabelaVendas.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.tabelaVendas.HeaderForeColor = System.Drawing.Color.White
        Me.tabelaVendas.Location = New System.Drawing.Point(0, 55)
        Me.tabelaVendas.Name = "tabelaVendas"
        Me.tabelaVendas.ReadOnly = True
        Me.tabelaVendas.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaVendas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.tabelaVendas.RowHeadersVisible = False
        Me.tabelaVendas.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabelaVendas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.tabelaVendas.RowTemplate.Height = 26
        Me.tabelaVendas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaVendas.Size = New System.Drawing.Size(1392, 611)
        Me.tabelaVendas.TabIndex = 5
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
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nº DA VENDA"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 165
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.HeaderText = "DATA"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "VALOR"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 130
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "NOME DO CLIENTE"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 400
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn7.HeaderText = "ESTADO"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 85
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "IdCliente"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "IdtipoDoc"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Residual"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn9.HeaderText = "REQUISIÇÃO"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 125
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn10.HeaderText = "NO PORTAL"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "FoiNaFE"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "EstadoNaFeFE"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "ValorLiquidoVenda"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "KilapiDado"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "EstadoNaFeJalnevan"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        Me.Column5.Width = 170
        '
        'Column6
        '
        Me.Column6.HeaderText = "ReRquisição"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        Me.Column6.Width = 130
        '
        'Column7
        '
        Me.Column7.HeaderText = "SELO"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column7.Width = 60
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaorecarregar, Me.botaoNotaDeCredito2, Me.ReenviarToolStripMenuItem, Me.SolicitarEstadoDesteDocumentoToolStripMenuItem, Me.CorrigirDocumentoToolStripMenuItem, Me.MaisOpçõesToolStripMenuItem, Me.VerDetalhesDesteDocumentoToolStripMenuItem, Me.MANUTENÇÃOToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(329, 266)
        '
        'botaorecarregar
        '
        Me.botaorecarregar.Image = CType(resources.GetObject("botaorecarregar.Image"), System.Drawing.Image)
        Me.botaorecarregar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaorecarregar.Name = "botaorecarregar"
        Me.botaorecarregar.Size = New System.Drawing.Size(328, 30)
        Me.botaorecarregar.Text = "Recarregar Tabela"
        '
        'botaoNotaDeCredito2
        '
        Me.botaoNotaDeCredito2.Image = CType(resources.GetObject("botaoNotaDeCredito2.Image"), System.Drawing.Image)
        Me.botaoNotaDeCredito2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoNotaDeCredito2.Name = "botaoNotaDeCredito2"
        Me.botaoNotaDeCredito2.Size = New System.Drawing.Size(328, 30)
        Me.botaoNotaDeCredito2.Text = "Enviar Este documento"
        '
        'ReenviarToolStripMenuItem
        '
        Me.ReenviarToolStripMenuItem.Image = CType(resources.GetObject("ReenviarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReenviarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ReenviarToolStripMenuItem.Name = "ReenviarToolStripMenuItem"
        Me.ReenviarToolStripMenuItem.Size = New System.Drawing.Size(328, 30)
        Me.ReenviarToolStripMenuItem.Text = "Reenviar Este documento"
        '
        'SolicitarEstadoDesteDocumentoToolStripMenuItem
        '
        Me.SolicitarEstadoDesteDocumentoToolStripMenuItem.Image = CType(resources.GetObject("SolicitarEstadoDesteDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SolicitarEstadoDesteDocumentoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SolicitarEstadoDesteDocumentoToolStripMenuItem.Name = "SolicitarEstadoDesteDocumentoToolStripMenuItem"
        Me.SolicitarEstadoDesteDocumentoToolStripMenuItem.Size = New System.Drawing.Size(328, 30)
        Me.SolicitarEstadoDesteDocumentoToolStripMenuItem.Text = "Solicitar Estado deste Documento"
        '
        'CorrigirDocumentoToolStripMenuItem
        '
        Me.CorrigirDocumentoToolStripMenuItem.Image = CType(resources.GetObject("CorrigirDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CorrigirDocumentoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CorrigirDocumentoToolStripMenuItem.Name = "CorrigirDocumentoToolStripMenuItem"
        Me.CorrigirDocumentoToolStripMenuItem.Size = New System.Drawing.Size(328, 30)
        Me.CorrigirDocumentoToolStripMenuItem.Text = "Corrigir Documento"
        '
        'MaisOpçõesToolStripMenuItem
        '
        Me.MaisOpçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem, Me.EnviarTodosDocumentosPendentesToolStripMenuItem, Me.botaoVisualizarPayloadCompleto})
        Me.MaisOpçõesToolStripMenuItem.Image = CType(resources.GetObject("MaisOpçõesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MaisOpçõesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MaisOpçõesToolStripMenuItem.Name = "MaisOpçõesToolStripMenuItem"
        Me.MaisOpçõesToolStripMenuItem.Size = New System.Drawing.Size(328, 30)
        Me.MaisOpçõesToolStripMenuItem.Text = "Mais Opções"
        '
        'SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem
        '
        Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.Image = CType(resources.GetObject("SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.Name = "SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem"
        Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.Text = "Solicitar estado de múltiplos Documentos"
        '
        'EnviarTodosDocumentosPendentesToolStripMenuItem
        '
        Me.EnviarTodosDocumentosPendentesToolStripMenuItem.Image = CType(resources.GetObject("EnviarTodosDocumentosPendentesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EnviarTodosDocumentosPendentesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EnviarTodosDocumentosPendentesToolStripMenuItem.Name = "EnviarTodosDocumentosPendentesToolStripMenuItem"
        Me.EnviarTodosDocumentosPendentesToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.EnviarTodosDocumentosPendentesToolStripMenuItem.Text = "Enviar Todos Documentos Pendentes"
        '
        'botaoVisualizarPayloadCompleto
        '
        Me.botaoVisualizarPayloadCompleto.Name = "botaoVisualizarPayloadCompleto"
        Me.botaoVisualizarPayloadCompleto.Size = New System.Drawing.Size(382, 30)
        Me.botaoVisualizarPayloadCompleto.Text = "Viasuliazar Payload Completo"
        '
        'VerDetalhesDesteDocumentoToolStripMenuItem
        '
        Me.VerDetalhesDesteDocumentoToolStripMenuItem.Image = CType(resources.GetObject("VerDetalhesDesteDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerDetalhesDesteDocumentoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VerDetalhesDesteDocumentoToolStripMenuItem.Name = "VerDetalhesDesteDocumentoToolStripMenuItem"
        Me.VerDetalhesDesteDocumentoToolStripMenuItem.Size = New System.Drawing.Size(328, 30)
        Me.VerDetalhesDesteDocumentoToolStripMenuItem.Text = "Ver detalhes deste Documento"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoFormaPagamento, Me.ToolStripStatusLabel2, Me.rodapeCodigoProduto, Me.ToolStripStatusLabel4, Me.rodapeCodigoModulo, Me.ToolStripStatusLabel3, Me.rodapeCodigoTipoDocumento, Me.ToolStripStatusLabel6, Me.rodapeEhServico, Me.ToolStripStatusLabel5, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel7, Me.rodapeTipoItem, Me.ToolStripStatusLabel9, Me.rodapeValorBanco, Me.ToolStripStatusLabel11, Me.rodapeValorEntregue, Me.ToolStripStatusLabel8, Me.rodapeCodigoContaDaForma, Me.ToolStripStatusLabel10, Me.rodapeGeraLicenca, Me.ToolStripStatusLabel12, Me.rodapeValorLiquido})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 666)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1392, 22)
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
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel7.Text = "Item: "
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoItem.ForeColor = System.Drawing.Color.Purple
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoItem.Text = "Vazio"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel9.Text = "Valor Banco:"
        '
        'rodapeValorBanco
        '
        Me.rodapeValorBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorBanco.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorBanco.Name = "rodapeValorBanco"
        Me.rodapeValorBanco.Size = New System.Drawing.Size(36, 17)
        Me.rodapeValorBanco.Text = "Vazio"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(89, 17)
        Me.ToolStripStatusLabel11.Text = "Valor entregue: "
        '
        'rodapeValorEntregue
        '
        Me.rodapeValorEntregue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorEntregue.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorEntregue.Name = "rodapeValorEntregue"
        Me.rodapeValorEntregue.Size = New System.Drawing.Size(36, 17)
        Me.rodapeValorEntregue.Text = "Vazio"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(98, 17)
        Me.ToolStripStatusLabel8.Text = "Conta da Forma: "
        '
        'rodapeCodigoContaDaForma
        '
        Me.rodapeCodigoContaDaForma.Name = "rodapeCodigoContaDaForma"
        Me.rodapeCodigoContaDaForma.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoContaDaForma.Text = "Vazio"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel10.Text = "Licenciar: "
        '
        'rodapeGeraLicenca
        '
        Me.rodapeGeraLicenca.Name = "rodapeGeraLicenca"
        Me.rodapeGeraLicenca.Size = New System.Drawing.Size(34, 17)
        Me.rodapeGeraLicenca.Text = "Vazio"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(73, 17)
        Me.ToolStripStatusLabel12.Text = "Total Venda: "
        '
        'rodapeValorLiquido
        '
        Me.rodapeValorLiquido.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorLiquido.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorLiquido.Name = "rodapeValorLiquido"
        Me.rodapeValorLiquido.Size = New System.Drawing.Size(36, 17)
        Me.rodapeValorLiquido.Text = "Vazio"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 666)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1392, 113)
        Me.Panel3.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1113, 49)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(221, 29)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "DOCUMENTOS NÃO ENVIADOS"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.selectorMostrarTudo)
        Me.GroupBox1.Controls.Add(Me.botaoPesquisar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.textodata1)
        Me.GroupBox1.Controls.Add(Me.comboUsername)
        Me.GroupBox1.Controls.Add(Me.textoNomeOuNif)
        Me.GroupBox1.Controls.Add(Me.textoData2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(879, 113)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opções de pesquisa múltipla"
        '
        'selectorMostrarTudo
        '
        Me.selectorMostrarTudo.AutoSize = True
        Me.selectorMostrarTudo.Location = New System.Drawing.Point(179, 80)
        Me.selectorMostrarTudo.Name = "selectorMostrarTudo"
        Me.selectorMostrarTudo.Size = New System.Drawing.Size(182, 22)
        Me.selectorMostrarTudo.TabIndex = 9
        Me.selectorMostrarTudo.Text = "Mostrar todos documentos"
        Me.selectorMostrarTudo.UseVisualStyleBackColor = True
        '
        'botaoPesquisar
        '
        Me.botaoPesquisar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoPesquisar.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPesquisar.Image = CType(resources.GetObject("botaoPesquisar.Image"), System.Drawing.Image)
        Me.botaoPesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.botaoPesquisar.Location = New System.Drawing.Point(673, 19)
        Me.botaoPesquisar.Name = "botaoPesquisar"
        Me.botaoPesquisar.Size = New System.Drawing.Size(131, 56)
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
        Me.Label1.Size = New System.Drawing.Size(137, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Período:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(411, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 26)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Username:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'comboUsername
        '
        Me.comboUsername.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboUsername.FormattingEnabled = True
        Me.comboUsername.Location = New System.Drawing.Point(411, 49)
        Me.comboUsername.Name = "comboUsername"
        Me.comboUsername.Size = New System.Drawing.Size(256, 26)
        Me.comboUsername.TabIndex = 6
        '
        'textoNomeOuNif
        '
        Me.textoNomeOuNif.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeOuNif.Location = New System.Drawing.Point(179, 48)
        Me.textoNomeOuNif.Name = "textoNomeOuNif"
        Me.textoNomeOuNif.Size = New System.Drawing.Size(226, 26)
        Me.textoNomeOuNif.TabIndex = 5
        '
        'textoData2
        '
        Me.textoData2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoData2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.textoData2.Location = New System.Drawing.Point(6, 80)
        Me.textoData2.Name = "textoData2"
        Me.textoData2.Size = New System.Drawing.Size(137, 26)
        Me.textoData2.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(179, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(254, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Nome ou NIF do Cliente:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.botaoAjuda)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.botaoCorrigir)
        Me.Panel2.Controls.Add(Me.botaoVerDetalhes)
        Me.Panel2.Controls.Add(Me.botaoEnviar)
        Me.Panel2.Controls.Add(Me.botaoSolicitarEstado)
        Me.Panel2.Controls.Add(Me.botaoReenviar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1392, 55)
        Me.Panel2.TabIndex = 0
        '
        'botaoAjuda
        '
        Me.botaoAjuda.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoAjuda.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoAjuda.Image = CType(resources.GetObject("botaoAjuda.Image"), System.Drawing.Image)
        Me.botaoAjuda.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoAjuda.Location = New System.Drawing.Point(730, 8)
        Me.botaoAjuda.Name = "botaoAjuda"
        Me.botaoAjuda.Size = New System.Drawing.Size(123, 41)
        Me.botaoAjuda.TabIndex = 6
        Me.botaoAjuda.Text = "Ajuda"
        Me.botaoAjuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoAjuda.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button1.Location = New System.Drawing.Point(859, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(174, 41)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Solicitar Estado"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'botaoCorrigir
        '
        Me.botaoCorrigir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoCorrigir.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCorrigir.Image = CType(resources.GetObject("botaoCorrigir.Image"), System.Drawing.Image)
        Me.botaoCorrigir.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoCorrigir.Location = New System.Drawing.Point(601, 8)
        Me.botaoCorrigir.Name = "botaoCorrigir"
        Me.botaoCorrigir.Size = New System.Drawing.Size(123, 41)
        Me.botaoCorrigir.TabIndex = 4
        Me.botaoCorrigir.Text = "Corrigir"
        Me.botaoCorrigir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCorrigir.UseVisualStyleBackColor = False
        '
        'botaoVerDetalhes
        '
        Me.botaoVerDetalhes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoVerDetalhes.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoVerDetalhes.Image = CType(resources.GetObject("botaoVerDetalhes.Image"), System.Drawing.Image)
        Me.botaoVerDetalhes.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoVerDetalhes.Location = New System.Drawing.Point(447, 8)
        Me.botaoVerDetalhes.Name = "botaoVerDetalhes"
        Me.botaoVerDetalhes.Size = New System.Drawing.Size(148, 41)
        Me.botaoVerDetalhes.TabIndex = 3
        Me.botaoVerDetalhes.Text = "Ver Detalhes"
        Me.botaoVerDetalhes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoVerDetalhes.UseVisualStyleBackColor = False
        '
        'botaoEnviar
        '
        Me.botaoEnviar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoEnviar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEnviar.Image = CType(resources.GetObject("botaoEnviar.Image"), System.Drawing.Image)
        Me.botaoEnviar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoEnviar.Location = New System.Drawing.Point(6, 8)
        Me.botaoEnviar.Name = "botaoEnviar"
        Me.botaoEnviar.Size = New System.Drawing.Size(109, 41)
        Me.botaoEnviar.TabIndex = 2
        Me.botaoEnviar.Text = "Enviar"
        Me.botaoEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoEnviar.UseVisualStyleBackColor = False
        '
        'botaoSolicitarEstado
        '
        Me.botaoSolicitarEstado.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoSolicitarEstado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoSolicitarEstado.Image = CType(resources.GetObject("botaoSolicitarEstado.Image"), System.Drawing.Image)
        Me.botaoSolicitarEstado.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoSolicitarEstado.Location = New System.Drawing.Point(259, 8)
        Me.botaoSolicitarEstado.Name = "botaoSolicitarEstado"
        Me.botaoSolicitarEstado.Size = New System.Drawing.Size(174, 41)
        Me.botaoSolicitarEstado.TabIndex = 1
        Me.botaoSolicitarEstado.Text = "Solicitar Estado"
        Me.botaoSolicitarEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoSolicitarEstado.UseVisualStyleBackColor = False
        '
        'botaoReenviar
        '
        Me.botaoReenviar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoReenviar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoReenviar.Image = CType(resources.GetObject("botaoReenviar.Image"), System.Drawing.Image)
        Me.botaoReenviar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoReenviar.Location = New System.Drawing.Point(126, 8)
        Me.botaoReenviar.Name = "botaoReenviar"
        Me.botaoReenviar.Size = New System.Drawing.Size(124, 41)
        Me.botaoReenviar.TabIndex = 0
        Me.botaoReenviar.Text = "Reenviar"
        Me.botaoReenviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoReenviar.UseVisualStyleBackColor = False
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
        'MANUTENÇÃOToolStripMenuItem
        '
        Me.MANUTENÇÃOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReenviarDocumentoToolStripMenuItem})
        Me.MANUTENÇÃOToolStripMenuItem.Name = "MANUTENÇÃOToolStripMenuItem"
        Me.MANUTENÇÃOToolStripMenuItem.Size = New System.Drawing.Size(328, 30)
        Me.MANUTENÇÃOToolStripMenuItem.Text = "Manutenção"
        '
        'ReenviarDocumentoToolStripMenuItem
        '
        Me.ReenviarDocumentoToolStripMenuItem.Name = "ReenviarDocumentoToolStripMenuItem"
        Me.ReenviarDocumentoToolStripMenuItem.Size = New System.Drawing.Size(227, 26)
        Me.ReenviarDocumentoToolStripMenuItem.Text = "Reenviar Documento"
        '
        'FzMenuVendasGestaoFE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FzMenuVendasGestaoFE"
        Me.Size = New System.Drawing.Size(1392, 779)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tabelaVendas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents tabelaVendas As Bunifu.Framework.UI.BunifuCustomDataGrid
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
    Friend WithEvents rodapeTipoItem As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents rodapeValorBanco As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As ToolStripStatusLabel
    Friend WithEvents rodapeValorEntregue As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoContaDaForma As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel
    Friend WithEvents rodapeGeraLicenca As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Friend WithEvents rodapeValorLiquido As ToolStripStatusLabel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents botaoPesquisar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents textodata1 As DateTimePicker
    Friend WithEvents comboUsername As ComboBox
    Friend WithEvents textoNomeOuNif As TextBox
    Friend WithEvents textoData2 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents botaoSolicitarEstado As Button
    Friend WithEvents botaoReenviar As Button
    Friend WithEvents botaoEnviar As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents botaorecarregar As ToolStripMenuItem
    Friend WithEvents botaoNotaDeCredito2 As ToolStripMenuItem
    Friend WithEvents ReenviarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SolicitarEstadoDesteDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoVerDetalhes As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents CorrigirDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MaisOpçõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EnviarTodosDocumentosPendentesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerDetalhesDesteDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoCorrigir As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents botaoAjuda As Button
    Friend WithEvents botaoVisualizarPayloadCompleto As ToolStripMenuItem
    Friend WithEvents ImagensESTADOAGT As ImageList
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewImageColumn
    Friend WithEvents selectorMostrarTudo As CheckBox
    Friend WithEvents MANUTENÇÃOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReenviarDocumentoToolStripMenuItem As ToolStripMenuItem
End Class
