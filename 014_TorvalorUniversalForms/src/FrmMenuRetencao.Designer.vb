<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuRetencao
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
        Me.tabelaRetencoes = New System.Windows.Forms.DataGridView()
        Me.colunaNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaDesignacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaTaxa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaActivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaPadrao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoDesignacao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoTaxa = New System.Windows.Forms.TextBox()
        Me.botaoNovo = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.botaoActivar = New System.Windows.Forms.Button()
        Me.botaoPadrao = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeStringDeConexao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.tabelaRetencoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabelaRetencoes
        '
        Me.tabelaRetencoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colunaNumero, Me.colunaCodigo, Me.colunaDesignacao, Me.colunaTaxa, Me.colunaActivo, Me.colunaPadrao})
        Me.tabelaRetencoes.AllowUserToAddRows = False
        Me.tabelaRetencoes.AllowUserToDeleteRows = False
        Me.tabelaRetencoes.BackgroundColor = System.Drawing.Color.White
        Me.tabelaRetencoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tabelaRetencoes.ReadOnly = True
        Me.tabelaRetencoes.RowHeadersVisible = False
        Me.tabelaRetencoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaRetencoes.MultiSelect = False
        Me.tabelaRetencoes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaRetencoes.Name = "tabelaRetencoes"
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
        '
        'colunaDesignacao
        '
        Me.colunaDesignacao.HeaderText = "Designação"
        Me.colunaDesignacao.Name = "colunaDesignacao"
        Me.colunaDesignacao.ReadOnly = True
        '
        'colunaTaxa
        '
        Me.colunaTaxa.HeaderText = "Taxa (%)"
        Me.colunaTaxa.Name = "colunaTaxa"
        Me.colunaTaxa.ReadOnly = True
        '
        'colunaActivo
        '
        Me.colunaActivo.HeaderText = "Activo"
        Me.colunaActivo.Name = "colunaActivo"
        Me.colunaActivo.ReadOnly = True
        '
        'colunaPadrao
        '
        Me.colunaPadrao.HeaderText = "Padrão"
        Me.colunaPadrao.Name = "colunaPadrao"
        Me.colunaPadrao.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.textoDesignacao)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.textoTaxa)
        Me.Panel1.Controls.Add(Me.botaoNovo)
        Me.Panel1.Controls.Add(Me.botaoGravar)
        Me.Panel1.Controls.Add(Me.botaoActivar)
        Me.Panel1.Controls.Add(Me.botaoPadrao)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(760, 90)
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Size = New System.Drawing.Size(90, 22)
        Me.Label1.Text = "Designação:"
        Me.Label1.Name = "Label1"
        '
        'textoDesignacao
        '
        Me.textoDesignacao.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDesignacao.Location = New System.Drawing.Point(105, 10)
        Me.textoDesignacao.Size = New System.Drawing.Size(300, 22)
        Me.textoDesignacao.Name = "textoDesignacao"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(420, 12)
        Me.Label2.Size = New System.Drawing.Size(70, 22)
        Me.Label2.Text = "Taxa (%):"
        Me.Label2.Name = "Label2"
        '
        'textoTaxa
        '
        Me.textoTaxa.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTaxa.Location = New System.Drawing.Point(495, 10)
        Me.textoTaxa.Size = New System.Drawing.Size(80, 22)
        Me.textoTaxa.Name = "textoTaxa"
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
        'botaoGravar
        '
        Me.botaoGravar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.ForeColor = System.Drawing.Color.White
        Me.botaoGravar.Location = New System.Drawing.Point(125, 50)
        Me.botaoGravar.Size = New System.Drawing.Size(110, 30)
        Me.botaoGravar.Text = "Gravar"
        Me.botaoGravar.UseVisualStyleBackColor = False
        Me.botaoGravar.Name = "botaoGravar"
        '
        'botaoActivar
        '
        Me.botaoActivar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoActivar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoActivar.ForeColor = System.Drawing.Color.White
        Me.botaoActivar.Location = New System.Drawing.Point(240, 50)
        Me.botaoActivar.Size = New System.Drawing.Size(160, 30)
        Me.botaoActivar.Text = "Activar/Desactivar"
        Me.botaoActivar.UseVisualStyleBackColor = False
        Me.botaoActivar.Name = "botaoActivar"
        '
        'botaoPadrao
        '
        Me.botaoPadrao.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPadrao.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoPadrao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoPadrao.ForeColor = System.Drawing.Color.White
        Me.botaoPadrao.Location = New System.Drawing.Point(405, 50)
        Me.botaoPadrao.Size = New System.Drawing.Size(170, 30)
        Me.botaoPadrao.Text = "Padrão sim/não"
        Me.botaoPadrao.UseVisualStyleBackColor = False
        Me.botaoPadrao.Name = "botaoPadrao"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeStringDeConexao, Me.rodapeCodigoRetencao})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeStringDeConexao
        '
        Me.rodapeStringDeConexao.Name = "rodapeStringDeConexao"
        Me.rodapeStringDeConexao.Text = "Vazio"
        '
        'rodapeCodigoRetencao
        '
        Me.rodapeCodigoRetencao.Name = "rodapeCodigoRetencao"
        Me.rodapeCodigoRetencao.Text = "Vazio"
        '
        'FrmMenuRetencao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.tabelaRetencoes)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmMenuRetencao"
        Me.Text = "JALNEVAN/Tipos de retenção na fonte"
        CType(Me.tabelaRetencoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabelaRetencoes As System.Windows.Forms.DataGridView
    Friend WithEvents colunaNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaDesignacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaTaxa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaActivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaPadrao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textoDesignacao As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textoTaxa As System.Windows.Forms.TextBox
    Friend WithEvents botaoNovo As System.Windows.Forms.Button
    Friend WithEvents botaoGravar As System.Windows.Forms.Button
    Friend WithEvents botaoActivar As System.Windows.Forms.Button
    Friend WithEvents botaoPadrao As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Public WithEvents rodapeStringDeConexao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoRetencao As System.Windows.Forms.ToolStripStatusLabel
End Class
