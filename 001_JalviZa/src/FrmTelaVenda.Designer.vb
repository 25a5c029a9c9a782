<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTelaVenda
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTelaVenda))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.contentorCasa = New System.Windows.Forms.Panel()
        Me.contentorSala = New System.Windows.Forms.Panel()
        Me.contentorSalaCesto = New System.Windows.Forms.Panel()
        Me.contentorSalaSestoMesmo = New System.Windows.Forms.Panel()
        Me.tabelaCEXTO = New System.Windows.Forms.Panel()
        Me.contentorSalaProdutoTabela = New System.Windows.Forms.Panel()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel36 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel37 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel38 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel39 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel40 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel41 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel42 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVenda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoTipoDocumento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel20 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoContabilidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorCaixa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorBanco = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorPagoAgora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorDivida = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel30 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip6 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel22 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNifCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel29 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTelefoneCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel31 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoPais = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel24 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTemRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel32 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVendaAberta = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorSalaSestoRodape = New System.Windows.Forms.Panel()
        Me.legendaTotalAteIVA = New System.Windows.Forms.Label()
        Me.contentorSalaSestoTopo = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.legendaNumeroItens = New System.Windows.Forms.Label()
        Me.contentorSalaProduto = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.tabelaPRODUTOS = New Bunifu.Framework.UI.BunifuCustomDataGrid()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.botaoAdicionarNoCexto = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoTrocarCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecarregharOCarrinhoDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RECARREGARESTOQUEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarProdutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.contentorSalaProdutoPesquisa = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.textoNomeProdutoPesquisa = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.textoPesquisaLeitor = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoConcluir = New System.Windows.Forms.Button()
        Me.botaoPausarVenda = New System.Windows.Forms.Button()
        Me.rodapeQuantidadeItens = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTotalComDescontoComIVA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeRetencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeRetencaoExtra = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeDescontoFinanceiro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeValorFinalmente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel35 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.legendaEnvioNaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorTopo = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.legendaNomeCliente2 = New System.Windows.Forms.LinkLabel()
        Me.contentorCasa.SuspendLayout()
        Me.contentorSala.SuspendLayout()
        Me.contentorSalaCesto.SuspendLayout()
        Me.contentorSalaSestoMesmo.SuspendLayout()
        Me.tabelaCEXTO.SuspendLayout()
        Me.contentorSalaProdutoTabela.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.StatusStrip6.SuspendLayout()
        Me.contentorSalaSestoRodape.SuspendLayout()
        Me.contentorSalaSestoTopo.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.contentorSalaProduto.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.tabelaPRODUTOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.contentorSalaProdutoPesquisa.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.contentorRodape.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.rodapeQuantidadeItens.SuspendLayout()
        Me.contentorTopo.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'contentorCasa
        '
        Me.contentorCasa.Controls.Add(Me.contentorSala)
        Me.contentorCasa.Controls.Add(Me.contentorRodape)
        Me.contentorCasa.Controls.Add(Me.contentorTopo)
        Me.contentorCasa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCasa.Location = New System.Drawing.Point(0, 0)
        Me.contentorCasa.Name = "contentorCasa"
        Me.contentorCasa.Size = New System.Drawing.Size(1370, 732)
        Me.contentorCasa.TabIndex = 0
        '
        'contentorSala
        '
        Me.contentorSala.Controls.Add(Me.contentorSalaCesto)
        Me.contentorSala.Controls.Add(Me.contentorSalaProduto)
        Me.contentorSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSala.Location = New System.Drawing.Point(0, 42)
        Me.contentorSala.Name = "contentorSala"
        Me.contentorSala.Size = New System.Drawing.Size(1370, 634)
        Me.contentorSala.TabIndex = 2
        '
        'contentorSalaCesto
        '
        Me.contentorSalaCesto.Controls.Add(Me.contentorSalaSestoMesmo)
        Me.contentorSalaCesto.Controls.Add(Me.contentorSalaSestoRodape)
        Me.contentorSalaCesto.Controls.Add(Me.contentorSalaSestoTopo)
        Me.contentorSalaCesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSalaCesto.Location = New System.Drawing.Point(586, 0)
        Me.contentorSalaCesto.Name = "contentorSalaCesto"
        Me.contentorSalaCesto.Size = New System.Drawing.Size(784, 634)
        Me.contentorSalaCesto.TabIndex = 2
        '
        'contentorSalaSestoMesmo
        '
        Me.contentorSalaSestoMesmo.Controls.Add(Me.tabelaCEXTO)
        Me.contentorSalaSestoMesmo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSalaSestoMesmo.Location = New System.Drawing.Point(0, 41)
        Me.contentorSalaSestoMesmo.Name = "contentorSalaSestoMesmo"
        Me.contentorSalaSestoMesmo.Size = New System.Drawing.Size(784, 534)
        Me.contentorSalaSestoMesmo.TabIndex = 4
        '
        'tabelaCEXTO
        '
        Me.tabelaCEXTO.BackColor = System.Drawing.Color.White
        Me.tabelaCEXTO.BackgroundImage = CType(resources.GetObject("tabelaCEXTO.BackgroundImage"), System.Drawing.Image)
        Me.tabelaCEXTO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tabelaCEXTO.Controls.Add(Me.contentorSalaProdutoTabela)
        Me.tabelaCEXTO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaCEXTO.Location = New System.Drawing.Point(0, 0)
        Me.tabelaCEXTO.Name = "tabelaCEXTO"
        Me.tabelaCEXTO.Size = New System.Drawing.Size(784, 534)
        Me.tabelaCEXTO.TabIndex = 0
        '
        'contentorSalaProdutoTabela
        '
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip2)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip1)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip3)
        Me.contentorSalaProdutoTabela.Controls.Add(Me.StatusStrip6)
        Me.contentorSalaProdutoTabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSalaProdutoTabela.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaProdutoTabela.Name = "contentorSalaProdutoTabela"
        Me.contentorSalaProdutoTabela.Size = New System.Drawing.Size(784, 534)
        Me.contentorSalaProdutoTabela.TabIndex = 5
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel14, Me.ToolStripStatusLabel17, Me.ToolStripStatusLabel36, Me.ToolStripStatusLabel37, Me.ToolStripStatusLabel38, Me.ToolStripStatusLabel39, Me.ToolStripStatusLabel40, Me.ToolStripStatusLabel41, Me.ToolStripStatusLabel42})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 546)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(586, 22)
        Me.StatusStrip2.TabIndex = 15
        Me.StatusStrip2.Text = "StatusStrip2"
        Me.StatusStrip2.UseWaitCursor = True
        Me.StatusStrip2.Visible = False
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(112, 17)
        Me.ToolStripStatusLabel4.Text = "Total C/Desc C/IVA: "
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel8.Text = "00000"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel9.Text = "Retenção:"
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel14.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel14.Text = "00000"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(91, 17)
        Me.ToolStripStatusLabel17.Text = "Retenção Extra: "
        '
        'ToolStripStatusLabel36
        '
        Me.ToolStripStatusLabel36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel36.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel36.Name = "ToolStripStatusLabel36"
        Me.ToolStripStatusLabel36.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel36.Text = "00000"
        '
        'ToolStripStatusLabel37
        '
        Me.ToolStripStatusLabel37.Name = "ToolStripStatusLabel37"
        Me.ToolStripStatusLabel37.Size = New System.Drawing.Size(54, 17)
        Me.ToolStripStatusLabel37.Text = "Desc Fin:"
        '
        'ToolStripStatusLabel38
        '
        Me.ToolStripStatusLabel38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel38.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabel38.Name = "ToolStripStatusLabel38"
        Me.ToolStripStatusLabel38.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel38.Text = "00000"
        '
        'ToolStripStatusLabel39
        '
        Me.ToolStripStatusLabel39.Name = "ToolStripStatusLabel39"
        Me.ToolStripStatusLabel39.Size = New System.Drawing.Size(122, 15)
        Me.ToolStripStatusLabel39.Text = "Valor Final a Ser Pago:"
        '
        'ToolStripStatusLabel40
        '
        Me.ToolStripStatusLabel40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel40.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel40.Name = "ToolStripStatusLabel40"
        Me.ToolStripStatusLabel40.Size = New System.Drawing.Size(42, 15)
        Me.ToolStripStatusLabel40.Text = "00000"
        '
        'ToolStripStatusLabel41
        '
        Me.ToolStripStatusLabel41.Name = "ToolStripStatusLabel41"
        Me.ToolStripStatusLabel41.Size = New System.Drawing.Size(83, 15)
        Me.ToolStripStatusLabel41.Text = "Enviar na AGT:"
        '
        'ToolStripStatusLabel42
        '
        Me.ToolStripStatusLabel42.Name = "ToolStripStatusLabel42"
        Me.ToolStripStatusLabel42.Size = New System.Drawing.Size(115, 15)
        Me.ToolStripStatusLabel42.Text = "legendaEnvioNaAGT"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeCodigoVenda, Me.ToolStripStatusLabel1, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel2, Me.rodapeCodigoTipoDocumento, Me.ToolStripStatusLabel20, Me.rodapeTipoContabilidade})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 546)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(586, 22)
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel3.Text = "Venda:"
        '
        'rodapeCodigoVenda
        '
        Me.rodapeCodigoVenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoVenda.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoVenda.Name = "rodapeCodigoVenda"
        Me.rodapeCodigoVenda.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoVenda.Text = "Vazio"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel1.Text = "Cliente: "
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel2.Text = "Tipo Doc: "
        '
        'rodapeCodigoTipoDocumento
        '
        Me.rodapeCodigoTipoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoTipoDocumento.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoTipoDocumento.Name = "rodapeCodigoTipoDocumento"
        Me.rodapeCodigoTipoDocumento.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoTipoDocumento.Text = "Vazio"
        '
        'ToolStripStatusLabel20
        '
        Me.ToolStripStatusLabel20.Name = "ToolStripStatusLabel20"
        Me.ToolStripStatusLabel20.Size = New System.Drawing.Size(110, 17)
        Me.ToolStripStatusLabel20.Text = "TipoContabilidade: "
        '
        'rodapeTipoContabilidade
        '
        Me.rodapeTipoContabilidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoContabilidade.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoContabilidade.Name = "rodapeTipoContabilidade"
        Me.rodapeTipoContabilidade.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoContabilidade.Text = "Vazio"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.rodapeValorCaixa, Me.ToolStripStatusLabel12, Me.rodapeValorBanco, Me.ToolStripStatusLabel16, Me.rodapeValorPagoAgora, Me.ToolStripStatusLabel6, Me.rodapeValorDivida, Me.ToolStripStatusLabel30, Me.rodapeTipoItem})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 546)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(586, 22)
        Me.StatusStrip3.TabIndex = 7
        Me.StatusStrip3.Text = "StatusStrip3"
        Me.StatusStrip3.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel5.Text = "Valor Caixa: "
        '
        'rodapeValorCaixa
        '
        Me.rodapeValorCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorCaixa.ForeColor = System.Drawing.Color.Red
        Me.rodapeValorCaixa.Name = "rodapeValorCaixa"
        Me.rodapeValorCaixa.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorCaixa.Text = "00000"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(75, 17)
        Me.ToolStripStatusLabel12.Text = "Valor Banco: "
        '
        'rodapeValorBanco
        '
        Me.rodapeValorBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorBanco.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorBanco.Name = "rodapeValorBanco"
        Me.rodapeValorBanco.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorBanco.Text = "00000"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel16.Text = "Valor Pago: "
        '
        'rodapeValorPagoAgora
        '
        Me.rodapeValorPagoAgora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorPagoAgora.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorPagoAgora.Name = "rodapeValorPagoAgora"
        Me.rodapeValorPagoAgora.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorPagoAgora.Text = "00000"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel6.Text = "Vaor a Prazo: "
        '
        'rodapeValorDivida
        '
        Me.rodapeValorDivida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorDivida.ForeColor = System.Drawing.Color.Green
        Me.rodapeValorDivida.Name = "rodapeValorDivida"
        Me.rodapeValorDivida.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorDivida.Text = "00000"
        '
        'ToolStripStatusLabel30
        '
        Me.ToolStripStatusLabel30.Name = "ToolStripStatusLabel30"
        Me.ToolStripStatusLabel30.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel30.Text = "Item:"
        '
        'rodapeTipoItem
        '
        Me.rodapeTipoItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoItem.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoItem.Name = "rodapeTipoItem"
        Me.rodapeTipoItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoItem.Text = "Vazio"
        '
        'StatusStrip6
        '
        Me.StatusStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel22, Me.rodapeNifCliente, Me.ToolStripStatusLabel29, Me.rodapeTelefoneCliente, Me.ToolStripStatusLabel31, Me.rodapeCodigoPais, Me.ToolStripStatusLabel24, Me.rodapeTemRetencao, Me.ToolStripStatusLabel32, Me.rodapeCodigoVendaAberta})
        Me.StatusStrip6.Location = New System.Drawing.Point(0, 546)
        Me.StatusStrip6.Name = "StatusStrip6"
        Me.StatusStrip6.Size = New System.Drawing.Size(586, 22)
        Me.StatusStrip6.TabIndex = 12
        Me.StatusStrip6.Text = "StatusStrip6"
        Me.StatusStrip6.Visible = False
        '
        'ToolStripStatusLabel22
        '
        Me.ToolStripStatusLabel22.Name = "ToolStripStatusLabel22"
        Me.ToolStripStatusLabel22.Size = New System.Drawing.Size(31, 17)
        Me.ToolStripStatusLabel22.Text = "NIF: "
        '
        'rodapeNifCliente
        '
        Me.rodapeNifCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNifCliente.ForeColor = System.Drawing.Color.Red
        Me.rodapeNifCliente.Name = "rodapeNifCliente"
        Me.rodapeNifCliente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeNifCliente.Text = "00000"
        '
        'ToolStripStatusLabel29
        '
        Me.ToolStripStatusLabel29.Name = "ToolStripStatusLabel29"
        Me.ToolStripStatusLabel29.Size = New System.Drawing.Size(54, 17)
        Me.ToolStripStatusLabel29.Text = "Telefone:"
        '
        'rodapeTelefoneCliente
        '
        Me.rodapeTelefoneCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTelefoneCliente.ForeColor = System.Drawing.Color.Green
        Me.rodapeTelefoneCliente.Name = "rodapeTelefoneCliente"
        Me.rodapeTelefoneCliente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTelefoneCliente.Text = "00000"
        '
        'ToolStripStatusLabel31
        '
        Me.ToolStripStatusLabel31.Name = "ToolStripStatusLabel31"
        Me.ToolStripStatusLabel31.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel31.Text = "País do Cli: "
        '
        'rodapeCodigoPais
        '
        Me.rodapeCodigoPais.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoPais.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoPais.Name = "rodapeCodigoPais"
        Me.rodapeCodigoPais.Size = New System.Drawing.Size(42, 17)
        Me.rodapeCodigoPais.Text = "00000"
        '
        'ToolStripStatusLabel24
        '
        Me.ToolStripStatusLabel24.Name = "ToolStripStatusLabel24"
        Me.ToolStripStatusLabel24.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel24.Text = "Tem Retenção:"
        '
        'rodapeTemRetencao
        '
        Me.rodapeTemRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTemRetencao.ForeColor = System.Drawing.Color.Blue
        Me.rodapeTemRetencao.Name = "rodapeTemRetencao"
        Me.rodapeTemRetencao.Size = New System.Drawing.Size(34, 17)
        Me.rodapeTemRetencao.Text = "False"
        '
        'ToolStripStatusLabel32
        '
        Me.ToolStripStatusLabel32.Name = "ToolStripStatusLabel32"
        Me.ToolStripStatusLabel32.Size = New System.Drawing.Size(80, 17)
        Me.ToolStripStatusLabel32.Text = "Venda Aberta:"
        '
        'rodapeCodigoVendaAberta
        '
        Me.rodapeCodigoVendaAberta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoVendaAberta.ForeColor = System.Drawing.Color.Blue
        Me.rodapeCodigoVendaAberta.Name = "rodapeCodigoVendaAberta"
        Me.rodapeCodigoVendaAberta.Size = New System.Drawing.Size(36, 17)
        Me.rodapeCodigoVendaAberta.Text = "Vazio"
        '
        'contentorSalaSestoRodape
        '
        Me.contentorSalaSestoRodape.Controls.Add(Me.legendaTotalAteIVA)
        Me.contentorSalaSestoRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorSalaSestoRodape.Location = New System.Drawing.Point(0, 575)
        Me.contentorSalaSestoRodape.Name = "contentorSalaSestoRodape"
        Me.contentorSalaSestoRodape.Size = New System.Drawing.Size(784, 59)
        Me.contentorSalaSestoRodape.TabIndex = 3
        '
        'legendaTotalAteIVA
        '
        Me.legendaTotalAteIVA.BackColor = System.Drawing.Color.Silver
        Me.legendaTotalAteIVA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaTotalAteIVA.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalAteIVA.Location = New System.Drawing.Point(0, 0)
        Me.legendaTotalAteIVA.Name = "legendaTotalAteIVA"
        Me.legendaTotalAteIVA.Size = New System.Drawing.Size(784, 59)
        Me.legendaTotalAteIVA.TabIndex = 24
        Me.legendaTotalAteIVA.Text = "00,00"
        Me.legendaTotalAteIVA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorSalaSestoTopo
        '
        Me.contentorSalaSestoTopo.Controls.Add(Me.Panel7)
        Me.contentorSalaSestoTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorSalaSestoTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaSestoTopo.Name = "contentorSalaSestoTopo"
        Me.contentorSalaSestoTopo.Size = New System.Drawing.Size(784, 41)
        Me.contentorSalaSestoTopo.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.legendaNumeroItens)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(784, 41)
        Me.Panel7.TabIndex = 1
        '
        'legendaNumeroItens
        '
        Me.legendaNumeroItens.BackColor = System.Drawing.Color.White
        Me.legendaNumeroItens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaNumeroItens.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNumeroItens.Location = New System.Drawing.Point(0, 0)
        Me.legendaNumeroItens.Name = "legendaNumeroItens"
        Me.legendaNumeroItens.Size = New System.Drawing.Size(784, 41)
        Me.legendaNumeroItens.TabIndex = 2
        Me.legendaNumeroItens.Text = "PRODUTOS NO CESTO DO CLIENTE"
        Me.legendaNumeroItens.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorSalaProduto
        '
        Me.contentorSalaProduto.Controls.Add(Me.Panel6)
        Me.contentorSalaProduto.Controls.Add(Me.Panel2)
        Me.contentorSalaProduto.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorSalaProduto.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaProduto.Name = "contentorSalaProduto"
        Me.contentorSalaProduto.Size = New System.Drawing.Size(586, 634)
        Me.contentorSalaProduto.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TabControl1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 35)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(586, 599)
        Me.Panel6.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(586, 599)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(578, 564)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "PERQUISA MANUAL"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(572, 558)
        Me.Panel8.TabIndex = 0
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.tabelaPRODUTOS)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(572, 496)
        Me.Panel10.TabIndex = 2
        '
        'tabelaPRODUTOS
        '
        Me.tabelaPRODUTOS.AllowUserToAddRows = False
        Me.tabelaPRODUTOS.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tabelaPRODUTOS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tabelaPRODUTOS.BackgroundColor = System.Drawing.Color.White
        Me.tabelaPRODUTOS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabelaPRODUTOS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tabelaPRODUTOS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.tabelaPRODUTOS.ColumnHeadersHeight = 25
        Me.tabelaPRODUTOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column1, Me.Column2, Me.Column3})
        Me.tabelaPRODUTOS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.tabelaPRODUTOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabelaPRODUTOS.DoubleBuffered = True
        Me.tabelaPRODUTOS.EnableHeadersVisualStyles = False
        Me.tabelaPRODUTOS.HeaderBgColor = System.Drawing.Color.DeepSkyBlue
        Me.tabelaPRODUTOS.HeaderForeColor = System.Drawing.Color.White
        Me.tabelaPRODUTOS.Location = New System.Drawing.Point(0, 0)
        Me.tabelaPRODUTOS.Name = "tabelaPRODUTOS"
        Me.tabelaPRODUTOS.ReadOnly = True
        Me.tabelaPRODUTOS.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.tabelaPRODUTOS.RowHeadersVisible = False
        Me.tabelaPRODUTOS.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabelaPRODUTOS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.tabelaPRODUTOS.RowTemplate.Height = 30
        Me.tabelaPRODUTOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tabelaPRODUTOS.Size = New System.Drawing.Size(572, 496)
        Me.tabelaPRODUTOS.TabIndex = 6
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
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
        Me.DataGridViewTextBoxColumn3.HeaderText = "DESCRIÇÃO"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 340
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "PREÇO"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 130
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.HeaderText = "ESTOQUE"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'Column1
        '
        Me.Column1.HeaderText = "PrecoUnitario"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Quantidade"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "EhServico"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoAdicionarNoCexto, Me.botaoTrocarCliente, Me.RecarregharOCarrinhoDeCompraToolStripMenuItem, Me.RECARREGARESTOQUEToolStripMenuItem, Me.EditarProdutoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(337, 154)
        '
        'botaoAdicionarNoCexto
        '
        Me.botaoAdicionarNoCexto.Image = CType(resources.GetObject("botaoAdicionarNoCexto.Image"), System.Drawing.Image)
        Me.botaoAdicionarNoCexto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoAdicionarNoCexto.Name = "botaoAdicionarNoCexto"
        Me.botaoAdicionarNoCexto.Size = New System.Drawing.Size(336, 30)
        Me.botaoAdicionarNoCexto.Text = "Adicionar no Cexto"
        '
        'botaoTrocarCliente
        '
        Me.botaoTrocarCliente.Image = CType(resources.GetObject("botaoTrocarCliente.Image"), System.Drawing.Image)
        Me.botaoTrocarCliente.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoTrocarCliente.Name = "botaoTrocarCliente"
        Me.botaoTrocarCliente.Size = New System.Drawing.Size(336, 30)
        Me.botaoTrocarCliente.Text = "Trocar Cliente"
        '
        'RecarregharOCarrinhoDeCompraToolStripMenuItem
        '
        Me.RecarregharOCarrinhoDeCompraToolStripMenuItem.Image = CType(resources.GetObject("RecarregharOCarrinhoDeCompraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecarregharOCarrinhoDeCompraToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RecarregharOCarrinhoDeCompraToolStripMenuItem.Name = "RecarregharOCarrinhoDeCompraToolStripMenuItem"
        Me.RecarregharOCarrinhoDeCompraToolStripMenuItem.Size = New System.Drawing.Size(336, 30)
        Me.RecarregharOCarrinhoDeCompraToolStripMenuItem.Text = "Recarreghar o Carrinho de Compra"
        '
        'RECARREGARESTOQUEToolStripMenuItem
        '
        Me.RECARREGARESTOQUEToolStripMenuItem.Image = CType(resources.GetObject("RECARREGARESTOQUEToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RECARREGARESTOQUEToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RECARREGARESTOQUEToolStripMenuItem.Name = "RECARREGARESTOQUEToolStripMenuItem"
        Me.RECARREGARESTOQUEToolStripMenuItem.Size = New System.Drawing.Size(336, 30)
        Me.RECARREGARESTOQUEToolStripMenuItem.Text = "Recarregar Estoque"
        '
        'EditarProdutoToolStripMenuItem
        '
        Me.EditarProdutoToolStripMenuItem.Image = CType(resources.GetObject("EditarProdutoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditarProdutoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EditarProdutoToolStripMenuItem.Name = "EditarProdutoToolStripMenuItem"
        Me.EditarProdutoToolStripMenuItem.Size = New System.Drawing.Size(336, 30)
        Me.EditarProdutoToolStripMenuItem.Text = "Editar Produto"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.contentorSalaProdutoPesquisa)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 496)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(572, 62)
        Me.Panel9.TabIndex = 1
        '
        'contentorSalaProdutoPesquisa
        '
        Me.contentorSalaProdutoPesquisa.Controls.Add(Me.Panel5)
        Me.contentorSalaProdutoPesquisa.Controls.Add(Me.Panel4)
        Me.contentorSalaProdutoPesquisa.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorSalaProdutoPesquisa.Location = New System.Drawing.Point(0, 26)
        Me.contentorSalaProdutoPesquisa.Name = "contentorSalaProdutoPesquisa"
        Me.contentorSalaProdutoPesquisa.Size = New System.Drawing.Size(572, 36)
        Me.contentorSalaProdutoPesquisa.TabIndex = 33
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.textoNomeProdutoPesquisa)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(521, 36)
        Me.Panel5.TabIndex = 1
        '
        'textoNomeProdutoPesquisa
        '
        Me.textoNomeProdutoPesquisa.BackColor = System.Drawing.SystemColors.Info
        Me.textoNomeProdutoPesquisa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoNomeProdutoPesquisa.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeProdutoPesquisa.ForeColor = System.Drawing.Color.Black
        Me.textoNomeProdutoPesquisa.Location = New System.Drawing.Point(0, 0)
        Me.textoNomeProdutoPesquisa.Multiline = True
        Me.textoNomeProdutoPesquisa.Name = "textoNomeProdutoPesquisa"
        Me.textoNomeProdutoPesquisa.Size = New System.Drawing.Size(521, 36)
        Me.textoNomeProdutoPesquisa.TabIndex = 0
        Me.textoNomeProdutoPesquisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(521, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(51, 36)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 36)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.textoPesquisaLeitor)
        Me.TabPage2.Location = New System.Drawing.Point(4, 31)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(578, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "CÓDIGO DE BARRAS"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'textoPesquisaLeitor
        '
        Me.textoPesquisaLeitor.BackColor = System.Drawing.SystemColors.Info
        Me.textoPesquisaLeitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoPesquisaLeitor.Font = New System.Drawing.Font("Trebuchet MS", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPesquisaLeitor.ForeColor = System.Drawing.Color.Black
        Me.textoPesquisaLeitor.Location = New System.Drawing.Point(3, 3)
        Me.textoPesquisaLeitor.Name = "textoPesquisaLeitor"
        Me.textoPesquisaLeitor.Size = New System.Drawing.Size(572, 63)
        Me.textoPesquisaLeitor.TabIndex = 0
        Me.textoPesquisaLeitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(586, 35)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(586, 35)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "PRODUTOS EM STOCK"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorRodape
        '
        Me.contentorRodape.BackColor = System.Drawing.Color.White
        Me.contentorRodape.Controls.Add(Me.Panel1)
        Me.contentorRodape.Controls.Add(Me.rodapeQuantidadeItens)
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 676)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(1370, 56)
        Me.contentorRodape.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.botaoCancelar)
        Me.Panel1.Controls.Add(Me.botaoConcluir)
        Me.Panel1.Controls.Add(Me.botaoPausarVenda)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(957, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 56)
        Me.Panel1.TabIndex = 31
        '
        'botaoCancelar
        '
        Me.botaoCancelar.BackColor = System.Drawing.Color.White
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.Red
        Me.botaoCancelar.Location = New System.Drawing.Point(11, 6)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(115, 44)
        Me.botaoCancelar.TabIndex = 29
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.UseVisualStyleBackColor = False
        '
        'botaoConcluir
        '
        Me.botaoConcluir.BackColor = System.Drawing.Color.White
        Me.botaoConcluir.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoConcluir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.botaoConcluir.Location = New System.Drawing.Point(263, 6)
        Me.botaoConcluir.Name = "botaoConcluir"
        Me.botaoConcluir.Size = New System.Drawing.Size(132, 44)
        Me.botaoConcluir.TabIndex = 12
        Me.botaoConcluir.Text = "CONCLUIR"
        Me.botaoConcluir.UseVisualStyleBackColor = False
        '
        'botaoPausarVenda
        '
        Me.botaoPausarVenda.BackColor = System.Drawing.Color.White
        Me.botaoPausarVenda.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPausarVenda.ForeColor = System.Drawing.Color.Black
        Me.botaoPausarVenda.Location = New System.Drawing.Point(132, 6)
        Me.botaoPausarVenda.Name = "botaoPausarVenda"
        Me.botaoPausarVenda.Size = New System.Drawing.Size(125, 44)
        Me.botaoPausarVenda.TabIndex = 30
        Me.botaoPausarVenda.Text = "Pausar"
        Me.botaoPausarVenda.UseVisualStyleBackColor = False
        '
        'rodapeQuantidadeItens
        '
        Me.rodapeQuantidadeItens.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel11, Me.rodapeTotalComDescontoComIVA, Me.ToolStripStatusLabel10, Me.rodapeRetencao, Me.ToolStripStatusLabel13, Me.rodapeRetencaoExtra, Me.ToolStripStatusLabel7, Me.rodapeDescontoFinanceiro, Me.ToolStripStatusLabel15, Me.rodapeValorFinalmente, Me.ToolStripStatusLabel35, Me.legendaEnvioNaAGT, Me.ToolStripStatusLabel18, Me.ToolStripStatusLabel19})
        Me.rodapeQuantidadeItens.Location = New System.Drawing.Point(0, 290)
        Me.rodapeQuantidadeItens.Name = "rodapeQuantidadeItens"
        Me.rodapeQuantidadeItens.Size = New System.Drawing.Size(1370, 22)
        Me.rodapeQuantidadeItens.TabIndex = 14
        Me.rodapeQuantidadeItens.Text = "Vazio"
        Me.rodapeQuantidadeItens.UseWaitCursor = True
        Me.rodapeQuantidadeItens.Visible = False
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(112, 17)
        Me.ToolStripStatusLabel11.Text = "Total C/Desc C/IVA: "
        '
        'rodapeTotalComDescontoComIVA
        '
        Me.rodapeTotalComDescontoComIVA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTotalComDescontoComIVA.Name = "rodapeTotalComDescontoComIVA"
        Me.rodapeTotalComDescontoComIVA.Size = New System.Drawing.Size(42, 17)
        Me.rodapeTotalComDescontoComIVA.Text = "00000"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel10.Text = "Retenção:"
        '
        'rodapeRetencao
        '
        Me.rodapeRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeRetencao.ForeColor = System.Drawing.Color.Red
        Me.rodapeRetencao.Name = "rodapeRetencao"
        Me.rodapeRetencao.Size = New System.Drawing.Size(42, 17)
        Me.rodapeRetencao.Text = "00000"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(91, 17)
        Me.ToolStripStatusLabel13.Text = "Retenção Extra: "
        '
        'rodapeRetencaoExtra
        '
        Me.rodapeRetencaoExtra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeRetencaoExtra.ForeColor = System.Drawing.Color.Black
        Me.rodapeRetencaoExtra.Name = "rodapeRetencaoExtra"
        Me.rodapeRetencaoExtra.Size = New System.Drawing.Size(42, 17)
        Me.rodapeRetencaoExtra.Text = "00000"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(54, 17)
        Me.ToolStripStatusLabel7.Text = "Desc Fin:"
        '
        'rodapeDescontoFinanceiro
        '
        Me.rodapeDescontoFinanceiro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeDescontoFinanceiro.ForeColor = System.Drawing.Color.Green
        Me.rodapeDescontoFinanceiro.Name = "rodapeDescontoFinanceiro"
        Me.rodapeDescontoFinanceiro.Size = New System.Drawing.Size(42, 17)
        Me.rodapeDescontoFinanceiro.Text = "00000"
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(122, 17)
        Me.ToolStripStatusLabel15.Text = "Valor Final a Ser Pago:"
        '
        'rodapeValorFinalmente
        '
        Me.rodapeValorFinalmente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeValorFinalmente.ForeColor = System.Drawing.Color.Blue
        Me.rodapeValorFinalmente.Name = "rodapeValorFinalmente"
        Me.rodapeValorFinalmente.Size = New System.Drawing.Size(42, 17)
        Me.rodapeValorFinalmente.Text = "00000"
        '
        'ToolStripStatusLabel35
        '
        Me.ToolStripStatusLabel35.Name = "ToolStripStatusLabel35"
        Me.ToolStripStatusLabel35.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel35.Text = "Enviar na AGT:"
        '
        'legendaEnvioNaAGT
        '
        Me.legendaEnvioNaAGT.Name = "legendaEnvioNaAGT"
        Me.legendaEnvioNaAGT.Size = New System.Drawing.Size(115, 17)
        Me.legendaEnvioNaAGT.Text = "legendaEnvioNaAGT"
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel18.Text = "Qtd Itens:"
        '
        'ToolStripStatusLabel19
        '
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Size = New System.Drawing.Size(125, 17)
        Me.ToolStripStatusLabel19.Text = "ToolStripStatusLabel19"
        '
        'contentorTopo
        '
        Me.contentorTopo.Controls.Add(Me.Panel3)
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(1370, 42)
        Me.contentorTopo.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.legendaNomeCliente2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1370, 42)
        Me.Panel3.TabIndex = 35
        '
        'legendaNomeCliente2
        '
        Me.legendaNomeCliente2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.legendaNomeCliente2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeCliente2.Location = New System.Drawing.Point(0, 0)
        Me.legendaNomeCliente2.Name = "legendaNomeCliente2"
        Me.legendaNomeCliente2.Size = New System.Drawing.Size(1370, 42)
        Me.legendaNomeCliente2.TabIndex = 34
        Me.legendaNomeCliente2.TabStop = True
        Me.legendaNomeCliente2.Text = "Nome do Cliente"
        Me.legendaNomeCliente2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmTelaVenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 732)
        Me.ControlBox = False
        Me.Controls.Add(Me.contentorCasa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmTelaVenda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Emissão de factura"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.contentorCasa.ResumeLayout(False)
        Me.contentorSala.ResumeLayout(False)
        Me.contentorSalaCesto.ResumeLayout(False)
        Me.contentorSalaSestoMesmo.ResumeLayout(False)
        Me.tabelaCEXTO.ResumeLayout(False)
        Me.contentorSalaProdutoTabela.ResumeLayout(False)
        Me.contentorSalaProdutoTabela.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.StatusStrip6.ResumeLayout(False)
        Me.StatusStrip6.PerformLayout()
        Me.contentorSalaSestoRodape.ResumeLayout(False)
        Me.contentorSalaSestoTopo.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.contentorSalaProduto.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.tabelaPRODUTOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.contentorSalaProdutoPesquisa.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.contentorRodape.ResumeLayout(False)
        Me.contentorRodape.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.rodapeQuantidadeItens.ResumeLayout(False)
        Me.rodapeQuantidadeItens.PerformLayout()
        Me.contentorTopo.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents contentorCasa As Panel
    Friend WithEvents contentorSala As Panel
    Friend WithEvents contentorRodape As Panel
    Friend WithEvents contentorTopo As Panel
    Friend WithEvents contentorSalaProduto As Panel
    Friend WithEvents contentorSalaCesto As Panel
    Friend WithEvents contentorSalaSestoMesmo As Panel
    Friend WithEvents contentorSalaSestoRodape As Panel
    Friend WithEvents contentorSalaSestoTopo As Panel
    Friend WithEvents tabelaCEXTO As Panel
    Friend WithEvents botaoConcluir As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents botaoAdicionarNoCexto As ToolStripMenuItem
    Friend WithEvents legendaTotalAteIVA As Label
    Friend WithEvents botaoTrocarCliente As ToolStripMenuItem
    Friend WithEvents Panel3 As Panel
    Friend WithEvents legendaNomeCliente2 As LinkLabel
    Friend WithEvents RecarregharOCarrinhoDeCompraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RECARREGARESTOQUEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoPausarVenda As Button
    Friend WithEvents EditarProdutoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel7 As Panel
    Friend WithEvents rodapeQuantidadeItens As StatusStrip
    Friend WithEvents ToolStripStatusLabel11 As ToolStripStatusLabel
    Friend WithEvents rodapeTotalComDescontoComIVA As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel
    Friend WithEvents rodapeRetencao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As ToolStripStatusLabel
    Friend WithEvents rodapeRetencaoExtra As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents rodapeDescontoFinanceiro As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel15 As ToolStripStatusLabel
    Friend WithEvents rodapeValorFinalmente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel35 As ToolStripStatusLabel
    Friend WithEvents legendaEnvioNaAGT As ToolStripStatusLabel
    Friend WithEvents legendaNumeroItens As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents ToolStripStatusLabel18 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel19 As ToolStripStatusLabel
    Friend WithEvents contentorSalaProdutoTabela As Panel
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel14 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel17 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel36 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel37 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel38 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel39 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel40 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel41 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel42 As ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoVenda As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoTipoDocumento As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel20 As ToolStripStatusLabel
    Friend WithEvents rodapeTipoContabilidade As ToolStripStatusLabel
    Friend WithEvents StatusStrip3 As StatusStrip
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents rodapeValorCaixa As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Friend WithEvents rodapeValorBanco As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel16 As ToolStripStatusLabel
    Friend WithEvents rodapeValorPagoAgora As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents rodapeValorDivida As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel30 As ToolStripStatusLabel
    Friend WithEvents rodapeTipoItem As ToolStripStatusLabel
    Friend WithEvents StatusStrip6 As StatusStrip
    Friend WithEvents ToolStripStatusLabel22 As ToolStripStatusLabel
    Friend WithEvents rodapeNifCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel29 As ToolStripStatusLabel
    Friend WithEvents rodapeTelefoneCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel31 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoPais As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel24 As ToolStripStatusLabel
    Friend WithEvents rodapeTemRetencao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel32 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoVendaAberta As ToolStripStatusLabel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents contentorSalaProdutoPesquisa As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents textoNomeProdutoPesquisa As TextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents tabelaPRODUTOS As Bunifu.Framework.UI.BunifuCustomDataGrid
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewCheckBoxColumn
    Friend WithEvents textoPesquisaLeitor As TextBox
End Class
