<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzMenuClientes
    Inherits System.Windows.Forms.UserControl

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
        Me.tabelaClientes = New System.Windows.Forms.DataGridView()
        Me.colunaNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaNIF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaTelefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCategoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaContabilidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoNomeOuNif = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboCategoria = New System.Windows.Forms.ComboBox()
        Me.botaoNovo = New System.Windows.Forms.Button()
        Me.botaoEditar = New System.Windows.Forms.Button()
        Me.botaoExcluir = New System.Windows.Forms.Button()
        Me.botaoCategorias = New System.Windows.Forms.Button()
        Me.botaoExtracto = New System.Windows.Forms.Button()
        Me.botaoRecarregar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeConexaoPrincipal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeaPInif = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernamePortal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeSenha = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernameLogado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminhoLogo = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.tabelaClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabelaClientes
        '
        Me.tabelaClientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colunaNumero, Me.colunaCodigo, Me.colunaNome, Me.colunaNIF, Me.colunaTelefone, Me.colunaCidade, Me.colunaCategoria, Me.colunaContabilidade})
        Me.tabelaClientes.AllowUserToAddRows = False
        Me.tabelaClientes.AllowUserToDeleteRows = False
        Me.tabelaClientes.BackgroundColor = System.Drawing.Color.White
        Me.tabelaClientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tabelaClientes.ReadOnly = True
        Me.tabelaClientes.RowHeadersVisible = False
        Me.tabelaClientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaClientes.MultiSelect = False
        Me.tabelaClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaClientes.Name = "tabelaClientes"
        '
        'colunaNumero
        '
        Me.colunaNumero.HeaderText = "Nº"
        Me.colunaNumero.Name = "colunaNumero"
        Me.colunaNumero.ReadOnly = True
        '
        'colunaCodigo
        '
        Me.colunaCodigo.HeaderText = "Código"
        Me.colunaCodigo.Name = "colunaCodigo"
        Me.colunaCodigo.ReadOnly = True
        Me.colunaCodigo.Visible = False
        '
        'colunaNome
        '
        Me.colunaNome.HeaderText = "Nome"
        Me.colunaNome.Name = "colunaNome"
        Me.colunaNome.ReadOnly = True
        '
        'colunaNIF
        '
        Me.colunaNIF.HeaderText = "NIF"
        Me.colunaNIF.Name = "colunaNIF"
        Me.colunaNIF.ReadOnly = True
        '
        'colunaTelefone
        '
        Me.colunaTelefone.HeaderText = "Telefone"
        Me.colunaTelefone.Name = "colunaTelefone"
        Me.colunaTelefone.ReadOnly = True
        '
        'colunaCidade
        '
        Me.colunaCidade.HeaderText = "Cidade"
        Me.colunaCidade.Name = "colunaCidade"
        Me.colunaCidade.ReadOnly = True
        '
        'colunaCategoria
        '
        Me.colunaCategoria.HeaderText = "Categoria"
        Me.colunaCategoria.Name = "colunaCategoria"
        Me.colunaCategoria.ReadOnly = True
        '
        'colunaContabilidade
        '
        Me.colunaContabilidade.HeaderText = "Contabilidade"
        Me.colunaContabilidade.Name = "colunaContabilidade"
        Me.colunaContabilidade.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.textoNomeOuNif)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.comboCategoria)
        Me.Panel1.Controls.Add(Me.botaoNovo)
        Me.Panel1.Controls.Add(Me.botaoEditar)
        Me.Panel1.Controls.Add(Me.botaoExcluir)
        Me.Panel1.Controls.Add(Me.botaoCategorias)
        Me.Panel1.Controls.Add(Me.botaoExtracto)
        Me.Panel1.Controls.Add(Me.botaoRecarregar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(1000, 90)
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Size = New System.Drawing.Size(60, 22)
        Me.Label1.Text = "Nome:"
        Me.Label1.Name = "Label1"
        '
        'textoNomeOuNif
        '
        Me.textoNomeOuNif.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeOuNif.Location = New System.Drawing.Point(75, 10)
        Me.textoNomeOuNif.Size = New System.Drawing.Size(260, 22)
        Me.textoNomeOuNif.Name = "textoNomeOuNif"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(350, 12)
        Me.Label2.Size = New System.Drawing.Size(80, 22)
        Me.Label2.Text = "Categoria:"
        Me.Label2.Name = "Label2"
        '
        'comboCategoria
        '
        Me.comboCategoria.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCategoria.Location = New System.Drawing.Point(435, 10)
        Me.comboCategoria.Size = New System.Drawing.Size(220, 22)
        Me.comboCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboCategoria.Name = "comboCategoria"
        '
        'botaoNovo
        '
        Me.botaoNovo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoNovo.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoNovo.ForeColor = System.Drawing.Color.White
        Me.botaoNovo.Location = New System.Drawing.Point(10, 50)
        Me.botaoNovo.Size = New System.Drawing.Size(110, 30)
        Me.botaoNovo.Text = "Novo"
        Me.botaoNovo.UseVisualStyleBackColor = False
        Me.botaoNovo.Name = "botaoNovo"
        '
        'botaoEditar
        '
        Me.botaoEditar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoEditar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoEditar.ForeColor = System.Drawing.Color.White
        Me.botaoEditar.Location = New System.Drawing.Point(125, 50)
        Me.botaoEditar.Size = New System.Drawing.Size(110, 30)
        Me.botaoEditar.Text = "Editar"
        Me.botaoEditar.UseVisualStyleBackColor = False
        Me.botaoEditar.Name = "botaoEditar"
        '
        'botaoExcluir
        '
        Me.botaoExcluir.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExcluir.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoExcluir.ForeColor = System.Drawing.Color.White
        Me.botaoExcluir.Location = New System.Drawing.Point(240, 50)
        Me.botaoExcluir.Size = New System.Drawing.Size(110, 30)
        Me.botaoExcluir.Text = "Excluir"
        Me.botaoExcluir.UseVisualStyleBackColor = False
        Me.botaoExcluir.Name = "botaoExcluir"
        '
        'botaoCategorias
        '
        Me.botaoCategorias.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCategorias.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoCategorias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCategorias.ForeColor = System.Drawing.Color.White
        Me.botaoCategorias.Location = New System.Drawing.Point(355, 50)
        Me.botaoCategorias.Size = New System.Drawing.Size(130, 30)
        Me.botaoCategorias.Text = "Categorias"
        Me.botaoCategorias.UseVisualStyleBackColor = False
        Me.botaoCategorias.Name = "botaoCategorias"
        '
        'botaoExtracto
        '
        Me.botaoExtracto.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExtracto.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoExtracto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoExtracto.ForeColor = System.Drawing.Color.White
        Me.botaoExtracto.Location = New System.Drawing.Point(490, 50)
        Me.botaoExtracto.Size = New System.Drawing.Size(130, 30)
        Me.botaoExtracto.Text = "Extracto"
        Me.botaoExtracto.UseVisualStyleBackColor = False
        Me.botaoExtracto.Name = "botaoExtracto"
        '
        'botaoRecarregar
        '
        Me.botaoRecarregar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoRecarregar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoRecarregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoRecarregar.ForeColor = System.Drawing.Color.White
        Me.botaoRecarregar.Location = New System.Drawing.Point(625, 50)
        Me.botaoRecarregar.Size = New System.Drawing.Size(130, 30)
        Me.botaoRecarregar.Text = "Recarregar"
        Me.botaoRecarregar.UseVisualStyleBackColor = False
        Me.botaoRecarregar.Name = "botaoRecarregar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeConexaoPrincipal, Me.rodapeaPInif, Me.rodapeUsernamePortal, Me.rodapeSenha, Me.rodapeUsernameLogado, Me.rodapeCaminhoLogo})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeConexaoPrincipal
        '
        Me.rodapeConexaoPrincipal.Name = "rodapeConexaoPrincipal"
        Me.rodapeConexaoPrincipal.Text = "Vazio"
        '
        'rodapeaPInif
        '
        Me.rodapeaPInif.Name = "rodapeaPInif"
        Me.rodapeaPInif.Text = "Vazio"
        '
        'rodapeUsernamePortal
        '
        Me.rodapeUsernamePortal.Name = "rodapeUsernamePortal"
        Me.rodapeUsernamePortal.Text = "Vazio"
        '
        'rodapeSenha
        '
        Me.rodapeSenha.Name = "rodapeSenha"
        Me.rodapeSenha.Text = "Vazio"
        '
        'rodapeUsernameLogado
        '
        Me.rodapeUsernameLogado.Name = "rodapeUsernameLogado"
        Me.rodapeUsernameLogado.Text = "Vazio"
        '
        'rodapeCaminhoLogo
        '
        Me.rodapeCaminhoLogo.Name = "rodapeCaminhoLogo"
        Me.rodapeCaminhoLogo.Text = "Vazio"
        '
        'FzMenuClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Size = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.tabelaClientes)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FzMenuClientes"
        CType(Me.tabelaClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabelaClientes As System.Windows.Forms.DataGridView
    Friend WithEvents colunaNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaNIF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaTelefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCategoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaContabilidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textoNomeOuNif As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents botaoNovo As System.Windows.Forms.Button
    Friend WithEvents botaoEditar As System.Windows.Forms.Button
    Friend WithEvents botaoExcluir As System.Windows.Forms.Button
    Friend WithEvents botaoCategorias As System.Windows.Forms.Button
    Friend WithEvents botaoExtracto As System.Windows.Forms.Button
    Friend WithEvents botaoRecarregar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents rodapeConexaoPrincipal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeaPInif As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeUsernamePortal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeSenha As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeUsernameLogado As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCaminhoLogo As System.Windows.Forms.ToolStripStatusLabel
End Class
