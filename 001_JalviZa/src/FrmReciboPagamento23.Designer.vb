<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReciboPagamento23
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
        Me.tabelaDividas = New System.Windows.Forms.DataGridView()
        Me.colunaNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCodigoDetalhe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaDivida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaPagar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.legendaNomeCliente = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.legendaDataEmissaoFactura = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaCodigoRecibo = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboFormaPagamento = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoValorEntregue = New System.Windows.Forms.TextBox()
        Me.legendaTotal = New System.Windows.Forms.Label()
        Me.legendaTroco = New System.Windows.Forms.Label()
        Me.botaoConfirmar = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeCodigoVenda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoKilapiPrincipal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoRecibo = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.tabelaDividas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabelaDividas
        '
        Me.tabelaDividas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colunaNumero, Me.colunaCodigoDetalhe, Me.colunaFactura, Me.colunaData, Me.colunaDivida, Me.colunaPagar})
        Me.tabelaDividas.AllowUserToAddRows = False
        Me.tabelaDividas.AllowUserToDeleteRows = False
        Me.tabelaDividas.BackgroundColor = System.Drawing.Color.White
        Me.tabelaDividas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tabelaDividas.ReadOnly = True
        Me.tabelaDividas.RowHeadersVisible = False
        Me.tabelaDividas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaDividas.MultiSelect = False
        Me.tabelaDividas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaDividas.Name = "tabelaDividas"
        '
        'colunaNumero
        '
        Me.colunaNumero.HeaderText = "Nº"
        Me.colunaNumero.Name = "colunaNumero"
        Me.colunaNumero.ReadOnly = True
        '
        'colunaCodigoDetalhe
        '
        Me.colunaCodigoDetalhe.HeaderText = "Detalhe"
        Me.colunaCodigoDetalhe.Name = "colunaCodigoDetalhe"
        Me.colunaCodigoDetalhe.ReadOnly = True
        Me.colunaCodigoDetalhe.Visible = False
        '
        'colunaFactura
        '
        Me.colunaFactura.HeaderText = "Factura"
        Me.colunaFactura.Name = "colunaFactura"
        Me.colunaFactura.ReadOnly = True
        '
        'colunaData
        '
        Me.colunaData.HeaderText = "Data"
        Me.colunaData.Name = "colunaData"
        Me.colunaData.ReadOnly = True
        '
        'colunaDivida
        '
        Me.colunaDivida.HeaderText = "Dívida"
        Me.colunaDivida.Name = "colunaDivida"
        Me.colunaDivida.ReadOnly = True
        '
        'colunaPagar
        '
        Me.colunaPagar.HeaderText = "A pagar"
        Me.colunaPagar.Name = "colunaPagar"
        Me.colunaPagar.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.legendaNomeCliente)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.legendaDataEmissaoFactura)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.legendaCodigoRecibo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(860, 70)
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Size = New System.Drawing.Size(70, 22)
        Me.Label1.Text = "Cliente:"
        Me.Label1.Name = "Label1"
        '
        'legendaNomeCliente
        '
        Me.legendaNomeCliente.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeCliente.Location = New System.Drawing.Point(85, 10)
        Me.legendaNomeCliente.Size = New System.Drawing.Size(420, 22)
        Me.legendaNomeCliente.Text = "Seleccionar cliente"
        Me.legendaNomeCliente.Name = "legendaNomeCliente"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(520, 10)
        Me.Label2.Size = New System.Drawing.Size(60, 22)
        Me.Label2.Text = "Data:"
        Me.Label2.Name = "Label2"
        '
        'legendaDataEmissaoFactura
        '
        Me.legendaDataEmissaoFactura.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaDataEmissaoFactura.AutoSize = False
        Me.legendaDataEmissaoFactura.Location = New System.Drawing.Point(585, 10)
        Me.legendaDataEmissaoFactura.Size = New System.Drawing.Size(200, 22)
        Me.legendaDataEmissaoFactura.Text = ""
        Me.legendaDataEmissaoFactura.Name = "legendaDataEmissaoFactura"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.AutoSize = False
        Me.Label3.Location = New System.Drawing.Point(10, 40)
        Me.Label3.Size = New System.Drawing.Size(70, 22)
        Me.Label3.Text = "Recibo:"
        Me.Label3.Name = "Label3"
        '
        'legendaCodigoRecibo
        '
        Me.legendaCodigoRecibo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoRecibo.AutoSize = False
        Me.legendaCodigoRecibo.Location = New System.Drawing.Point(85, 40)
        Me.legendaCodigoRecibo.Size = New System.Drawing.Size(420, 22)
        Me.legendaCodigoRecibo.Text = ""
        Me.legendaCodigoRecibo.Name = "legendaCodigoRecibo"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.comboFormaPagamento)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.textoValorEntregue)
        Me.Panel2.Controls.Add(Me.legendaTotal)
        Me.Panel2.Controls.Add(Me.legendaTroco)
        Me.Panel2.Controls.Add(Me.botaoConfirmar)
        Me.Panel2.Controls.Add(Me.botaoCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Size = New System.Drawing.Size(860, 90)
        Me.Panel2.Name = "Panel2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Size = New System.Drawing.Size(160, 22)
        Me.Label4.Text = "Forma de pagamento:"
        Me.Label4.Name = "Label4"
        '
        'comboFormaPagamento
        '
        Me.comboFormaPagamento.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboFormaPagamento.Location = New System.Drawing.Point(175, 8)
        Me.comboFormaPagamento.Size = New System.Drawing.Size(220, 22)
        Me.comboFormaPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFormaPagamento.Name = "comboFormaPagamento"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.AutoSize = False
        Me.Label5.Location = New System.Drawing.Point(10, 45)
        Me.Label5.Size = New System.Drawing.Size(160, 22)
        Me.Label5.Text = "Valor entregue:"
        Me.Label5.Name = "Label5"
        '
        'textoValorEntregue
        '
        Me.textoValorEntregue.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoValorEntregue.Location = New System.Drawing.Point(175, 43)
        Me.textoValorEntregue.Size = New System.Drawing.Size(220, 22)
        Me.textoValorEntregue.Name = "textoValorEntregue"
        '
        'legendaTotal
        '
        Me.legendaTotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotal.AutoSize = False
        Me.legendaTotal.Location = New System.Drawing.Point(420, 10)
        Me.legendaTotal.Size = New System.Drawing.Size(420, 22)
        Me.legendaTotal.Text = ""
        Me.legendaTotal.Name = "legendaTotal"
        '
        'legendaTroco
        '
        Me.legendaTroco.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTroco.AutoSize = False
        Me.legendaTroco.Location = New System.Drawing.Point(420, 45)
        Me.legendaTroco.Size = New System.Drawing.Size(200, 22)
        Me.legendaTroco.Text = ""
        Me.legendaTroco.Name = "legendaTroco"
        '
        'botaoConfirmar
        '
        Me.botaoConfirmar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConfirmar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoConfirmar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoConfirmar.ForeColor = System.Drawing.Color.White
        Me.botaoConfirmar.Location = New System.Drawing.Point(620, 42)
        Me.botaoConfirmar.Size = New System.Drawing.Size(110, 30)
        Me.botaoConfirmar.Text = "CONFIRMAR"
        Me.botaoConfirmar.UseVisualStyleBackColor = False
        Me.botaoConfirmar.Name = "botaoConfirmar"
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.ForeColor = System.Drawing.Color.White
        Me.botaoCancelar.Location = New System.Drawing.Point(735, 42)
        Me.botaoCancelar.Size = New System.Drawing.Size(110, 30)
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.UseVisualStyleBackColor = False
        Me.botaoCancelar.Name = "botaoCancelar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeCodigoVenda, Me.rodapeCodigoCliente, Me.rodapeCodigoKilapiPrincipal, Me.rodapeTipoItem, Me.rodapeCodigoRecibo})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeCodigoVenda
        '
        Me.rodapeCodigoVenda.Name = "rodapeCodigoVenda"
        Me.rodapeCodigoVenda.Text = "Vazio"
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'rodapeCodigoKilapiPrincipal
        '
        Me.rodapeCodigoKilapiPrincipal.Name = "rodapeCodigoKilapiPrincipal"
        Me.rodapeCodigoKilapiPrincipal.Text = "Vazio"
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Text = "Vazio"
        '
        'rodapeCodigoRecibo
        '
        Me.rodapeCodigoRecibo.Name = "rodapeCodigoRecibo"
        Me.rodapeCodigoRecibo.Text = "Vazio"
        '
        'FrmReciboPagamento23
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(860, 540)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.tabelaDividas)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmReciboPagamento23"
        Me.Text = "JALNEVAN/Recibo de Pagamento"
        CType(Me.tabelaDividas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabelaDividas As System.Windows.Forms.DataGridView
    Friend WithEvents colunaNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCodigoDetalhe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaDivida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaPagar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents legendaNomeCliente As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents legendaDataEmissaoFactura As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents legendaCodigoRecibo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comboFormaPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textoValorEntregue As System.Windows.Forms.TextBox
    Friend WithEvents legendaTotal As System.Windows.Forms.Label
    Friend WithEvents legendaTroco As System.Windows.Forms.Label
    Friend WithEvents botaoConfirmar As System.Windows.Forms.Button
    Friend WithEvents botaoCancelar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents rodapeCodigoVenda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCliente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoKilapiPrincipal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeTipoItem As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeCodigoRecibo As System.Windows.Forms.ToolStripStatusLabel
End Class
