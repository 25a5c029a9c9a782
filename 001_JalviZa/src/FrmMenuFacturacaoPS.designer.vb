<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuFacturacaoPS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuFacturacaoPS))
        Me.contentrCasa = New System.Windows.Forms.Panel()
        Me.contentorSala = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.contentorSalaEsquerda = New System.Windows.Forms.Panel()
        Me.barradeMenuEsquerdo = New System.Windows.Forms.ToolStrip()
        Me.botaoPaginaInical = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaFacturas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.subMenuServicos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.subMenuClientes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.subMenuPortalAGT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoRecibos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoFacturaManual = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoFornecedores = New System.Windows.Forms.ToolStripButton()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTipoDeItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorTopo = New System.Windows.Forms.Panel()
        Me.contentorTopoMenu = New System.Windows.Forms.Panel()
        Me.barraDeMenu = New System.Windows.Forms.MenuStrip()
        Me.AplicaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoSairDaAplicacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReiniciarAplicaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarLojaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoAbrirCaixaIndividual = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoFecharCaixaIndividual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReabrirCaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoPainelDeControlo = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoltarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatóriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinhasVendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListagemDePróformasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosDocumentosComerciaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetençãoNaFotePagasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GerirProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerListaDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AplicativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacutraçãoElectrónicaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRIARUMTICKETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerMeusTicketToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OAplicativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinhaLicençaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoCambiarSenha = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestarConexãoComAInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutençãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestãoDeDocumentosFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelInformacaoAGT = New System.Windows.Forms.Panel()
        Me.trabalhadorDoFundo = New System.ComponentModel.BackgroundWorker()
        Me.contentrCasa.SuspendLayout()
        Me.contentorSala.SuspendLayout()
        Me.contentorSalaEsquerda.SuspendLayout()
        Me.barradeMenuEsquerdo.SuspendLayout()
        Me.contentorRodape.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.contentorTopo.SuspendLayout()
        Me.contentorTopoMenu.SuspendLayout()
        Me.barraDeMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'contentrCasa
        '
        Me.contentrCasa.Controls.Add(Me.contentorSala)
        Me.contentrCasa.Controls.Add(Me.contentorRodape)
        Me.contentrCasa.Controls.Add(Me.contentorTopo)
        Me.contentrCasa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentrCasa.Location = New System.Drawing.Point(0, 0)
        Me.contentrCasa.Name = "contentrCasa"
        Me.contentrCasa.Size = New System.Drawing.Size(1153, 753)
        Me.contentrCasa.TabIndex = 2
        '
        'contentorSala
        '
        Me.contentorSala.Controls.Add(Me.panelSalaCentral)
        Me.contentorSala.Controls.Add(Me.contentorSalaEsquerda)
        Me.contentorSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSala.Location = New System.Drawing.Point(0, 47)
        Me.contentorSala.Name = "contentorSala"
        Me.contentorSala.Size = New System.Drawing.Size(1153, 663)
        Me.contentorSala.TabIndex = 2
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(219, 0)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(934, 663)
        Me.panelSalaCentral.TabIndex = 2
        '
        'contentorSalaEsquerda
        '
        Me.contentorSalaEsquerda.Controls.Add(Me.barradeMenuEsquerdo)
        Me.contentorSalaEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorSalaEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaEsquerda.Name = "contentorSalaEsquerda"
        Me.contentorSalaEsquerda.Size = New System.Drawing.Size(219, 663)
        Me.contentorSalaEsquerda.TabIndex = 1
        '
        'barradeMenuEsquerdo
        '
        Me.barradeMenuEsquerdo.Dock = System.Windows.Forms.DockStyle.Left
        Me.barradeMenuEsquerdo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barradeMenuEsquerdo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.barradeMenuEsquerdo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoPaginaInical, Me.ToolStripSeparator1, Me.botaFacturas, Me.ToolStripSeparator8, Me.ToolStripButton2, Me.ToolStripSeparator7, Me.subMenuServicos, Me.ToolStripSeparator4, Me.subMenuClientes, Me.ToolStripSeparator2, Me.ToolStripButton6, Me.ToolStripSeparator5, Me.subMenuPortalAGT, Me.ToolStripSeparator3, Me.botaoRecibos, Me.ToolStripSeparator9, Me.botaoFacturaManual, Me.ToolStripSeparator6, Me.botaoFornecedores})
        Me.barradeMenuEsquerdo.Location = New System.Drawing.Point(0, 0)
        Me.barradeMenuEsquerdo.Name = "barradeMenuEsquerdo"
        Me.barradeMenuEsquerdo.Size = New System.Drawing.Size(156, 663)
        Me.barradeMenuEsquerdo.TabIndex = 0
        Me.barradeMenuEsquerdo.Text = "ToolStrip1"
        '
        'botaoPaginaInical
        '
        Me.botaoPaginaInical.Image = CType(resources.GetObject("botaoPaginaInical.Image"), System.Drawing.Image)
        Me.botaoPaginaInical.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoPaginaInical.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoPaginaInical.Name = "botaoPaginaInical"
        Me.botaoPaginaInical.Size = New System.Drawing.Size(153, 60)
        Me.botaoPaginaInical.Text = "INÍCIO"
        Me.botaoPaginaInical.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'botaFacturas
        '
        Me.botaFacturas.Image = CType(resources.GetObject("botaFacturas.Image"), System.Drawing.Image)
        Me.botaFacturas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaFacturas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaFacturas.Name = "botaFacturas"
        Me.botaFacturas.Size = New System.Drawing.Size(153, 60)
        Me.botaFacturas.Text = "FACTURAS"
        Me.botaFacturas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(153, 6)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(153, 60)
        Me.ToolStripButton2.Text = "PRÓ-FORMAS"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(153, 6)
        '
        'subMenuServicos
        '
        Me.subMenuServicos.Image = CType(resources.GetObject("subMenuServicos.Image"), System.Drawing.Image)
        Me.subMenuServicos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.subMenuServicos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.subMenuServicos.Name = "subMenuServicos"
        Me.subMenuServicos.Size = New System.Drawing.Size(153, 60)
        Me.subMenuServicos.Text = "SERVIÇOS"
        Me.subMenuServicos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(153, 6)
        '
        'subMenuClientes
        '
        Me.subMenuClientes.Image = CType(resources.GetObject("subMenuClientes.Image"), System.Drawing.Image)
        Me.subMenuClientes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.subMenuClientes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.subMenuClientes.Name = "subMenuClientes"
        Me.subMenuClientes.Size = New System.Drawing.Size(153, 60)
        Me.subMenuClientes.Text = "CLIENTES"
        Me.subMenuClientes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(153, 60)
        Me.ToolStripButton6.Text = "ESTATÍSTICA"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(153, 6)
        '
        'subMenuPortalAGT
        '
        Me.subMenuPortalAGT.Image = CType(resources.GetObject("subMenuPortalAGT.Image"), System.Drawing.Image)
        Me.subMenuPortalAGT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.subMenuPortalAGT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.subMenuPortalAGT.Name = "subMenuPortalAGT"
        Me.subMenuPortalAGT.Size = New System.Drawing.Size(153, 60)
        Me.subMenuPortalAGT.Text = "PORTAL AGT"
        Me.subMenuPortalAGT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(153, 6)
        '
        'botaoRecibos
        '
        Me.botaoRecibos.Image = CType(resources.GetObject("botaoRecibos.Image"), System.Drawing.Image)
        Me.botaoRecibos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoRecibos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoRecibos.Name = "botaoRecibos"
        Me.botaoRecibos.Size = New System.Drawing.Size(153, 60)
        Me.botaoRecibos.Text = "RECIBOS"
        Me.botaoRecibos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(153, 6)
        '
        'botaoFacturaManual
        '
        Me.botaoFacturaManual.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.botaoFacturaManual.Image = CType(resources.GetObject("botaoFacturaManual.Image"), System.Drawing.Image)
        Me.botaoFacturaManual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoFacturaManual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoFacturaManual.Name = "botaoFacturaManual"
        Me.botaoFacturaManual.Size = New System.Drawing.Size(153, 60)
        Me.botaoFacturaManual.Text = "FT MANUAIS"
        Me.botaoFacturaManual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(153, 6)
        '
        'botaoFornecedores
        '
        Me.botaoFornecedores.Image = CType(resources.GetObject("botaoFornecedores.Image"), System.Drawing.Image)
        Me.botaoFornecedores.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoFornecedores.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoFornecedores.Name = "botaoFornecedores"
        Me.botaoFornecedores.Size = New System.Drawing.Size(153, 60)
        Me.botaoFornecedores.Text = "FORNECEDORES"
        Me.botaoFornecedores.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'contentorRodape
        '
        Me.contentorRodape.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.contentorRodape.Controls.Add(Me.StatusStrip1)
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 710)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(1153, 43)
        Me.contentorRodape.TabIndex = 1
        Me.contentorRodape.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeTipoDeItem})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 21)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1153, 22)
        Me.StatusStrip1.TabIndex = 39
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel1.Text = "Tipo de item:"
        '
        'rodapeTipoDeItem
        '
        Me.rodapeTipoDeItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoDeItem.ForeColor = System.Drawing.Color.Red
        Me.rodapeTipoDeItem.Name = "rodapeTipoDeItem"
        Me.rodapeTipoDeItem.Size = New System.Drawing.Size(36, 17)
        Me.rodapeTipoDeItem.Text = "Vazio"
        '
        'contentorTopo
        '
        Me.contentorTopo.Controls.Add(Me.contentorTopoMenu)
        Me.contentorTopo.Controls.Add(Me.panelInformacaoAGT)
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(1153, 47)
        Me.contentorTopo.TabIndex = 0
        '
        'contentorTopoMenu
        '
        Me.contentorTopoMenu.BackColor = System.Drawing.Color.White
        Me.contentorTopoMenu.Controls.Add(Me.barraDeMenu)
        Me.contentorTopoMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorTopoMenu.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopoMenu.Name = "contentorTopoMenu"
        Me.contentorTopoMenu.Size = New System.Drawing.Size(709, 47)
        Me.contentorTopoMenu.TabIndex = 1
        '
        'barraDeMenu
        '
        Me.barraDeMenu.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barraDeMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicaçãoToolStripMenuItem, Me.RelatóriosToolStripMenuItem, Me.ProdutosToolStripMenuItem, Me.AplicativoToolStripMenuItem, Me.AjudaToolStripMenuItem, Me.ManutençãoToolStripMenuItem})
        Me.barraDeMenu.Location = New System.Drawing.Point(0, 0)
        Me.barraDeMenu.Name = "barraDeMenu"
        Me.barraDeMenu.Size = New System.Drawing.Size(709, 32)
        Me.barraDeMenu.TabIndex = 0
        Me.barraDeMenu.Text = "MenuStrip1"
        '
        'AplicaçãoToolStripMenuItem
        '
        Me.AplicaçãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoSairDaAplicacao, Me.ReiniciarAplicaçãoToolStripMenuItem, Me.CambiarLojaToolStripMenuItem, Me.CaixaToolStripMenuItem, Me.botaoPainelDeControlo, Me.VoltarToolStripMenuItem})
        Me.AplicaçãoToolStripMenuItem.Image = CType(resources.GetObject("AplicaçãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AplicaçãoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AplicaçãoToolStripMenuItem.Name = "AplicaçãoToolStripMenuItem"
        Me.AplicaçãoToolStripMenuItem.Size = New System.Drawing.Size(114, 28)
        Me.AplicaçãoToolStripMenuItem.Text = "Aplicação"
        '
        'botaoSairDaAplicacao
        '
        Me.botaoSairDaAplicacao.Image = CType(resources.GetObject("botaoSairDaAplicacao.Image"), System.Drawing.Image)
        Me.botaoSairDaAplicacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoSairDaAplicacao.Name = "botaoSairDaAplicacao"
        Me.botaoSairDaAplicacao.Size = New System.Drawing.Size(222, 30)
        Me.botaoSairDaAplicacao.Text = "Sair da aplicação"
        '
        'ReiniciarAplicaçãoToolStripMenuItem
        '
        Me.ReiniciarAplicaçãoToolStripMenuItem.Image = CType(resources.GetObject("ReiniciarAplicaçãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReiniciarAplicaçãoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ReiniciarAplicaçãoToolStripMenuItem.Name = "ReiniciarAplicaçãoToolStripMenuItem"
        Me.ReiniciarAplicaçãoToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.ReiniciarAplicaçãoToolStripMenuItem.Text = "Reiniciar Aplicação"
        '
        'CambiarLojaToolStripMenuItem
        '
        Me.CambiarLojaToolStripMenuItem.Image = CType(resources.GetObject("CambiarLojaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CambiarLojaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CambiarLojaToolStripMenuItem.Name = "CambiarLojaToolStripMenuItem"
        Me.CambiarLojaToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.CambiarLojaToolStripMenuItem.Text = "Cambiar Loja"
        Me.CambiarLojaToolStripMenuItem.Visible = False
        '
        'CaixaToolStripMenuItem
        '
        Me.CaixaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoAbrirCaixaIndividual, Me.botaoFecharCaixaIndividual, Me.ReabrirCaixaToolStripMenuItem})
        Me.CaixaToolStripMenuItem.Image = CType(resources.GetObject("CaixaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CaixaToolStripMenuItem.Name = "CaixaToolStripMenuItem"
        Me.CaixaToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.CaixaToolStripMenuItem.Text = "Caixa"
        '
        'botaoAbrirCaixaIndividual
        '
        Me.botaoAbrirCaixaIndividual.Image = CType(resources.GetObject("botaoAbrirCaixaIndividual.Image"), System.Drawing.Image)
        Me.botaoAbrirCaixaIndividual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoAbrirCaixaIndividual.Name = "botaoAbrirCaixaIndividual"
        Me.botaoAbrirCaixaIndividual.Size = New System.Drawing.Size(180, 30)
        Me.botaoAbrirCaixaIndividual.Text = "Abrir Caixa"
        '
        'botaoFecharCaixaIndividual
        '
        Me.botaoFecharCaixaIndividual.Image = CType(resources.GetObject("botaoFecharCaixaIndividual.Image"), System.Drawing.Image)
        Me.botaoFecharCaixaIndividual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoFecharCaixaIndividual.Name = "botaoFecharCaixaIndividual"
        Me.botaoFecharCaixaIndividual.Size = New System.Drawing.Size(180, 30)
        Me.botaoFecharCaixaIndividual.Text = "Fechar Caixa"
        '
        'ReabrirCaixaToolStripMenuItem
        '
        Me.ReabrirCaixaToolStripMenuItem.Image = CType(resources.GetObject("ReabrirCaixaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReabrirCaixaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ReabrirCaixaToolStripMenuItem.Name = "ReabrirCaixaToolStripMenuItem"
        Me.ReabrirCaixaToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.ReabrirCaixaToolStripMenuItem.Text = "Ver Detalhes"
        '
        'botaoPainelDeControlo
        '
        Me.botaoPainelDeControlo.Image = CType(resources.GetObject("botaoPainelDeControlo.Image"), System.Drawing.Image)
        Me.botaoPainelDeControlo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoPainelDeControlo.Name = "botaoPainelDeControlo"
        Me.botaoPainelDeControlo.Size = New System.Drawing.Size(222, 30)
        Me.botaoPainelDeControlo.Text = "Painel de Controlo"
        '
        'VoltarToolStripMenuItem
        '
        Me.VoltarToolStripMenuItem.Image = CType(resources.GetObject("VoltarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VoltarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VoltarToolStripMenuItem.Name = "VoltarToolStripMenuItem"
        Me.VoltarToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.VoltarToolStripMenuItem.Text = "Voltar"
        '
        'RelatóriosToolStripMenuItem
        '
        Me.RelatóriosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinhasVendasToolStripMenuItem, Me.ListagemDePróformasToolStripMenuItem, Me.TodosDocumentosComerciaisToolStripMenuItem, Me.RetençãoNaFotePagasToolStripMenuItem})
        Me.RelatóriosToolStripMenuItem.Image = CType(resources.GetObject("RelatóriosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RelatóriosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RelatóriosToolStripMenuItem.Name = "RelatóriosToolStripMenuItem"
        Me.RelatóriosToolStripMenuItem.Size = New System.Drawing.Size(116, 28)
        Me.RelatóriosToolStripMenuItem.Text = "Relatórios"
        '
        'MinhasVendasToolStripMenuItem
        '
        Me.MinhasVendasToolStripMenuItem.Image = CType(resources.GetObject("MinhasVendasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MinhasVendasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MinhasVendasToolStripMenuItem.Name = "MinhasVendasToolStripMenuItem"
        Me.MinhasVendasToolStripMenuItem.Size = New System.Drawing.Size(303, 30)
        Me.MinhasVendasToolStripMenuItem.Text = "Listagem de Vendas"
        '
        'ListagemDePróformasToolStripMenuItem
        '
        Me.ListagemDePróformasToolStripMenuItem.Image = CType(resources.GetObject("ListagemDePróformasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ListagemDePróformasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ListagemDePróformasToolStripMenuItem.Name = "ListagemDePróformasToolStripMenuItem"
        Me.ListagemDePróformasToolStripMenuItem.Size = New System.Drawing.Size(303, 30)
        Me.ListagemDePróformasToolStripMenuItem.Text = "Listagem de Pró-formas"
        '
        'TodosDocumentosComerciaisToolStripMenuItem
        '
        Me.TodosDocumentosComerciaisToolStripMenuItem.Image = CType(resources.GetObject("TodosDocumentosComerciaisToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TodosDocumentosComerciaisToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TodosDocumentosComerciaisToolStripMenuItem.Name = "TodosDocumentosComerciaisToolStripMenuItem"
        Me.TodosDocumentosComerciaisToolStripMenuItem.Size = New System.Drawing.Size(303, 30)
        Me.TodosDocumentosComerciaisToolStripMenuItem.Text = "Todos Documentos Comerciais"
        '
        'RetençãoNaFotePagasToolStripMenuItem
        '
        Me.RetençãoNaFotePagasToolStripMenuItem.Name = "RetençãoNaFotePagasToolStripMenuItem"
        Me.RetençãoNaFotePagasToolStripMenuItem.Size = New System.Drawing.Size(303, 30)
        Me.RetençãoNaFotePagasToolStripMenuItem.Text = "Retenção na Fote (Pagas)"
        '
        'ProdutosToolStripMenuItem
        '
        Me.ProdutosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GerirProdutosToolStripMenuItem, Me.VerListaDeProdutosToolStripMenuItem})
        Me.ProdutosToolStripMenuItem.Name = "ProdutosToolStripMenuItem"
        Me.ProdutosToolStripMenuItem.Size = New System.Drawing.Size(83, 28)
        Me.ProdutosToolStripMenuItem.Text = "Produtos"
        '
        'GerirProdutosToolStripMenuItem
        '
        Me.GerirProdutosToolStripMenuItem.Name = "GerirProdutosToolStripMenuItem"
        Me.GerirProdutosToolStripMenuItem.Size = New System.Drawing.Size(230, 26)
        Me.GerirProdutosToolStripMenuItem.Text = "Gerir Produtos"
        '
        'VerListaDeProdutosToolStripMenuItem
        '
        Me.VerListaDeProdutosToolStripMenuItem.Name = "VerListaDeProdutosToolStripMenuItem"
        Me.VerListaDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(230, 26)
        Me.VerListaDeProdutosToolStripMenuItem.Text = "Ver Lista de Produtos"
        '
        'AplicativoToolStripMenuItem
        '
        Me.AplicativoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacutraçãoElectrónicaToolStripMenuItem})
        Me.AplicativoToolStripMenuItem.Image = CType(resources.GetObject("AplicativoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AplicativoToolStripMenuItem.Name = "AplicativoToolStripMenuItem"
        Me.AplicativoToolStripMenuItem.Size = New System.Drawing.Size(110, 28)
        Me.AplicativoToolStripMenuItem.Text = "Aplicativo"
        '
        'FacutraçãoElectrónicaToolStripMenuItem
        '
        Me.FacutraçãoElectrónicaToolStripMenuItem.Image = CType(resources.GetObject("FacutraçãoElectrónicaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FacutraçãoElectrónicaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacutraçãoElectrónicaToolStripMenuItem.Name = "FacutraçãoElectrónicaToolStripMenuItem"
        Me.FacutraçãoElectrónicaToolStripMenuItem.Size = New System.Drawing.Size(250, 30)
        Me.FacutraçãoElectrónicaToolStripMenuItem.Text = "Facutração Electrónica"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CRIARUMTICKETToolStripMenuItem, Me.VerMeusTicketToolStripMenuItem, Me.SobreToolStripMenuItem, Me.botaoCambiarSenha, Me.TestarConexãoComAInternetToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Image = CType(resources.GetObject("AjudaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AjudaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(86, 28)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'CRIARUMTICKETToolStripMenuItem
        '
        Me.CRIARUMTICKETToolStripMenuItem.Image = CType(resources.GetObject("CRIARUMTICKETToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CRIARUMTICKETToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CRIARUMTICKETToolStripMenuItem.Name = "CRIARUMTICKETToolStripMenuItem"
        Me.CRIARUMTICKETToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.CRIARUMTICKETToolStripMenuItem.Text = "Abrir um Ticket"
        '
        'VerMeusTicketToolStripMenuItem
        '
        Me.VerMeusTicketToolStripMenuItem.Image = CType(resources.GetObject("VerMeusTicketToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerMeusTicketToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VerMeusTicketToolStripMenuItem.Name = "VerMeusTicketToolStripMenuItem"
        Me.VerMeusTicketToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.VerMeusTicketToolStripMenuItem.Text = "Ver meus Ticket"
        '
        'SobreToolStripMenuItem
        '
        Me.SobreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OAplicativoToolStripMenuItem, Me.MinhaLicençaToolStripMenuItem})
        Me.SobreToolStripMenuItem.Image = CType(resources.GetObject("SobreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SobreToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SobreToolStripMenuItem.Name = "SobreToolStripMenuItem"
        Me.SobreToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.SobreToolStripMenuItem.Text = "Sobre"
        '
        'OAplicativoToolStripMenuItem
        '
        Me.OAplicativoToolStripMenuItem.Image = CType(resources.GetObject("OAplicativoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OAplicativoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OAplicativoToolStripMenuItem.Name = "OAplicativoToolStripMenuItem"
        Me.OAplicativoToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.OAplicativoToolStripMenuItem.Text = "O Aplicativo"
        '
        'MinhaLicençaToolStripMenuItem
        '
        Me.MinhaLicençaToolStripMenuItem.Name = "MinhaLicençaToolStripMenuItem"
        Me.MinhaLicençaToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.MinhaLicençaToolStripMenuItem.Text = "Minha Licença"
        '
        'botaoCambiarSenha
        '
        Me.botaoCambiarSenha.Image = CType(resources.GetObject("botaoCambiarSenha.Image"), System.Drawing.Image)
        Me.botaoCambiarSenha.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoCambiarSenha.Name = "botaoCambiarSenha"
        Me.botaoCambiarSenha.Size = New System.Drawing.Size(305, 30)
        Me.botaoCambiarSenha.Text = "Câmbio de senha"
        '
        'TestarConexãoComAInternetToolStripMenuItem
        '
        Me.TestarConexãoComAInternetToolStripMenuItem.Name = "TestarConexãoComAInternetToolStripMenuItem"
        Me.TestarConexãoComAInternetToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.TestarConexãoComAInternetToolStripMenuItem.Text = "Testar Conexão com a Internet"
        '
        'ManutençãoToolStripMenuItem
        '
        Me.ManutençãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestãoDeDocumentosFEToolStripMenuItem})
        Me.ManutençãoToolStripMenuItem.Image = CType(resources.GetObject("ManutençãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManutençãoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ManutençãoToolStripMenuItem.Name = "ManutençãoToolStripMenuItem"
        Me.ManutençãoToolStripMenuItem.Size = New System.Drawing.Size(129, 28)
        Me.ManutençãoToolStripMenuItem.Text = "Manutenção"
        '
        'GestãoDeDocumentosFEToolStripMenuItem
        '
        Me.GestãoDeDocumentosFEToolStripMenuItem.Image = CType(resources.GetObject("GestãoDeDocumentosFEToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GestãoDeDocumentosFEToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GestãoDeDocumentosFEToolStripMenuItem.Name = "GestãoDeDocumentosFEToolStripMenuItem"
        Me.GestãoDeDocumentosFEToolStripMenuItem.Size = New System.Drawing.Size(273, 30)
        Me.GestãoDeDocumentosFEToolStripMenuItem.Text = "Gestão de Documentos FE"
        '
        'panelInformacaoAGT
        '
        Me.panelInformacaoAGT.BackColor = System.Drawing.Color.White
        Me.panelInformacaoAGT.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelInformacaoAGT.Location = New System.Drawing.Point(709, 0)
        Me.panelInformacaoAGT.Name = "panelInformacaoAGT"
        Me.panelInformacaoAGT.Size = New System.Drawing.Size(444, 47)
        Me.panelInformacaoAGT.TabIndex = 0
        '
        'FrmMenuFacturacaoPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1153, 753)
        Me.ControlBox = False
        Me.Controls.Add(Me.contentrCasa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMenuFacturacaoPS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Facturação-Prestação de Serviços"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.contentrCasa.ResumeLayout(False)
        Me.contentorSala.ResumeLayout(False)
        Me.contentorSalaEsquerda.ResumeLayout(False)
        Me.contentorSalaEsquerda.PerformLayout()
        Me.barradeMenuEsquerdo.ResumeLayout(False)
        Me.barradeMenuEsquerdo.PerformLayout()
        Me.contentorRodape.ResumeLayout(False)
        Me.contentorRodape.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.contentorTopo.ResumeLayout(False)
        Me.contentorTopoMenu.ResumeLayout(False)
        Me.contentorTopoMenu.PerformLayout()
        Me.barraDeMenu.ResumeLayout(False)
        Me.barraDeMenu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents contentrCasa As System.Windows.Forms.Panel
    Friend WithEvents contentorSala As System.Windows.Forms.Panel
    Friend WithEvents panelSalaCentral As System.Windows.Forms.Panel
    Friend WithEvents contentorSalaEsquerda As System.Windows.Forms.Panel
    Friend WithEvents barradeMenuEsquerdo As System.Windows.Forms.ToolStrip
    Friend WithEvents botaoPaginaInical As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaFacturas As System.Windows.Forms.ToolStripButton
    Friend WithEvents subMenuServicos As System.Windows.Forms.ToolStripButton
    Friend WithEvents subMenuClientes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents contentorRodape As System.Windows.Forms.Panel
    Friend WithEvents contentorTopo As System.Windows.Forms.Panel
    Friend WithEvents contentorTopoMenu As System.Windows.Forms.Panel
    Friend WithEvents barraDeMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AplicaçãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoSairDaAplicacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarLojaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoAbrirCaixaIndividual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoFecharCaixaIndividual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoPainelDeControlo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatóriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinhasVendasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GerirProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerListaDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AplicativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacutraçãoElectrónicaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelInformacaoAGT As System.Windows.Forms.Panel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeTipoDeItem As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents CRIARUMTICKETToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As Windows.Forms.ToolStripButton
    Friend WithEvents VoltarToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerMeusTicketToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManutençãoToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestãoDeDocumentosFEToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoFacturaManual As Windows.Forms.ToolStripButton
    Friend WithEvents SobreToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents OAplicativoToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReabrirCaixaToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents subMenuPortalAGT As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoCambiarSenha As Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoRecibos As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFornecedores As Windows.Forms.ToolStripButton
    Friend WithEvents ListagemDePróformasToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosDocumentosComerciaisToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetençãoNaFotePagasToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReiniciarAplicaçãoToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinhaLicençaToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestarConexãoComAInternetToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents trabalhadorDoFundo As System.ComponentModel.BackgroundWorker
End Class
