<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FzLinhaDoCexto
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapePrecoUnitario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeQuantidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapePrecoTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNomeUnidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoProduto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoDetalhe = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVenda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoDeItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTemRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.textoNomeTipoDeItem = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.botaoExcluir = New System.Windows.Forms.LinkLabel()
        Me.textoPrecoTotal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.textoQuantidade = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textoPrecoUnitario = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.textoNome = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapePrecoUnitario, Me.ToolStripStatusLabel3, Me.rodapeQuantidade, Me.ToolStripStatusLabel5, Me.rodapePrecoTotal, Me.ToolStripStatusLabel2, Me.rodapeNomeUnidade, Me.ToolStripStatusLabel4, Me.rodapeCodigoProduto, Me.ToolStripStatusLabel6, Me.rodapeCodigoDetalhe, Me.ToolStripStatusLabel7, Me.rodapeCodigoVenda, Me.ToolStripStatusLabel8, Me.rodapeTipoDeItem, Me.ToolStripStatusLabel9, Me.rodapeTemRetencao, Me.ToolStripStatusLabel10, Me.rodapeCodigoTipoDocumento})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 31)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1125, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "\"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(31, 17)
        Me.ToolStripStatusLabel1.Text = "P. U:"
        '
        'rodapePrecoUnitario
        '
        Me.rodapePrecoUnitario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapePrecoUnitario.ForeColor = System.Drawing.Color.Blue
        Me.rodapePrecoUnitario.Name = "rodapePrecoUnitario"
        Me.rodapePrecoUnitario.Size = New System.Drawing.Size(36, 17)
        Me.rodapePrecoUnitario.Text = "Vazio"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(75, 17)
        Me.ToolStripStatusLabel3.Text = "Quantidade: "
        '
        'rodapeQuantidade
        '
        Me.rodapeQuantidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeQuantidade.ForeColor = System.Drawing.Color.Blue
        Me.rodapeQuantidade.Name = "rodapeQuantidade"
        Me.rodapeQuantidade.Size = New System.Drawing.Size(36, 17)
        Me.rodapeQuantidade.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(38, 17)
        Me.ToolStripStatusLabel5.Text = "Total: "
        '
        'rodapePrecoTotal
        '
        Me.rodapePrecoTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapePrecoTotal.ForeColor = System.Drawing.Color.Blue
        Me.rodapePrecoTotal.Name = "rodapePrecoTotal"
        Me.rodapePrecoTotal.Size = New System.Drawing.Size(36, 17)
        Me.rodapePrecoTotal.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(92, 17)
        Me.ToolStripStatusLabel2.Text = "Nome unidade: "
        '
        'rodapeNomeUnidade
        '
        Me.rodapeNomeUnidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNomeUnidade.ForeColor = System.Drawing.Color.Red
        Me.rodapeNomeUnidade.Name = "rodapeNomeUnidade"
        Me.rodapeNomeUnidade.Size = New System.Drawing.Size(36, 17)
        Me.rodapeNomeUnidade.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel4.Text = "Produto: "
        '
        'rodapeCodigoProduto
        '
        Me.rodapeCodigoProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoProduto.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoProduto.Name = "rodapeCodigoProduto"
        Me.rodapeCodigoProduto.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoProduto.Text = "Vazio"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel6.Text = "Id Item:"
        '
        'rodapeCodigoDetalhe
        '
        Me.rodapeCodigoDetalhe.Name = "rodapeCodigoDetalhe"
        Me.rodapeCodigoDetalhe.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoDetalhe.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel7.Text = "Venda:"
        '
        'rodapeCodigoVenda
        '
        Me.rodapeCodigoVenda.Name = "rodapeCodigoVenda"
        Me.rodapeCodigoVenda.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoVenda.Text = "Vazio"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel8.Text = "Tipo Item:"
        '
        'rodapeTipoDeItem
        '
        Me.rodapeTipoDeItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoDeItem.ForeColor = System.Drawing.Color.Blue
        Me.rodapeTipoDeItem.Name = "rodapeTipoDeItem"
        Me.rodapeTipoDeItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoDeItem.Text = "Vazio"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(81, 17)
        Me.ToolStripStatusLabel9.Text = "Tem retenção:"
        '
        'rodapeTemRetencao
        '
        Me.rodapeTemRetencao.Name = "rodapeTemRetencao"
        Me.rodapeTemRetencao.Size = New System.Drawing.Size(33, 17)
        Me.rodapeTemRetencao.Text = "False"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(101, 17)
        Me.ToolStripStatusLabel10.Text = "Tipo documento: "
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoTipoDocumento.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(698, 53)
        Me.Panel1.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.textoNomeTipoDeItem)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.botaoExcluir)
        Me.Panel3.Controls.Add(Me.textoPrecoTotal)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.textoQuantidade)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.textoPrecoUnitario)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 23)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(698, 21)
        Me.Panel3.TabIndex = 14
        '
        'textoNomeTipoDeItem
        '
        Me.textoNomeTipoDeItem.BackColor = System.Drawing.Color.White
        Me.textoNomeTipoDeItem.Dock = System.Windows.Forms.DockStyle.Left
        Me.textoNomeTipoDeItem.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeTipoDeItem.Location = New System.Drawing.Point(578, 0)
        Me.textoNomeTipoDeItem.Name = "textoNomeTipoDeItem"
        Me.textoNomeTipoDeItem.Size = New System.Drawing.Size(73, 21)
        Me.textoNomeTipoDeItem.TabIndex = 28
        Me.textoNomeTipoDeItem.Text = "Vazio"
        Me.textoNomeTipoDeItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.textoNomeTipoDeItem.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(534, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 21)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Item:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
        '
        'botaoExcluir
        '
        Me.botaoExcluir.Dock = System.Windows.Forms.DockStyle.Left
        Me.botaoExcluir.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoExcluir.LinkColor = System.Drawing.Color.Red
        Me.botaoExcluir.Location = New System.Drawing.Point(461, 0)
        Me.botaoExcluir.Name = "botaoExcluir"
        Me.botaoExcluir.Size = New System.Drawing.Size(73, 21)
        Me.botaoExcluir.TabIndex = 26
        Me.botaoExcluir.TabStop = True
        Me.botaoExcluir.Text = "Excluir"
        Me.botaoExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoPrecoTotal
        '
        Me.textoPrecoTotal.BackColor = System.Drawing.Color.White
        Me.textoPrecoTotal.Dock = System.Windows.Forms.DockStyle.Left
        Me.textoPrecoTotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoTotal.Location = New System.Drawing.Point(336, 0)
        Me.textoPrecoTotal.Name = "textoPrecoTotal"
        Me.textoPrecoTotal.Size = New System.Drawing.Size(125, 21)
        Me.textoPrecoTotal.TabIndex = 25
        Me.textoPrecoTotal.Text = "Vazio"
        Me.textoPrecoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(269, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 21)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "TOTAL:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoQuantidade
        '
        Me.textoQuantidade.Dock = System.Windows.Forms.DockStyle.Left
        Me.textoQuantidade.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoQuantidade.LinkColor = System.Drawing.Color.Blue
        Me.textoQuantidade.Location = New System.Drawing.Point(219, 0)
        Me.textoQuantidade.Name = "textoQuantidade"
        Me.textoQuantidade.Size = New System.Drawing.Size(50, 21)
        Me.textoQuantidade.TabIndex = 20
        Me.textoQuantidade.TabStop = True
        Me.textoQuantidade.Text = "Vazio"
        Me.textoQuantidade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(170, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 21)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "QTD:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoPrecoUnitario
        '
        Me.textoPrecoUnitario.BackColor = System.Drawing.Color.White
        Me.textoPrecoUnitario.Dock = System.Windows.Forms.DockStyle.Left
        Me.textoPrecoUnitario.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPrecoUnitario.Location = New System.Drawing.Point(44, 0)
        Me.textoPrecoUnitario.Name = "textoPrecoUnitario"
        Me.textoPrecoUnitario.Size = New System.Drawing.Size(126, 21)
        Me.textoPrecoUnitario.TabIndex = 17
        Me.textoPrecoUnitario.Text = "Vazio"
        Me.textoPrecoUnitario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 21)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "P. U:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.textoNome)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(698, 23)
        Me.Panel2.TabIndex = 13
        '
        'textoNome
        '
        Me.textoNome.BackColor = System.Drawing.Color.White
        Me.textoNome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoNome.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNome.Location = New System.Drawing.Point(60, 0)
        Me.textoNome.Name = "textoNome"
        Me.textoNome.Size = New System.Drawing.Size(638, 23)
        Me.textoNome.TabIndex = 16
        Me.textoNome.Text = "Vazio"
        Me.textoNome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Nome:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Visible = False
        '
        'FzLinhaDoCexto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FzLinhaDoCexto"
        Me.Size = New System.Drawing.Size(698, 53)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapePrecoUnitario As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Public WithEvents rodapeQuantidade As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Public WithEvents rodapePrecoTotal As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Public WithEvents rodapeNomeUnidade As ToolStripStatusLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Private WithEvents Label9 As Label
    Public WithEvents textoPrecoUnitario As Label
    Private WithEvents Label7 As Label
    Friend WithEvents Panel2 As Panel
    Public WithEvents textoNome As Label
    Private WithEvents Label3 As Label
    Friend WithEvents botaoExcluir As LinkLabel
    Public WithEvents textoPrecoTotal As Label
    Private WithEvents Label11 As Label
    Private WithEvents textoQuantidade As LinkLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoProduto As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoDetalhe As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoVenda As ToolStripStatusLabel
    Public WithEvents textoNomeTipoDeItem As Label
    Private WithEvents Label2 As Label
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents rodapeTipoDeItem As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Public WithEvents rodapeTemRetencao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoTipoDocumento As ToolStripStatusLabel
End Class
