<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPainelCONTROLO
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPainelCONTROLO))
        Me.contentrCasa = New System.Windows.Forms.Panel()
        Me.contentorSala = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.contentorSalaEsquerda = New System.Windows.Forms.Panel()
        Me.barradeMenuEsquerdo = New System.Windows.Forms.ToolStrip()
        Me.botaoVoltar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAtalhos = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ProdutosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SériesDeDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IventarioDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.subMenuFacturasAngogestao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.botaoDefinicoesDefacturas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParâmetrosDaEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcluirLogótipoDaEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.contentorTopo = New System.Windows.Forms.Panel()
        Me.contentorTopoMenu = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DefiniçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatórioDeRetençãoDeFonteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorDeVendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoltarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RELATÓRIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendasDeMercadoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetençãoNaFonteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaçãoElectrónicaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarFacturasPendentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SériesDeDocumentosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoConsultarSerie = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoGerirSeries = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaçãoElectrónicaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoAderirNaFe = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoGerirChavesDaFe = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiçosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarProdutosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarProdutosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GerirTiposDeRetençãoNaFonteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoGrupoTerritorio = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoGerirPaises = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoGerirProvincias = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinhasMoedasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilizadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnosFiscaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormasDePagamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEFINIÇÕESToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoMultiEmpresas = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoConcluirActualizacao1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreOAplicativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataActualToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistoDoSistemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoRegistar = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoVerDetalhesDeRegisto = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuporteTécnicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarServiçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarProdutosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DestalhesDaFElectrónicaExclusivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorDeVendasTesteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcertoDeSériesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListarSériesDaAGTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestãoDeDocumentosFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoFazermanutencaoDeDocumentos = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventárioDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AplicativosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompararTextosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelInformacaoAGT = New System.Windows.Forms.Panel()
        Me.TabelasFiscaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestãoDeMoedasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.contentrCasa.SuspendLayout()
        Me.contentorSala.SuspendLayout()
        Me.contentorSalaEsquerda.SuspendLayout()
        Me.barradeMenuEsquerdo.SuspendLayout()
        Me.contentorTopo.SuspendLayout()
        Me.contentorTopoMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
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
        Me.contentrCasa.Size = New System.Drawing.Size(1116, 735)
        Me.contentrCasa.TabIndex = 2
        '
        'contentorSala
        '
        Me.contentorSala.Controls.Add(Me.panelSalaCentral)
        Me.contentorSala.Controls.Add(Me.contentorSalaEsquerda)
        Me.contentorSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSala.Location = New System.Drawing.Point(0, 54)
        Me.contentorSala.Name = "contentorSala"
        Me.contentorSala.Size = New System.Drawing.Size(1116, 632)
        Me.contentorSala.TabIndex = 2
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(219, 0)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(897, 632)
        Me.panelSalaCentral.TabIndex = 2
        '
        'contentorSalaEsquerda
        '
        Me.contentorSalaEsquerda.Controls.Add(Me.barradeMenuEsquerdo)
        Me.contentorSalaEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorSalaEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaEsquerda.Name = "contentorSalaEsquerda"
        Me.contentorSalaEsquerda.Size = New System.Drawing.Size(219, 632)
        Me.contentorSalaEsquerda.TabIndex = 1
        '
        'barradeMenuEsquerdo
        '
        Me.barradeMenuEsquerdo.Dock = System.Windows.Forms.DockStyle.Left
        Me.barradeMenuEsquerdo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barradeMenuEsquerdo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.barradeMenuEsquerdo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoVoltar, Me.ToolStripSeparator1, Me.ToolStripButton6, Me.ToolStripSeparator3, Me.menuAtalhos, Me.ToolStripDropDownButton1, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton3})
        Me.barradeMenuEsquerdo.Location = New System.Drawing.Point(0, 0)
        Me.barradeMenuEsquerdo.Name = "barradeMenuEsquerdo"
        Me.barradeMenuEsquerdo.Size = New System.Drawing.Size(146, 632)
        Me.barradeMenuEsquerdo.TabIndex = 0
        Me.barradeMenuEsquerdo.Text = "ToolStrip1"
        '
        'botaoVoltar
        '
        Me.botaoVoltar.Image = CType(resources.GetObject("botaoVoltar.Image"), System.Drawing.Image)
        Me.botaoVoltar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoVoltar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.botaoVoltar.Name = "botaoVoltar"
        Me.botaoVoltar.Size = New System.Drawing.Size(143, 52)
        Me.botaoVoltar.Text = "Voltar"
        Me.botaoVoltar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(143, 60)
        Me.ToolStripButton6.Text = "ESTATÍSTICA"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(143, 6)
        '
        'menuAtalhos
        '
        Me.menuAtalhos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdutosToolStripMenuItem1, Me.ServiçosToolStripMenuItem, Me.SériesDeDocumentosToolStripMenuItem, Me.IventarioDeProdutosToolStripMenuItem})
        Me.menuAtalhos.Image = CType(resources.GetObject("menuAtalhos.Image"), System.Drawing.Image)
        Me.menuAtalhos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.menuAtalhos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuAtalhos.Name = "menuAtalhos"
        Me.menuAtalhos.Size = New System.Drawing.Size(143, 60)
        Me.menuAtalhos.Text = "ATALHOS"
        Me.menuAtalhos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProdutosToolStripMenuItem1
        '
        Me.ProdutosToolStripMenuItem1.Name = "ProdutosToolStripMenuItem1"
        Me.ProdutosToolStripMenuItem1.Size = New System.Drawing.Size(285, 28)
        Me.ProdutosToolStripMenuItem1.Text = "Produtos"
        '
        'ServiçosToolStripMenuItem
        '
        Me.ServiçosToolStripMenuItem.Name = "ServiçosToolStripMenuItem"
        Me.ServiçosToolStripMenuItem.Size = New System.Drawing.Size(285, 28)
        Me.ServiçosToolStripMenuItem.Text = "Serviços"
        '
        'SériesDeDocumentosToolStripMenuItem
        '
        Me.SériesDeDocumentosToolStripMenuItem.Name = "SériesDeDocumentosToolStripMenuItem"
        Me.SériesDeDocumentosToolStripMenuItem.Size = New System.Drawing.Size(285, 28)
        Me.SériesDeDocumentosToolStripMenuItem.Text = "Séries de Documentos"
        '
        'IventarioDeProdutosToolStripMenuItem
        '
        Me.IventarioDeProdutosToolStripMenuItem.Name = "IventarioDeProdutosToolStripMenuItem"
        Me.IventarioDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(285, 28)
        Me.IventarioDeProdutosToolStripMenuItem.Text = "Inventario de Produtos"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.subMenuFacturasAngogestao})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(143, 60)
        Me.ToolStripDropDownButton1.Text = "TERCEIROS"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(276, 28)
        Me.ToolStripMenuItem1.Text = "Clientes"
        '
        'subMenuFacturasAngogestao
        '
        Me.subMenuFacturasAngogestao.Name = "subMenuFacturasAngogestao"
        Me.subMenuFacturasAngogestao.Size = New System.Drawing.Size(276, 28)
        Me.subMenuFacturasAngogestao.Text = "Facturas (Angogestão)"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(143, 60)
        Me.ToolStripDropDownButton2.Text = "DOC MANUAIS"
        Me.ToolStripDropDownButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(371, 28)
        Me.ToolStripMenuItem2.Text = "Facturas (Prestação de Serviços)"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoDefinicoesDefacturas, Me.ParâmetrosDaEmpresaToolStripMenuItem})
        Me.ToolStripDropDownButton3.Image = CType(resources.GetObject("ToolStripDropDownButton3.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(143, 60)
        Me.ToolStripDropDownButton3.Text = "DEFINIÇÕES"
        Me.ToolStripDropDownButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoDefinicoesDefacturas
        '
        Me.botaoDefinicoesDefacturas.Image = CType(resources.GetObject("botaoDefinicoesDefacturas.Image"), System.Drawing.Image)
        Me.botaoDefinicoesDefacturas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoDefinicoesDefacturas.Name = "botaoDefinicoesDefacturas"
        Me.botaoDefinicoesDefacturas.Size = New System.Drawing.Size(296, 30)
        Me.botaoDefinicoesDefacturas.Text = "De facturas"
        '
        'ParâmetrosDaEmpresaToolStripMenuItem
        '
        Me.ParâmetrosDaEmpresaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcluirLogótipoDaEmpresaToolStripMenuItem})
        Me.ParâmetrosDaEmpresaToolStripMenuItem.Name = "ParâmetrosDaEmpresaToolStripMenuItem"
        Me.ParâmetrosDaEmpresaToolStripMenuItem.Size = New System.Drawing.Size(296, 30)
        Me.ParâmetrosDaEmpresaToolStripMenuItem.Text = "Parâmetros da Empresa"
        '
        'ExcluirLogótipoDaEmpresaToolStripMenuItem
        '
        Me.ExcluirLogótipoDaEmpresaToolStripMenuItem.Name = "ExcluirLogótipoDaEmpresaToolStripMenuItem"
        Me.ExcluirLogótipoDaEmpresaToolStripMenuItem.Size = New System.Drawing.Size(331, 28)
        Me.ExcluirLogótipoDaEmpresaToolStripMenuItem.Text = "Excluir logótipo da Empresa"
        '
        'contentorRodape
        '
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 686)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(1116, 49)
        Me.contentorRodape.TabIndex = 1
        Me.contentorRodape.Visible = False
        '
        'contentorTopo
        '
        Me.contentorTopo.Controls.Add(Me.contentorTopoMenu)
        Me.contentorTopo.Controls.Add(Me.panelInformacaoAGT)
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(1116, 54)
        Me.contentorTopo.TabIndex = 0
        '
        'contentorTopoMenu
        '
        Me.contentorTopoMenu.BackColor = System.Drawing.Color.White
        Me.contentorTopoMenu.Controls.Add(Me.MenuStrip1)
        Me.contentorTopoMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorTopoMenu.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopoMenu.Name = "contentorTopoMenu"
        Me.contentorTopoMenu.Size = New System.Drawing.Size(854, 54)
        Me.contentorTopoMenu.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefiniçõesToolStripMenuItem, Me.RELATÓRIToolStripMenuItem, Me.FacturaçãoElectrónicaToolStripMenuItem, Me.TabelasToolStripMenuItem, Me.DEFINIÇÕESToolStripMenuItem1, Me.AjudaToolStripMenuItem, Me.SuporteTécnicoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(854, 32)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DefiniçõesToolStripMenuItem
        '
        Me.DefiniçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RelatórioDeRetençãoDeFonteToolStripMenuItem, Me.MonitorDeVendasToolStripMenuItem, Me.VoltarToolStripMenuItem})
        Me.DefiniçõesToolStripMenuItem.Image = CType(resources.GetObject("DefiniçõesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DefiniçõesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DefiniçõesToolStripMenuItem.Name = "DefiniçõesToolStripMenuItem"
        Me.DefiniçõesToolStripMenuItem.Size = New System.Drawing.Size(101, 28)
        Me.DefiniçõesToolStripMenuItem.Text = "VENDAS"
        '
        'RelatórioDeRetençãoDeFonteToolStripMenuItem
        '
        Me.RelatórioDeRetençãoDeFonteToolStripMenuItem.Name = "RelatórioDeRetençãoDeFonteToolStripMenuItem"
        Me.RelatórioDeRetençãoDeFonteToolStripMenuItem.Size = New System.Drawing.Size(313, 30)
        Me.RelatórioDeRetençãoDeFonteToolStripMenuItem.Text = "Relatório de Retenção de Fonte"
        '
        'MonitorDeVendasToolStripMenuItem
        '
        Me.MonitorDeVendasToolStripMenuItem.Name = "MonitorDeVendasToolStripMenuItem"
        Me.MonitorDeVendasToolStripMenuItem.Size = New System.Drawing.Size(313, 30)
        Me.MonitorDeVendasToolStripMenuItem.Text = "Monitor de Vendas"
        '
        'VoltarToolStripMenuItem
        '
        Me.VoltarToolStripMenuItem.Image = CType(resources.GetObject("VoltarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VoltarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VoltarToolStripMenuItem.Name = "VoltarToolStripMenuItem"
        Me.VoltarToolStripMenuItem.Size = New System.Drawing.Size(313, 30)
        Me.VoltarToolStripMenuItem.Text = "Voltar"
        '
        'RELATÓRIToolStripMenuItem
        '
        Me.RELATÓRIToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VendasToolStripMenuItem, Me.VendasDeMercadoriaToolStripMenuItem, Me.RetençãoNaFonteToolStripMenuItem})
        Me.RELATÓRIToolStripMenuItem.Image = CType(resources.GetObject("RELATÓRIToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RELATÓRIToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RELATÓRIToolStripMenuItem.Name = "RELATÓRIToolStripMenuItem"
        Me.RELATÓRIToolStripMenuItem.Size = New System.Drawing.Size(123, 28)
        Me.RELATÓRIToolStripMenuItem.Text = "RELATÓRIO"
        '
        'VendasToolStripMenuItem
        '
        Me.VendasToolStripMenuItem.Image = CType(resources.GetObject("VendasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VendasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VendasToolStripMenuItem.Name = "VendasToolStripMenuItem"
        Me.VendasToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.VendasToolStripMenuItem.Text = "Vendas de Serviços"
        '
        'VendasDeMercadoriaToolStripMenuItem
        '
        Me.VendasDeMercadoriaToolStripMenuItem.Image = CType(resources.GetObject("VendasDeMercadoriaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VendasDeMercadoriaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VendasDeMercadoriaToolStripMenuItem.Name = "VendasDeMercadoriaToolStripMenuItem"
        Me.VendasDeMercadoriaToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.VendasDeMercadoriaToolStripMenuItem.Text = "Vendas de Mercadoria"
        '
        'RetençãoNaFonteToolStripMenuItem
        '
        Me.RetençãoNaFonteToolStripMenuItem.Image = CType(resources.GetObject("RetençãoNaFonteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RetençãoNaFonteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RetençãoNaFonteToolStripMenuItem.Name = "RetençãoNaFonteToolStripMenuItem"
        Me.RetençãoNaFonteToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.RetençãoNaFonteToolStripMenuItem.Text = "Retenção na Fonte"
        '
        'FacturaçãoElectrónicaToolStripMenuItem
        '
        Me.FacturaçãoElectrónicaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnviarFacturasPendentesToolStripMenuItem, Me.SériesDeDocumentosToolStripMenuItem1, Me.FacturaçãoElectrónicaToolStripMenuItem1})
        Me.FacturaçãoElectrónicaToolStripMenuItem.Image = CType(resources.GetObject("FacturaçãoElectrónicaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FacturaçãoElectrónicaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturaçãoElectrónicaToolStripMenuItem.Name = "FacturaçãoElectrónicaToolStripMenuItem"
        Me.FacturaçãoElectrónicaToolStripMenuItem.Size = New System.Drawing.Size(75, 28)
        Me.FacturaçãoElectrónicaToolStripMenuItem.Text = "AGT"
        '
        'EnviarFacturasPendentesToolStripMenuItem
        '
        Me.EnviarFacturasPendentesToolStripMenuItem.Name = "EnviarFacturasPendentesToolStripMenuItem"
        Me.EnviarFacturasPendentesToolStripMenuItem.Size = New System.Drawing.Size(263, 26)
        Me.EnviarFacturasPendentesToolStripMenuItem.Text = "Enviar facturas Pendentes"
        '
        'SériesDeDocumentosToolStripMenuItem1
        '
        Me.SériesDeDocumentosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoConsultarSerie, Me.botaoGerirSeries})
        Me.SériesDeDocumentosToolStripMenuItem1.Name = "SériesDeDocumentosToolStripMenuItem1"
        Me.SériesDeDocumentosToolStripMenuItem1.Size = New System.Drawing.Size(263, 26)
        Me.SériesDeDocumentosToolStripMenuItem1.Text = "Séries de Documentos"
        '
        'botaoConsultarSerie
        '
        Me.botaoConsultarSerie.Name = "botaoConsultarSerie"
        Me.botaoConsultarSerie.Size = New System.Drawing.Size(165, 26)
        Me.botaoConsultarSerie.Text = "Consultar"
        '
        'botaoGerirSeries
        '
        Me.botaoGerirSeries.Name = "botaoGerirSeries"
        Me.botaoGerirSeries.Size = New System.Drawing.Size(165, 26)
        Me.botaoGerirSeries.Text = "Gerir Séries"
        '
        'FacturaçãoElectrónicaToolStripMenuItem1
        '
        Me.FacturaçãoElectrónicaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoAderirNaFe, Me.botaoGerirChavesDaFe})
        Me.FacturaçãoElectrónicaToolStripMenuItem1.Name = "FacturaçãoElectrónicaToolStripMenuItem1"
        Me.FacturaçãoElectrónicaToolStripMenuItem1.Size = New System.Drawing.Size(263, 26)
        Me.FacturaçãoElectrónicaToolStripMenuItem1.Text = "Facturação Electrónica"
        '
        'botaoAderirNaFe
        '
        Me.botaoAderirNaFe.Name = "botaoAderirNaFe"
        Me.botaoAderirNaFe.Size = New System.Drawing.Size(208, 26)
        Me.botaoAderirNaFe.Text = "Aderir"
        '
        'botaoGerirChavesDaFe
        '
        Me.botaoGerirChavesDaFe.Name = "botaoGerirChavesDaFe"
        Me.botaoGerirChavesDaFe.Size = New System.Drawing.Size(208, 26)
        Me.botaoGerirChavesDaFe.Text = "Gestão de Chaves"
        '
        'TabelasToolStripMenuItem
        '
        Me.TabelasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdutosToolStripMenuItem, Me.ServiçosToolStripMenuItem1, Me.botaoGrupoTerritorio, Me.MinhasMoedasToolStripMenuItem, Me.UtilizadoresToolStripMenuItem, Me.AnosFiscaisToolStripMenuItem, Me.FormasDePagamentoToolStripMenuItem, Me.TabelasFiscaisToolStripMenuItem})
        Me.TabelasToolStripMenuItem.Image = CType(resources.GetObject("TabelasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TabelasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TabelasToolStripMenuItem.Name = "TabelasToolStripMenuItem"
        Me.TabelasToolStripMenuItem.Size = New System.Drawing.Size(105, 28)
        Me.TabelasToolStripMenuItem.Text = "TABELAS"
        '
        'ProdutosToolStripMenuItem
        '
        Me.ProdutosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarProdutosToolStripMenuItem, Me.ImportarProdutosToolStripMenuItem})
        Me.ProdutosToolStripMenuItem.Image = CType(resources.GetObject("ProdutosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProdutosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProdutosToolStripMenuItem.Name = "ProdutosToolStripMenuItem"
        Me.ProdutosToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.ProdutosToolStripMenuItem.Text = "Produtos"
        '
        'ExportarProdutosToolStripMenuItem
        '
        Me.ExportarProdutosToolStripMenuItem.Name = "ExportarProdutosToolStripMenuItem"
        Me.ExportarProdutosToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.ExportarProdutosToolStripMenuItem.Text = "Exportar Produtos"
        '
        'ImportarProdutosToolStripMenuItem
        '
        Me.ImportarProdutosToolStripMenuItem.Name = "ImportarProdutosToolStripMenuItem"
        Me.ImportarProdutosToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.ImportarProdutosToolStripMenuItem.Text = "Importar Produtos"
        '
        'ServiçosToolStripMenuItem1
        '
        Me.ServiçosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarProdutosToolStripMenuItem1, Me.ImportarProdutosToolStripMenuItem1, Me.GerirTiposDeRetençãoNaFonteToolStripMenuItem})
        Me.ServiçosToolStripMenuItem1.Image = CType(resources.GetObject("ServiçosToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ServiçosToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ServiçosToolStripMenuItem1.Name = "ServiçosToolStripMenuItem1"
        Me.ServiçosToolStripMenuItem1.Size = New System.Drawing.Size(243, 30)
        Me.ServiçosToolStripMenuItem1.Text = "Serviços"
        '
        'ExportarProdutosToolStripMenuItem1
        '
        Me.ExportarProdutosToolStripMenuItem1.Name = "ExportarProdutosToolStripMenuItem1"
        Me.ExportarProdutosToolStripMenuItem1.Size = New System.Drawing.Size(316, 26)
        Me.ExportarProdutosToolStripMenuItem1.Text = "Exportar Produtos"
        '
        'ImportarProdutosToolStripMenuItem1
        '
        Me.ImportarProdutosToolStripMenuItem1.Name = "ImportarProdutosToolStripMenuItem1"
        Me.ImportarProdutosToolStripMenuItem1.Size = New System.Drawing.Size(316, 26)
        Me.ImportarProdutosToolStripMenuItem1.Text = "Importar Produtos"
        '
        'GerirTiposDeRetençãoNaFonteToolStripMenuItem
        '
        Me.GerirTiposDeRetençãoNaFonteToolStripMenuItem.Name = "GerirTiposDeRetençãoNaFonteToolStripMenuItem"
        Me.GerirTiposDeRetençãoNaFonteToolStripMenuItem.Size = New System.Drawing.Size(316, 26)
        Me.GerirTiposDeRetençãoNaFonteToolStripMenuItem.Text = "Gerir Tipos de retenção na Fonte"
        '
        'botaoGrupoTerritorio
        '
        Me.botaoGrupoTerritorio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoGerirPaises, Me.botaoGerirProvincias})
        Me.botaoGrupoTerritorio.Image = CType(resources.GetObject("botaoGrupoTerritorio.Image"), System.Drawing.Image)
        Me.botaoGrupoTerritorio.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoGrupoTerritorio.Name = "botaoGrupoTerritorio"
        Me.botaoGrupoTerritorio.Size = New System.Drawing.Size(243, 30)
        Me.botaoGrupoTerritorio.Text = "Territórios"
        '
        'botaoGerirPaises
        '
        Me.botaoGerirPaises.Name = "botaoGerirPaises"
        Me.botaoGerirPaises.Size = New System.Drawing.Size(194, 26)
        Me.botaoGerirPaises.Text = "Gerir Países"
        '
        'botaoGerirProvincias
        '
        Me.botaoGerirProvincias.Name = "botaoGerirProvincias"
        Me.botaoGerirProvincias.Size = New System.Drawing.Size(194, 26)
        Me.botaoGerirProvincias.Text = "Gerir Províncias"
        '
        'MinhasMoedasToolStripMenuItem
        '
        Me.MinhasMoedasToolStripMenuItem.Image = CType(resources.GetObject("MinhasMoedasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MinhasMoedasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MinhasMoedasToolStripMenuItem.Name = "MinhasMoedasToolStripMenuItem"
        Me.MinhasMoedasToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.MinhasMoedasToolStripMenuItem.Text = "Minhas Moedas"
        '
        'UtilizadoresToolStripMenuItem
        '
        Me.UtilizadoresToolStripMenuItem.Image = CType(resources.GetObject("UtilizadoresToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UtilizadoresToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.UtilizadoresToolStripMenuItem.Name = "UtilizadoresToolStripMenuItem"
        Me.UtilizadoresToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.UtilizadoresToolStripMenuItem.Text = "Utilizadores"
        '
        'AnosFiscaisToolStripMenuItem
        '
        Me.AnosFiscaisToolStripMenuItem.Image = CType(resources.GetObject("AnosFiscaisToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnosFiscaisToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AnosFiscaisToolStripMenuItem.Name = "AnosFiscaisToolStripMenuItem"
        Me.AnosFiscaisToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.AnosFiscaisToolStripMenuItem.Text = "Anos Fiscais"
        '
        'FormasDePagamentoToolStripMenuItem
        '
        Me.FormasDePagamentoToolStripMenuItem.Name = "FormasDePagamentoToolStripMenuItem"
        Me.FormasDePagamentoToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.FormasDePagamentoToolStripMenuItem.Text = "Formas de Pagamento"
        '
        'DEFINIÇÕESToolStripMenuItem1
        '
        Me.DEFINIÇÕESToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurarEmpresaToolStripMenuItem, Me.botaoMultiEmpresas})
        Me.DEFINIÇÕESToolStripMenuItem1.Image = CType(resources.GetObject("DEFINIÇÕESToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DEFINIÇÕESToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DEFINIÇÕESToolStripMenuItem1.Name = "DEFINIÇÕESToolStripMenuItem1"
        Me.DEFINIÇÕESToolStripMenuItem1.Size = New System.Drawing.Size(121, 28)
        Me.DEFINIÇÕESToolStripMenuItem1.Text = "Definições"
        '
        'ConfigurarEmpresaToolStripMenuItem
        '
        Me.ConfigurarEmpresaToolStripMenuItem.Image = CType(resources.GetObject("ConfigurarEmpresaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConfigurarEmpresaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ConfigurarEmpresaToolStripMenuItem.Name = "ConfigurarEmpresaToolStripMenuItem"
        Me.ConfigurarEmpresaToolStripMenuItem.Size = New System.Drawing.Size(246, 30)
        Me.ConfigurarEmpresaToolStripMenuItem.Text = "Configurar Empresa"
        '
        'botaoMultiEmpresas
        '
        Me.botaoMultiEmpresas.Image = CType(resources.GetObject("botaoMultiEmpresas.Image"), System.Drawing.Image)
        Me.botaoMultiEmpresas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoMultiEmpresas.Name = "botaoMultiEmpresas"
        Me.botaoMultiEmpresas.Size = New System.Drawing.Size(246, 30)
        Me.botaoMultiEmpresas.Text = "Gestor Multi-Empresas"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualizaçõesToolStripMenuItem, Me.SobreToolStripMenuItem, Me.TestesToolStripMenuItem, Me.RegistoDoSistemaToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Image = CType(resources.GetObject("AjudaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AjudaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(86, 28)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'ActualizaçõesToolStripMenuItem
        '
        Me.ActualizaçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoConcluirActualizacao1})
        Me.ActualizaçõesToolStripMenuItem.Image = CType(resources.GetObject("ActualizaçõesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ActualizaçõesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ActualizaçõesToolStripMenuItem.Name = "ActualizaçõesToolStripMenuItem"
        Me.ActualizaçõesToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.ActualizaçõesToolStripMenuItem.Text = "Actualizações"
        '
        'botaoConcluirActualizacao1
        '
        Me.botaoConcluirActualizacao1.Image = CType(resources.GetObject("botaoConcluirActualizacao1.Image"), System.Drawing.Image)
        Me.botaoConcluirActualizacao1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoConcluirActualizacao1.Name = "botaoConcluirActualizacao1"
        Me.botaoConcluirActualizacao1.Size = New System.Drawing.Size(246, 30)
        Me.botaoConcluirActualizacao1.Text = "Concluir Actualizações"
        '
        'SobreToolStripMenuItem
        '
        Me.SobreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SobreOAplicativoToolStripMenuItem})
        Me.SobreToolStripMenuItem.Image = CType(resources.GetObject("SobreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SobreToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SobreToolStripMenuItem.Name = "SobreToolStripMenuItem"
        Me.SobreToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.SobreToolStripMenuItem.Text = "Sobre"
        '
        'SobreOAplicativoToolStripMenuItem
        '
        Me.SobreOAplicativoToolStripMenuItem.Image = CType(resources.GetObject("SobreOAplicativoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SobreOAplicativoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SobreOAplicativoToolStripMenuItem.Name = "SobreOAplicativoToolStripMenuItem"
        Me.SobreOAplicativoToolStripMenuItem.Size = New System.Drawing.Size(219, 30)
        Me.SobreOAplicativoToolStripMenuItem.Text = "Sobre o Aplicativo"
        '
        'TestesToolStripMenuItem
        '
        Me.TestesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataActualToolStripMenuItem, Me.DataActualToolStripMenuItem1})
        Me.TestesToolStripMenuItem.Image = CType(resources.GetObject("TestesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TestesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TestesToolStripMenuItem.Name = "TestesToolStripMenuItem"
        Me.TestesToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.TestesToolStripMenuItem.Text = "Testes"
        '
        'DataActualToolStripMenuItem
        '
        Me.DataActualToolStripMenuItem.Name = "DataActualToolStripMenuItem"
        Me.DataActualToolStripMenuItem.Size = New System.Drawing.Size(210, 26)
        Me.DataActualToolStripMenuItem.Text = "Data e hora actual"
        '
        'DataActualToolStripMenuItem1
        '
        Me.DataActualToolStripMenuItem1.Name = "DataActualToolStripMenuItem1"
        Me.DataActualToolStripMenuItem1.Size = New System.Drawing.Size(210, 26)
        Me.DataActualToolStripMenuItem1.Text = "Data actual"
        '
        'RegistoDoSistemaToolStripMenuItem
        '
        Me.RegistoDoSistemaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoRegistar, Me.botaoVerDetalhesDeRegisto})
        Me.RegistoDoSistemaToolStripMenuItem.Image = CType(resources.GetObject("RegistoDoSistemaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistoDoSistemaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RegistoDoSistemaToolStripMenuItem.Name = "RegistoDoSistemaToolStripMenuItem"
        Me.RegistoDoSistemaToolStripMenuItem.Size = New System.Drawing.Size(222, 30)
        Me.RegistoDoSistemaToolStripMenuItem.Text = "Registo do Sistema"
        '
        'botaoRegistar
        '
        Me.botaoRegistar.Image = CType(resources.GetObject("botaoRegistar.Image"), System.Drawing.Image)
        Me.botaoRegistar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoRegistar.Name = "botaoRegistar"
        Me.botaoRegistar.Size = New System.Drawing.Size(253, 30)
        Me.botaoRegistar.Text = "Registar Licença"
        '
        'botaoVerDetalhesDeRegisto
        '
        Me.botaoVerDetalhesDeRegisto.Image = CType(resources.GetObject("botaoVerDetalhesDeRegisto.Image"), System.Drawing.Image)
        Me.botaoVerDetalhesDeRegisto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoVerDetalhesDeRegisto.Name = "botaoVerDetalhesDeRegisto"
        Me.botaoVerDetalhesDeRegisto.Size = New System.Drawing.Size(253, 30)
        Me.botaoVerDetalhesDeRegisto.Text = "Ver detalhes de registo"
        '
        'SuporteTécnicoToolStripMenuItem
        '
        Me.SuporteTécnicoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarServiçosToolStripMenuItem, Me.ImportarProdutosToolStripMenuItem2, Me.DestalhesDaFElectrónicaExclusivoToolStripMenuItem, Me.MonitorDeVendasTesteToolStripMenuItem, Me.AcertoDeSériesToolStripMenuItem, Me.ListarSériesDaAGTToolStripMenuItem, Me.GestãoDeDocumentosFEToolStripMenuItem, Me.botaoFazermanutencaoDeDocumentos, Me.InventárioDeProdutosToolStripMenuItem, Me.AplicativosToolStripMenuItem})
        Me.SuporteTécnicoToolStripMenuItem.Image = CType(resources.GetObject("SuporteTécnicoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SuporteTécnicoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SuporteTécnicoToolStripMenuItem.Name = "SuporteTécnicoToolStripMenuItem"
        Me.SuporteTécnicoToolStripMenuItem.Size = New System.Drawing.Size(144, 28)
        Me.SuporteTécnicoToolStripMenuItem.Text = "MANUTENÇÃO"
        '
        'ExportarServiçosToolStripMenuItem
        '
        Me.ExportarServiçosToolStripMenuItem.Name = "ExportarServiçosToolStripMenuItem"
        Me.ExportarServiçosToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.ExportarServiçosToolStripMenuItem.Text = "Exportar Serviços"
        '
        'ImportarProdutosToolStripMenuItem2
        '
        Me.ImportarProdutosToolStripMenuItem2.Name = "ImportarProdutosToolStripMenuItem2"
        Me.ImportarProdutosToolStripMenuItem2.Size = New System.Drawing.Size(361, 30)
        Me.ImportarProdutosToolStripMenuItem2.Text = "Importar Produtos/Serviços"
        '
        'DestalhesDaFElectrónicaExclusivoToolStripMenuItem
        '
        Me.DestalhesDaFElectrónicaExclusivoToolStripMenuItem.Name = "DestalhesDaFElectrónicaExclusivoToolStripMenuItem"
        Me.DestalhesDaFElectrónicaExclusivoToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.DestalhesDaFElectrónicaExclusivoToolStripMenuItem.Text = "Destalhes da F. Electrónica (Exclusivo)"
        '
        'MonitorDeVendasTesteToolStripMenuItem
        '
        Me.MonitorDeVendasTesteToolStripMenuItem.Name = "MonitorDeVendasTesteToolStripMenuItem"
        Me.MonitorDeVendasTesteToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.MonitorDeVendasTesteToolStripMenuItem.Text = "Monitor de Vendas Teste"
        '
        'AcertoDeSériesToolStripMenuItem
        '
        Me.AcertoDeSériesToolStripMenuItem.Name = "AcertoDeSériesToolStripMenuItem"
        Me.AcertoDeSériesToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.AcertoDeSériesToolStripMenuItem.Text = "Acerto de Séries"
        '
        'ListarSériesDaAGTToolStripMenuItem
        '
        Me.ListarSériesDaAGTToolStripMenuItem.Name = "ListarSériesDaAGTToolStripMenuItem"
        Me.ListarSériesDaAGTToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.ListarSériesDaAGTToolStripMenuItem.Text = "Listar Séries da AGT"
        '
        'GestãoDeDocumentosFEToolStripMenuItem
        '
        Me.GestãoDeDocumentosFEToolStripMenuItem.Name = "GestãoDeDocumentosFEToolStripMenuItem"
        Me.GestãoDeDocumentosFEToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.GestãoDeDocumentosFEToolStripMenuItem.Text = "Gestão de Documentos FE"
        '
        'botaoFazermanutencaoDeDocumentos
        '
        Me.botaoFazermanutencaoDeDocumentos.Image = CType(resources.GetObject("botaoFazermanutencaoDeDocumentos.Image"), System.Drawing.Image)
        Me.botaoFazermanutencaoDeDocumentos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.botaoFazermanutencaoDeDocumentos.Name = "botaoFazermanutencaoDeDocumentos"
        Me.botaoFazermanutencaoDeDocumentos.Size = New System.Drawing.Size(361, 30)
        Me.botaoFazermanutencaoDeDocumentos.Text = "Fazer manutenção de Documentos"
        '
        'InventárioDeProdutosToolStripMenuItem
        '
        Me.InventárioDeProdutosToolStripMenuItem.Name = "InventárioDeProdutosToolStripMenuItem"
        Me.InventárioDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.InventárioDeProdutosToolStripMenuItem.Text = "Inventário de produtos"
        '
        'AplicativosToolStripMenuItem
        '
        Me.AplicativosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompararTextosToolStripMenuItem})
        Me.AplicativosToolStripMenuItem.Name = "AplicativosToolStripMenuItem"
        Me.AplicativosToolStripMenuItem.Size = New System.Drawing.Size(361, 30)
        Me.AplicativosToolStripMenuItem.Text = "Aplicativos"
        '
        'CompararTextosToolStripMenuItem
        '
        Me.CompararTextosToolStripMenuItem.Name = "CompararTextosToolStripMenuItem"
        Me.CompararTextosToolStripMenuItem.Size = New System.Drawing.Size(198, 26)
        Me.CompararTextosToolStripMenuItem.Text = "Comparar textos"
        '
        'panelInformacaoAGT
        '
        Me.panelInformacaoAGT.BackColor = System.Drawing.Color.White
        Me.panelInformacaoAGT.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelInformacaoAGT.Location = New System.Drawing.Point(854, 0)
        Me.panelInformacaoAGT.Name = "panelInformacaoAGT"
        Me.panelInformacaoAGT.Size = New System.Drawing.Size(262, 54)
        Me.panelInformacaoAGT.TabIndex = 0
        '
        'TabelasFiscaisToolStripMenuItem
        '
        Me.TabelasFiscaisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestãoDeMoedasToolStripMenuItem})
        Me.TabelasFiscaisToolStripMenuItem.Name = "TabelasFiscaisToolStripMenuItem"
        Me.TabelasFiscaisToolStripMenuItem.Size = New System.Drawing.Size(243, 30)
        Me.TabelasFiscaisToolStripMenuItem.Text = "Tabelas Fiscais"
        '
        'GestãoDeMoedasToolStripMenuItem
        '
        Me.GestãoDeMoedasToolStripMenuItem.Name = "GestãoDeMoedasToolStripMenuItem"
        Me.GestãoDeMoedasToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.GestãoDeMoedasToolStripMenuItem.Text = "Gestão de Moedas"
        '
        'FrmPainelCONTROLO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1116, 735)
        Me.Controls.Add(Me.contentrCasa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmPainelCONTROLO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Painel de Controlo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.contentrCasa.ResumeLayout(False)
        Me.contentorSala.ResumeLayout(False)
        Me.contentorSalaEsquerda.ResumeLayout(False)
        Me.contentorSalaEsquerda.PerformLayout()
        Me.barradeMenuEsquerdo.ResumeLayout(False)
        Me.barradeMenuEsquerdo.PerformLayout()
        Me.contentorTopo.ResumeLayout(False)
        Me.contentorTopoMenu.ResumeLayout(False)
        Me.contentorTopoMenu.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents contentrCasa As System.Windows.Forms.Panel
    Friend WithEvents contentorSala As System.Windows.Forms.Panel
    Friend WithEvents panelSalaCentral As System.Windows.Forms.Panel
    Friend WithEvents contentorSalaEsquerda As System.Windows.Forms.Panel
    Friend WithEvents barradeMenuEsquerdo As System.Windows.Forms.ToolStrip
    Friend WithEvents botaoVoltar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAtalhos As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ProdutosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SériesDeDocumentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents contentorRodape As System.Windows.Forms.Panel
    Friend WithEvents contentorTopo As System.Windows.Forms.Panel
    Friend WithEvents contentorTopoMenu As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DefiniçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelInformacaoAGT As System.Windows.Forms.Panel
    Friend WithEvents RelatórioDeRetençãoDeFonteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RELATÓRIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturaçãoElectrónicaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiçosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarProdutosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarProdutosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GerirTiposDeRetençãoNaFonteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuporteTécnicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarProdutosToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DestalhesDaFElectrónicaExclusivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoGrupoTerritorio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoGerirPaises As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoGerirProvincias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasDeMercadoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetençãoNaFonteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonitorDeVendasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonitorDeVendasTesteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinhasMoedasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcertoDeSériesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilizadoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizaçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoConcluirActualizacao1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SobreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SobreOAplicativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DEFINIÇÕESToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurarEmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListarSériesDaAGTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestãoDeDocumentosFEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnosFiscaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnviarFacturasPendentesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataActualToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoltarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents botaoDefinicoesDefacturas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SériesDeDocumentosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoConsultarSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoGerirSeries As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParâmetrosDaEmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcluirLogótipoDaEmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoFazermanutencaoDeDocumentos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistoDoSistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoRegistar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoVerDetalhesDeRegisto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IventarioDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventárioDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AplicativosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompararTextosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoMultiEmpresas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturaçãoElectrónicaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoAderirNaFe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents botaoGerirChavesDaFe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormasDePagamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents subMenuFacturasAngogestao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelasFiscaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestãoDeMoedasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
