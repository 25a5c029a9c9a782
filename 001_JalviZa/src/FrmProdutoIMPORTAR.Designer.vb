Namespace Global.Torvalor.ACCESS
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmProdutoIMPORTAR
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
            Me.tabelaProdutos = New System.Windows.Forms.DataGridView()
            Me.colunaNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Me.colunaDesignacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Me.colunaPreco = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Me.colunaServico = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.botaoEscolher = New System.Windows.Forms.Button()
            Me.legendaFicheiro = New System.Windows.Forms.Label()
            Me.botaoImportar = New System.Windows.Forms.Button()
            Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
            Me.rodapeStringDeConexaoRemotaAccess = New System.Windows.Forms.ToolStripStatusLabel()
            CType(Me.tabelaProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel1.SuspendLayout()
            Me.StatusStrip1.SuspendLayout()
            Me.SuspendLayout()
            '
            'tabelaProdutos
            '
            Me.tabelaProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colunaNumero, Me.colunaDesignacao, Me.colunaPreco, Me.colunaServico})
            Me.tabelaProdutos.AllowUserToAddRows = False
            Me.tabelaProdutos.AllowUserToDeleteRows = False
            Me.tabelaProdutos.BackgroundColor = System.Drawing.Color.White
            Me.tabelaProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.tabelaProdutos.ReadOnly = True
            Me.tabelaProdutos.RowHeadersVisible = False
            Me.tabelaProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.tabelaProdutos.MultiSelect = False
            Me.tabelaProdutos.Dock = System.Windows.Forms.DockStyle.Fill
            Me.tabelaProdutos.Name = "tabelaProdutos"
            '
            'colunaNumero
            '
            Me.colunaNumero.HeaderText = "Nº"
            Me.colunaNumero.Name = "colunaNumero"
            Me.colunaNumero.ReadOnly = True
            '
            'colunaDesignacao
            '
            Me.colunaDesignacao.HeaderText = "Designação"
            Me.colunaDesignacao.Name = "colunaDesignacao"
            Me.colunaDesignacao.ReadOnly = True
            '
            'colunaPreco
            '
            Me.colunaPreco.HeaderText = "Preço de venda"
            Me.colunaPreco.Name = "colunaPreco"
            Me.colunaPreco.ReadOnly = True
            '
            'colunaServico
            '
            Me.colunaServico.HeaderText = "Serviço"
            Me.colunaServico.Name = "colunaServico"
            Me.colunaServico.ReadOnly = True
            '
            'Panel1
            '
            Me.Panel1.Controls.Add(Me.botaoEscolher)
        Me.Panel1.Controls.Add(Me.legendaFicheiro)
        Me.Panel1.Controls.Add(Me.botaoImportar)
            Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
            Me.Panel1.Size = New System.Drawing.Size(860, 60)
            Me.Panel1.Name = "Panel1"
            '
            'botaoEscolher
            '
            Me.botaoEscolher.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.botaoEscolher.BackColor = System.Drawing.Color.SeaGreen
            Me.botaoEscolher.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.botaoEscolher.ForeColor = System.Drawing.Color.White
            Me.botaoEscolher.Location = New System.Drawing.Point(10, 15)
            Me.botaoEscolher.Size = New System.Drawing.Size(160, 30)
            Me.botaoEscolher.Text = "Escolher ficheiro"
            Me.botaoEscolher.UseVisualStyleBackColor = False
            Me.botaoEscolher.Name = "botaoEscolher"
            '
            'legendaFicheiro
            '
            Me.legendaFicheiro.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.legendaFicheiro.AutoSize = False
            Me.legendaFicheiro.Location = New System.Drawing.Point(180, 20)
            Me.legendaFicheiro.Size = New System.Drawing.Size(480, 22)
            Me.legendaFicheiro.Text = ""
            Me.legendaFicheiro.Name = "legendaFicheiro"
            '
            'botaoImportar
            '
            Me.botaoImportar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.botaoImportar.BackColor = System.Drawing.Color.SeaGreen
            Me.botaoImportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.botaoImportar.ForeColor = System.Drawing.Color.White
            Me.botaoImportar.Location = New System.Drawing.Point(700, 15)
            Me.botaoImportar.Size = New System.Drawing.Size(130, 30)
            Me.botaoImportar.Text = "Importar"
            Me.botaoImportar.UseVisualStyleBackColor = False
            Me.botaoImportar.Name = "botaoImportar"
            '
            'StatusStrip1
            '
            Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeStringDeConexaoRemotaAccess})
            Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.StatusStrip1.Visible = False
            Me.StatusStrip1.Name = "StatusStrip1"
            '
            'rodapeStringDeConexaoRemotaAccess
            '
            Me.rodapeStringDeConexaoRemotaAccess.Name = "rodapeStringDeConexaoRemotaAccess"
            Me.rodapeStringDeConexaoRemotaAccess.Text = "Vazio"
            '
            'FrmProdutoIMPORTAR
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BackColor = System.Drawing.Color.White
            Me.ClientSize = New System.Drawing.Size(860, 520)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Controls.Add(Me.tabelaProdutos)
            Me.Controls.Add(Me.Panel1)
            Me.Controls.Add(Me.StatusStrip1)
            Me.Name = "FrmProdutoIMPORTAR"
            Me.Text = "JALNEVAN/Importar produtos"
            CType(Me.tabelaProdutos, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Panel1.ResumeLayout(False)
            Me.Panel1.PerformLayout()
            Me.StatusStrip1.ResumeLayout(False)
            Me.StatusStrip1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents tabelaProdutos As System.Windows.Forms.DataGridView
        Friend WithEvents colunaNumero As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colunaDesignacao As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colunaPreco As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colunaServico As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents botaoEscolher As System.Windows.Forms.Button
        Friend WithEvents legendaFicheiro As System.Windows.Forms.Label
        Friend WithEvents botaoImportar As System.Windows.Forms.Button
        Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
        Friend WithEvents rodapeStringDeConexaoRemotaAccess As System.Windows.Forms.ToolStripStatusLabel
    End Class
End Namespace
