<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMunicipios
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tabela = New System.Windows.Forms.DataGridView()
        Me.contentorTOPO = New System.Windows.Forms.FlowLayoutPanel()
        Me.botaoNovo = New System.Windows.Forms.Button()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoExcluir = New System.Windows.Forms.Button()
        Me.contentorCentralCONTEUDO = New System.Windows.Forms.FlowLayoutPanel()
        Me.comboProvincia = New System.Windows.Forms.ComboBox()
        Me.textoDesignacao = New System.Windows.Forms.TextBox()
        Me.selectorCapital = New System.Windows.Forms.CheckBox()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.rodape = New System.Windows.Forms.StatusStrip()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoProvinciaEmGestao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoMunicipio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Tabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabela.AllowUserToAddRows = False
        Me.Tabela.ReadOnly = True
        Me.Tabela.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Tabela.MultiSelect = False
        Me.Tabela.ColumnCount = 5
        Me.Tabela.Columns(0).HeaderText = "Nº"
        Me.Tabela.Columns(1).Visible = False
        Me.Tabela.Columns(2).HeaderText = "DESIGNAÇÃO"
        Me.Tabela.Columns(3).HeaderText = "PROVÍNCIA"
        Me.Tabela.Columns(4).HeaderText = "CAPITAL"
        Me.contentorTOPO.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTOPO.Height = 36
        Me.botaoNovo.Text = "Novo"
        Me.botaoEditar.Text = "Editar"
        Me.botaoExcluir.Text = "Excluir"
        Me.contentorTOPO.Controls.AddRange(New System.Windows.Forms.Control() {Me.botaoNovo, Me.botaoEditar, Me.botaoExcluir})
        Me.contentorCentralCONTEUDO.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorCentralCONTEUDO.Height = 36
        Me.contentorCentralCONTEUDO.Visible = False
        Me.comboProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboProvincia.Width = 180
        Me.textoDesignacao.Width = 220
        Me.selectorCapital.Text = "Capital"
        Me.botaoGravar.Text = "Gravar"
        Me.botaoCancelar.Text = "Cancelar"
        Me.contentorCentralCONTEUDO.Controls.AddRange(New System.Windows.Forms.Control() {Me.comboProvincia, Me.textoDesignacao, Me.selectorCapital, Me.botaoGravar, Me.botaoCancelar})
        Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeStringDeConexao, Me.rodapeCodigoProvinciaEmGestao, Me.rodapeCodigoMunicipio})
        Me.rodape.Visible = False
        Me.rodapeCodigoMunicipio.Text = "Novo"
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.Tabela)
        Me.Controls.Add(Me.contentorCentralCONTEUDO)
        Me.Controls.Add(Me.contentorTOPO)
        Me.Controls.Add(Me.rodape)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNEVAN/Gestão de Municípios"
    End Sub

    Friend WithEvents Tabela As DataGridView
    Friend WithEvents contentorTOPO As FlowLayoutPanel
    Friend WithEvents botaoNovo As Button
    Friend WithEvents botaoEditar As Button
    Friend WithEvents botaoExcluir As Button
    Friend WithEvents contentorCentralCONTEUDO As FlowLayoutPanel
    Friend WithEvents comboProvincia As ComboBox
    Friend WithEvents textoDesignacao As TextBox
    Friend WithEvents selectorCapital As CheckBox
    Friend WithEvents botaoGravar As Button
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents rodape As StatusStrip
    Public WithEvents rodapeStringDeConexao As ToolStripStatusLabel
    Public WithEvents rodapeCodigoProvinciaEmGestao As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoMunicipio As ToolStripStatusLabel
End Class
