<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInventarioREAL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInventarioREAL))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCaminho = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoQuantidadeActual = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.legendaQuantidadeAntida = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoConcluir = New System.Windows.Forms.Button()
        Me.rodape4 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoInventario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoProduto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoPrecoDeCompra = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoDataExpiracao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendnomeProduto = New System.Windows.Forms.Label()
        Me.botaoCancelarForcado = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.rodape4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(463, 326)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.StatusStrip1)
        Me.Panel4.Controls.Add(Me.textoQuantidadeActual)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.legendaQuantidadeAntida)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 36)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(463, 227)
        Me.Panel4.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.rodapeUsername, Me.ToolStripStatusLabel7, Me.rodapeCaminho})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 473)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1087, 22)
        Me.StatusStrip1.TabIndex = 114
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel6.Text = "Username: "
        '
        'rodapeUsername
        '
        Me.rodapeUsername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeUsername.ForeColor = System.Drawing.Color.Red
        Me.rodapeUsername.Name = "rodapeUsername"
        Me.rodapeUsername.Size = New System.Drawing.Size(36, 17)
        Me.rodapeUsername.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel7.Text = "Caminho: "
        '
        'rodapeCaminho
        '
        Me.rodapeCaminho.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCaminho.ForeColor = System.Drawing.Color.Red
        Me.rodapeCaminho.Name = "rodapeCaminho"
        Me.rodapeCaminho.Size = New System.Drawing.Size(28, 17)
        Me.rodapeCaminho.Text = "Vazio"
        '
        'textoQuantidadeActual
        '
        Me.textoQuantidadeActual.BackColor = System.Drawing.SystemColors.Info
        Me.textoQuantidadeActual.Font = New System.Drawing.Font("Century Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoQuantidadeActual.Location = New System.Drawing.Point(9, 153)
        Me.textoQuantidadeActual.Name = "textoQuantidadeActual"
        Me.textoQuantidadeActual.Size = New System.Drawing.Size(443, 66)
        Me.textoQuantidadeActual.TabIndex = 0
        Me.textoQuantidadeActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(445, 45)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "QUANTIDADE EM ARMAZÉM:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaQuantidadeAntida
        '
        Me.legendaQuantidadeAntida.BackColor = System.Drawing.Color.White
        Me.legendaQuantidadeAntida.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaQuantidadeAntida.Location = New System.Drawing.Point(7, 51)
        Me.legendaQuantidadeAntida.Name = "legendaQuantidadeAntida"
        Me.legendaQuantidadeAntida.Size = New System.Drawing.Size(445, 43)
        Me.legendaQuantidadeAntida.TabIndex = 3
        Me.legendaQuantidadeAntida.Text = "0000"
        Me.legendaQuantidadeAntida.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(445, 38)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "QUANTIDADE ACTUAL NO SISTEMA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.botaoCancelarForcado)
        Me.Panel3.Controls.Add(Me.botaoCancelar)
        Me.Panel3.Controls.Add(Me.botaoConcluir)
        Me.Panel3.Controls.Add(Me.rodape4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 263)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(463, 63)
        Me.Panel3.TabIndex = 1
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.Black
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.Location = New System.Drawing.Point(168, 10)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(139, 41)
        Me.botaoCancelar.TabIndex = 117
        Me.botaoCancelar.Text = "CANCELAR"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoCancelar.UseVisualStyleBackColor = True
        '
        'botaoConcluir
        '
        Me.botaoConcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoConcluir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoConcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoConcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoConcluir.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConcluir.ForeColor = System.Drawing.Color.Black
        Me.botaoConcluir.Image = CType(resources.GetObject("botaoConcluir.Image"), System.Drawing.Image)
        Me.botaoConcluir.Location = New System.Drawing.Point(313, 10)
        Me.botaoConcluir.Name = "botaoConcluir"
        Me.botaoConcluir.Size = New System.Drawing.Size(139, 41)
        Me.botaoConcluir.TabIndex = 116
        Me.botaoConcluir.Text = "CONCLUIR"
        Me.botaoConcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoConcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoConcluir.UseVisualStyleBackColor = True
        '
        'rodape4
        '
        Me.rodape4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoInventario, Me.ToolStripStatusLabel2, Me.rodapeCodigoProduto, Me.ToolStripStatusLabel4, Me.rodapeCodigoItem, Me.ToolStripStatusLabel3, Me.textoPrecoDeCompra, Me.ToolStripStatusLabel5, Me.textoDataExpiracao})
        Me.rodape4.Location = New System.Drawing.Point(0, 24)
        Me.rodape4.Name = "rodape4"
        Me.rodape4.Size = New System.Drawing.Size(1032, 22)
        Me.rodape4.TabIndex = 113
        Me.rodape4.Text = "StatusStrip1"
        Me.rodape4.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel1.Text = "Inventário: "
        '
        'rodapeCodigoInventario
        '
        Me.rodapeCodigoInventario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoInventario.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoInventario.Name = "rodapeCodigoInventario"
        Me.rodapeCodigoInventario.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoInventario.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel2.Text = "Produto: "
        '
        'rodapeCodigoProduto
        '
        Me.rodapeCodigoProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoProduto.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoProduto.Name = "rodapeCodigoProduto"
        Me.rodapeCodigoProduto.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoProduto.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel4.Text = "Item: "
        '
        'rodapeCodigoItem
        '
        Me.rodapeCodigoItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoItem.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoItem.Name = "rodapeCodigoItem"
        Me.rodapeCodigoItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoItem.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel3.Text = "Preço: "
        '
        'textoPrecoDeCompra
        '
        Me.textoPrecoDeCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoDeCompra.ForeColor = System.Drawing.Color.Blue
        Me.textoPrecoDeCompra.Name = "textoPrecoDeCompra"
        Me.textoPrecoDeCompra.Size = New System.Drawing.Size(36, 17)
        Me.textoPrecoDeCompra.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel5.Text = "DataExp: "
        '
        'textoDataExpiracao
        '
        Me.textoDataExpiracao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataExpiracao.ForeColor = System.Drawing.Color.Green
        Me.textoDataExpiracao.Name = "textoDataExpiracao"
        Me.textoDataExpiracao.Size = New System.Drawing.Size(36, 17)
        Me.textoDataExpiracao.Text = "Vazio"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.legendnomeProduto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(463, 36)
        Me.Panel2.TabIndex = 5
        '
        'legendnomeProduto
        '
        Me.legendnomeProduto.BackColor = System.Drawing.Color.White
        Me.legendnomeProduto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendnomeProduto.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendnomeProduto.ForeColor = System.Drawing.Color.Blue
        Me.legendnomeProduto.Location = New System.Drawing.Point(0, 0)
        Me.legendnomeProduto.Name = "legendnomeProduto"
        Me.legendnomeProduto.Size = New System.Drawing.Size(463, 36)
        Me.legendnomeProduto.TabIndex = 1
        Me.legendnomeProduto.Text = "Nome do produto"
        Me.legendnomeProduto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botaoCancelarForcado
        '
        Me.botaoCancelarForcado.AutoSize = True
        Me.botaoCancelarForcado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelarForcado.Location = New System.Drawing.Point(9, 38)
        Me.botaoCancelarForcado.Name = "botaoCancelarForcado"
        Me.botaoCancelarForcado.Size = New System.Drawing.Size(131, 13)
        Me.botaoCancelarForcado.TabIndex = 118
        Me.botaoCancelarForcado.TabStop = True
        Me.botaoCancelarForcado.Text = "Forçar saída do Aplicativo"
        '
        'FrmInventarioREAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 326)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmInventarioREAL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Actualização de Estoque"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.rodape4.ResumeLayout(False)
        Me.rodape4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoQuantidadeActual As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents legendaQuantidadeAntida As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents rodape4 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoInventario As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoProduto As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoItem As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents textoPrecoDeCompra As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents textoDataExpiracao As ToolStripStatusLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents legendnomeProduto As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapeCaminho As ToolStripStatusLabel
    Public WithEvents rodapeUsername As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoConcluir As Button
    Friend WithEvents botaoCancelarForcado As LinkLabel
End Class
