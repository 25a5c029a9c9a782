<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzMenuProformas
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
        Me.tabelaProformas = New System.Windows.Forms.DataGridView()
        Me.colunaNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCodigoVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaCodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colunaEstado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoNomeOuNif = New System.Windows.Forms.TextBox()
        Me.textodata1 = New System.Windows.Forms.DateTimePicker()
        Me.textoData2 = New System.Windows.Forms.DateTimePicker()
        Me.botaoNovaProforma = New System.Windows.Forms.Button()
        Me.botaoConverterFT = New System.Windows.Forms.Button()
        Me.botaoConverterFR = New System.Windows.Forms.Button()
        Me.botaoSegundaVia = New System.Windows.Forms.Button()
        Me.botaoRecarregar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.tabelaProformas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabelaProformas
        '
        Me.tabelaProformas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colunaNumero, Me.colunaCodigoVenda, Me.colunaDocumento, Me.colunaData, Me.colunaCliente, Me.colunaTotal, Me.colunaCodigoCliente, Me.colunaEstado})
        Me.tabelaProformas.AllowUserToAddRows = False
        Me.tabelaProformas.AllowUserToDeleteRows = False
        Me.tabelaProformas.BackgroundColor = System.Drawing.Color.White
        Me.tabelaProformas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tabelaProformas.ReadOnly = True
        Me.tabelaProformas.RowHeadersVisible = False
        Me.tabelaProformas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaProformas.MultiSelect = False
        Me.tabelaProformas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaProformas.Name = "tabelaProformas"
        '
        'colunaNumero
        '
        Me.colunaNumero.HeaderText = "Nº"
        Me.colunaNumero.Name = "colunaNumero"
        Me.colunaNumero.ReadOnly = True
        '
        'colunaCodigoVenda
        '
        Me.colunaCodigoVenda.HeaderText = "Código"
        Me.colunaCodigoVenda.Name = "colunaCodigoVenda"
        Me.colunaCodigoVenda.ReadOnly = True
        Me.colunaCodigoVenda.Visible = False
        '
        'colunaDocumento
        '
        Me.colunaDocumento.HeaderText = "Documento"
        Me.colunaDocumento.Name = "colunaDocumento"
        Me.colunaDocumento.ReadOnly = True
        '
        'colunaData
        '
        Me.colunaData.HeaderText = "Data"
        Me.colunaData.Name = "colunaData"
        Me.colunaData.ReadOnly = True
        '
        'colunaCliente
        '
        Me.colunaCliente.HeaderText = "Cliente"
        Me.colunaCliente.Name = "colunaCliente"
        Me.colunaCliente.ReadOnly = True
        '
        'colunaTotal
        '
        Me.colunaTotal.HeaderText = "Total"
        Me.colunaTotal.Name = "colunaTotal"
        Me.colunaTotal.ReadOnly = True
        '
        'colunaCodigoCliente
        '
        Me.colunaCodigoCliente.HeaderText = "Cliente"
        Me.colunaCodigoCliente.Name = "colunaCodigoCliente"
        Me.colunaCodigoCliente.ReadOnly = True
        Me.colunaCodigoCliente.Visible = False
        '
        'colunaEstado
        '
        Me.colunaEstado.HeaderText = "Estado"
        Me.colunaEstado.Name = "colunaEstado"
        Me.colunaEstado.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.textoNomeOuNif)
        Me.Panel1.Controls.Add(Me.textodata1)
        Me.Panel1.Controls.Add(Me.textoData2)
        Me.Panel1.Controls.Add(Me.botaoNovaProforma)
        Me.Panel1.Controls.Add(Me.botaoConverterFT)
        Me.Panel1.Controls.Add(Me.botaoConverterFR)
        Me.Panel1.Controls.Add(Me.botaoSegundaVia)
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
        Me.Label1.Size = New System.Drawing.Size(80, 22)
        Me.Label1.Text = "Nome/NIF:"
        Me.Label1.Name = "Label1"
        '
        'textoNomeOuNif
        '
        Me.textoNomeOuNif.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeOuNif.Location = New System.Drawing.Point(95, 10)
        Me.textoNomeOuNif.Size = New System.Drawing.Size(240, 22)
        Me.textoNomeOuNif.Name = "textoNomeOuNif"
        '
        'textodata1
        '
        Me.textodata1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.textodata1.Location = New System.Drawing.Point(350, 10)
        Me.textodata1.Size = New System.Drawing.Size(120, 22)
        Me.textodata1.Name = "textodata1"
        '
        'textoData2
        '
        Me.textoData2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.textoData2.Location = New System.Drawing.Point(480, 10)
        Me.textoData2.Size = New System.Drawing.Size(120, 22)
        Me.textoData2.Name = "textoData2"
        '
        'botaoNovaProforma
        '
        Me.botaoNovaProforma.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoNovaProforma.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoNovaProforma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoNovaProforma.ForeColor = System.Drawing.Color.White
        Me.botaoNovaProforma.Location = New System.Drawing.Point(10, 50)
        Me.botaoNovaProforma.Size = New System.Drawing.Size(140, 30)
        Me.botaoNovaProforma.Text = "Nova Pró-forma"
        Me.botaoNovaProforma.UseVisualStyleBackColor = False
        Me.botaoNovaProforma.Name = "botaoNovaProforma"
        '
        'botaoConverterFT
        '
        Me.botaoConverterFT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConverterFT.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoConverterFT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoConverterFT.ForeColor = System.Drawing.Color.White
        Me.botaoConverterFT.Location = New System.Drawing.Point(155, 50)
        Me.botaoConverterFT.Size = New System.Drawing.Size(140, 30)
        Me.botaoConverterFT.Text = "Converter em FT"
        Me.botaoConverterFT.UseVisualStyleBackColor = False
        Me.botaoConverterFT.Name = "botaoConverterFT"
        '
        'botaoConverterFR
        '
        Me.botaoConverterFR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConverterFR.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoConverterFR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoConverterFR.ForeColor = System.Drawing.Color.White
        Me.botaoConverterFR.Location = New System.Drawing.Point(300, 50)
        Me.botaoConverterFR.Size = New System.Drawing.Size(140, 30)
        Me.botaoConverterFR.Text = "Converter em FR"
        Me.botaoConverterFR.UseVisualStyleBackColor = False
        Me.botaoConverterFR.Name = "botaoConverterFR"
        '
        'botaoSegundaVia
        '
        Me.botaoSegundaVia.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoSegundaVia.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoSegundaVia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoSegundaVia.ForeColor = System.Drawing.Color.White
        Me.botaoSegundaVia.Location = New System.Drawing.Point(445, 50)
        Me.botaoSegundaVia.Size = New System.Drawing.Size(110, 30)
        Me.botaoSegundaVia.Text = "2ª Via"
        Me.botaoSegundaVia.UseVisualStyleBackColor = False
        Me.botaoSegundaVia.Name = "botaoSegundaVia"
        '
        'botaoRecarregar
        '
        Me.botaoRecarregar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoRecarregar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoRecarregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoRecarregar.ForeColor = System.Drawing.Color.White
        Me.botaoRecarregar.Location = New System.Drawing.Point(560, 50)
        Me.botaoRecarregar.Size = New System.Drawing.Size(110, 30)
        Me.botaoRecarregar.Text = "Recarregar"
        Me.botaoRecarregar.UseVisualStyleBackColor = False
        Me.botaoRecarregar.Name = "botaoRecarregar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeTipoItem})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Text = "Vazio"
        '
        'FzMenuProformas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Size = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.tabelaProformas)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FzMenuProformas"
        CType(Me.tabelaProformas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabelaProformas As System.Windows.Forms.DataGridView
    Friend WithEvents colunaNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCodigoVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaCodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colunaEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textoNomeOuNif As System.Windows.Forms.TextBox
    Friend WithEvents textodata1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents textoData2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents botaoNovaProforma As System.Windows.Forms.Button
    Friend WithEvents botaoConverterFT As System.Windows.Forms.Button
    Friend WithEvents botaoConverterFR As System.Windows.Forms.Button
    Friend WithEvents botaoSegundaVia As System.Windows.Forms.Button
    Friend WithEvents botaoRecarregar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents rodapeTipoItem As System.Windows.Forms.ToolStripStatusLabel
End Class
