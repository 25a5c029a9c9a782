<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuFacturacaoVD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuFacturacaoVD))
        Me.contentrCasa = New System.Windows.Forms.Panel()
        Me.contentorSala = New System.Windows.Forms.Panel()
        Me.panelSalaCentral = New System.Windows.Forms.Panel()
        Me.contentorSalaEsquerda = New System.Windows.Forms.Panel()
        Me.barradeMenuEsquerdo = New System.Windows.Forms.ToolStrip()
        Me.botaoPaginaInical = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaFacturas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.subMenuClientes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.subMenuProduto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BOTAOfORNECEDORES = New System.Windows.Forms.ToolStripButton()
        Me.subMenuPortalAGT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoRecibos = New System.Windows.Forms.ToolStripButton()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.rodapeTipoDeItem = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.legendaInfoCaixaTeste = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.textoCodigoLoja = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.legendaSerieFactura = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaCodigoAnoFisca = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.legendaCaeAGT = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.legendaCaeNata = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.legendaCodigoLoja = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.legendaCodigoEmpresa = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaCodigoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaCodigoCaixaGeral = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.legendaCodigoDiario = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.legendaNomeCompleto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.legendaUsername = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.ListagemDePróFormasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosDocumentosComerciaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirTiketToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerMeusTicketToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OAplicativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinhaLicençaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.botaoCambiarSenha = New System.Windows.Forms.ToolStripMenuItem()
        Me.TstarConexãoComAInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExposicaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerUsuáriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestãoDeDocumentosDaFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarTempoDeActividadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelInformacaoAGT = New System.Windows.Forms.Panel()
        Me.trabalhadorDoFundo = New System.ComponentModel.BackgroundWorker()
        Me.contentrCasa.SuspendLayout()
        Me.contentorSala.SuspendLayout()
        Me.contentorSalaEsquerda.SuspendLayout()
        Me.barradeMenuEsquerdo.SuspendLayout()
        Me.contentorRodape.SuspendLayout()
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
        Me.contentrCasa.Size = New System.Drawing.Size(1316, 838)
        Me.contentrCasa.TabIndex = 1
        '
        'contentorSala
        '
        Me.contentorSala.Controls.Add(Me.panelSalaCentral)
        Me.contentorSala.Controls.Add(Me.contentorSalaEsquerda)
        Me.contentorSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorSala.Location = New System.Drawing.Point(0, 51)
        Me.contentorSala.Name = "contentorSala"
        Me.contentorSala.Size = New System.Drawing.Size(1316, 673)
        Me.contentorSala.TabIndex = 2
        '
        'panelSalaCentral
        '
        Me.panelSalaCentral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelSalaCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSalaCentral.Location = New System.Drawing.Point(219, 0)
        Me.panelSalaCentral.Name = "panelSalaCentral"
        Me.panelSalaCentral.Size = New System.Drawing.Size(1097, 673)
        Me.panelSalaCentral.TabIndex = 2
        '
        'contentorSalaEsquerda
        '
        Me.contentorSalaEsquerda.Controls.Add(Me.barradeMenuEsquerdo)
        Me.contentorSalaEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorSalaEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorSalaEsquerda.Name = "contentorSalaEsquerda"
        Me.contentorSalaEsquerda.Size = New System.Drawing.Size(219, 673)
        Me.contentorSalaEsquerda.TabIndex = 1
        '
        'barradeMenuEsquerdo
        '
        Me.barradeMenuEsquerdo.Dock = System.Windows.Forms.DockStyle.Left
        Me.barradeMenuEsquerdo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barradeMenuEsquerdo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.barradeMenuEsquerdo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoPaginaInical, Me.ToolStripSeparator1, Me.botaFacturas, Me.ToolStripSeparator6, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton6, Me.ToolStripSeparator3, Me.subMenuClientes, Me.ToolStripSeparator5, Me.subMenuProduto, Me.ToolStripSeparator2, Me.BOTAOfORNECEDORES, Me.subMenuPortalAGT, Me.ToolStripSeparator7, Me.botaoRecibos})
        Me.barradeMenuEsquerdo.Location = New System.Drawing.Point(0, 0)
        Me.barradeMenuEsquerdo.Name = "barradeMenuEsquerdo"
        Me.barradeMenuEsquerdo.Size = New System.Drawing.Size(156, 673)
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(153, 6)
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
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(153, 60)
        Me.ToolStripButton3.Text = "N CRÉDITO"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(153, 6)
        Me.ToolStripSeparator4.Visible = False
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(153, 6)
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(153, 6)
        '
        'subMenuProduto
        '
        Me.subMenuProduto.Image = CType(resources.GetObject("subMenuProduto.Image"), System.Drawing.Image)
        Me.subMenuProduto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.subMenuProduto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.subMenuProduto.Name = "subMenuProduto"
        Me.subMenuProduto.Size = New System.Drawing.Size(153, 52)
        Me.subMenuProduto.Text = "PRODUTOS"
        Me.subMenuProduto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
        '
        'BOTAOfORNECEDORES
        '
        Me.BOTAOfORNECEDORES.Image = CType(resources.GetObject("BOTAOfORNECEDORES.Image"), System.Drawing.Image)
        Me.BOTAOfORNECEDORES.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BOTAOfORNECEDORES.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BOTAOfORNECEDORES.Name = "BOTAOfORNECEDORES"
        Me.BOTAOfORNECEDORES.Size = New System.Drawing.Size(153, 60)
        Me.BOTAOfORNECEDORES.Text = "FORNECEDORES"
        Me.BOTAOfORNECEDORES.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(153, 6)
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
        'contentorRodape
        '
        Me.contentorRodape.Controls.Add(Me.rodapeTipoDeItem)
        Me.contentorRodape.Controls.Add(Me.Button3)
        Me.contentorRodape.Controls.Add(Me.legendaInfoCaixaTeste)
        Me.contentorRodape.Controls.Add(Me.Label5)
        Me.contentorRodape.Controls.Add(Me.Button2)
        Me.contentorRodape.Controls.Add(Me.Button1)
        Me.contentorRodape.Controls.Add(Me.textoCodigoLoja)
        Me.contentorRodape.Controls.Add(Me.Label2)
        Me.contentorRodape.Controls.Add(Me.legendaSerieFactura)
        Me.contentorRodape.Controls.Add(Me.Label3)
        Me.contentorRodape.Controls.Add(Me.legendaCodigoAnoFisca)
        Me.contentorRodape.Controls.Add(Me.Label18)
        Me.contentorRodape.Controls.Add(Me.legendaCaeAGT)
        Me.contentorRodape.Controls.Add(Me.Label20)
        Me.contentorRodape.Controls.Add(Me.legendaCaeNata)
        Me.contentorRodape.Controls.Add(Me.Label22)
        Me.contentorRodape.Controls.Add(Me.legendaCodigoLoja)
        Me.contentorRodape.Controls.Add(Me.Label24)
        Me.contentorRodape.Controls.Add(Me.legendaCodigoEmpresa)
        Me.contentorRodape.Controls.Add(Me.Label10)
        Me.contentorRodape.Controls.Add(Me.legendaCodigoCaixaIndividual)
        Me.contentorRodape.Controls.Add(Me.Label12)
        Me.contentorRodape.Controls.Add(Me.legendaCodigoCaixaGeral)
        Me.contentorRodape.Controls.Add(Me.Label6)
        Me.contentorRodape.Controls.Add(Me.legendaCodigoDiario)
        Me.contentorRodape.Controls.Add(Me.Label8)
        Me.contentorRodape.Controls.Add(Me.legendaNomeCompleto)
        Me.contentorRodape.Controls.Add(Me.Label4)
        Me.contentorRodape.Controls.Add(Me.legendaUsername)
        Me.contentorRodape.Controls.Add(Me.Label1)
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 724)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(1316, 114)
        Me.contentorRodape.TabIndex = 1
        Me.contentorRodape.Visible = False
        '
        'rodapeTipoDeItem
        '
        Me.rodapeTipoDeItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rodapeTipoDeItem.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTipoDeItem.Location = New System.Drawing.Point(681, 93)
        Me.rodapeTipoDeItem.Name = "rodapeTipoDeItem"
        Me.rodapeTipoDeItem.Size = New System.Drawing.Size(159, 26)
        Me.rodapeTipoDeItem.TabIndex = 37
        Me.rodapeTipoDeItem.Text = "Iten"
        Me.rodapeTipoDeItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(432, 91)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(243, 28)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "Listar Licenças"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'legendaInfoCaixaTeste
        '
        Me.legendaInfoCaixaTeste.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.legendaInfoCaixaTeste.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaInfoCaixaTeste.Location = New System.Drawing.Point(568, 133)
        Me.legendaInfoCaixaTeste.Name = "legendaInfoCaixaTeste"
        Me.legendaInfoCaixaTeste.Size = New System.Drawing.Size(159, 26)
        Me.legendaInfoCaixaTeste.TabIndex = 35
        Me.legendaInfoCaixaTeste.Text = "Vazio"
        Me.legendaInfoCaixaTeste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(432, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 26)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Estado de caixa:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(432, 57)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(243, 28)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "CLIENTES"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(432, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(243, 40)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "ABRIR CAIXA"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'textoCodigoLoja
        '
        Me.textoCodigoLoja.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoLoja.Location = New System.Drawing.Point(685, 47)
        Me.textoCodigoLoja.Name = "textoCodigoLoja"
        Me.textoCodigoLoja.Size = New System.Drawing.Size(103, 26)
        Me.textoCodigoLoja.TabIndex = 31
        Me.textoCodigoLoja.Text = "AG"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(681, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 26)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Loja: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaSerieFactura
        '
        Me.legendaSerieFactura.BackColor = System.Drawing.Color.Silver
        Me.legendaSerieFactura.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaSerieFactura.Location = New System.Drawing.Point(1064, 131)
        Me.legendaSerieFactura.Name = "legendaSerieFactura"
        Me.legendaSerieFactura.Size = New System.Drawing.Size(230, 26)
        Me.legendaSerieFactura.TabIndex = 29
        Me.legendaSerieFactura.Text = "-----"
        Me.legendaSerieFactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(858, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 26)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "CÓD. SÉRIE FACTURA: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoAnoFisca
        '
        Me.legendaCodigoAnoFisca.BackColor = System.Drawing.Color.Silver
        Me.legendaCodigoAnoFisca.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoAnoFisca.Location = New System.Drawing.Point(1064, 102)
        Me.legendaCodigoAnoFisca.Name = "legendaCodigoAnoFisca"
        Me.legendaCodigoAnoFisca.Size = New System.Drawing.Size(230, 26)
        Me.legendaCodigoAnoFisca.TabIndex = 27
        Me.legendaCodigoAnoFisca.Text = "-----"
        Me.legendaCodigoAnoFisca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(858, 102)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(203, 26)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "CÓDIGO ANO FISCAL: "
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCaeAGT
        '
        Me.legendaCaeAGT.BackColor = System.Drawing.Color.Silver
        Me.legendaCaeAGT.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCaeAGT.Location = New System.Drawing.Point(1064, 71)
        Me.legendaCaeAGT.Name = "legendaCaeAGT"
        Me.legendaCaeAGT.Size = New System.Drawing.Size(230, 26)
        Me.legendaCaeAGT.TabIndex = 25
        Me.legendaCaeAGT.Text = "-----"
        Me.legendaCaeAGT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(858, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(203, 26)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "CAE AGT: "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCaeNata
        '
        Me.legendaCaeNata.BackColor = System.Drawing.Color.Silver
        Me.legendaCaeNata.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCaeNata.Location = New System.Drawing.Point(1064, 40)
        Me.legendaCaeNata.Name = "legendaCaeNata"
        Me.legendaCaeNata.Size = New System.Drawing.Size(230, 26)
        Me.legendaCaeNata.TabIndex = 23
        Me.legendaCaeNata.Text = "-----"
        Me.legendaCaeNata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(858, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(203, 26)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "CAE NATA: "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoLoja
        '
        Me.legendaCodigoLoja.BackColor = System.Drawing.Color.Silver
        Me.legendaCodigoLoja.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoLoja.Location = New System.Drawing.Point(1064, 11)
        Me.legendaCodigoLoja.Name = "legendaCodigoLoja"
        Me.legendaCodigoLoja.Size = New System.Drawing.Size(230, 26)
        Me.legendaCodigoLoja.TabIndex = 21
        Me.legendaCodigoLoja.Text = "-----"
        Me.legendaCodigoLoja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(858, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(203, 26)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "CÓDIGO LOJA: "
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoEmpresa
        '
        Me.legendaCodigoEmpresa.BackColor = System.Drawing.Color.Silver
        Me.legendaCodigoEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoEmpresa.Location = New System.Drawing.Point(196, 164)
        Me.legendaCodigoEmpresa.Name = "legendaCodigoEmpresa"
        Me.legendaCodigoEmpresa.Size = New System.Drawing.Size(230, 26)
        Me.legendaCodigoEmpresa.TabIndex = 19
        Me.legendaCodigoEmpresa.Text = "------"
        Me.legendaCodigoEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(186, 26)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "CÓDIGO EMPRESA: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoCaixaIndividual
        '
        Me.legendaCodigoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.legendaCodigoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoCaixaIndividual.Location = New System.Drawing.Point(196, 133)
        Me.legendaCodigoCaixaIndividual.Name = "legendaCodigoCaixaIndividual"
        Me.legendaCodigoCaixaIndividual.Size = New System.Drawing.Size(230, 26)
        Me.legendaCodigoCaixaIndividual.TabIndex = 17
        Me.legendaCodigoCaixaIndividual.Text = "------"
        Me.legendaCodigoCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(186, 26)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "CÓDIGO CX IND: "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoCaixaGeral
        '
        Me.legendaCodigoCaixaGeral.BackColor = System.Drawing.Color.Silver
        Me.legendaCodigoCaixaGeral.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoCaixaGeral.Location = New System.Drawing.Point(196, 102)
        Me.legendaCodigoCaixaGeral.Name = "legendaCodigoCaixaGeral"
        Me.legendaCodigoCaixaGeral.Size = New System.Drawing.Size(230, 26)
        Me.legendaCodigoCaixaGeral.TabIndex = 15
        Me.legendaCodigoCaixaGeral.Text = "------"
        Me.legendaCodigoCaixaGeral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(186, 26)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "CÓDIGO CX GERAL: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoDiario
        '
        Me.legendaCodigoDiario.BackColor = System.Drawing.Color.Silver
        Me.legendaCodigoDiario.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoDiario.Location = New System.Drawing.Point(196, 71)
        Me.legendaCodigoDiario.Name = "legendaCodigoDiario"
        Me.legendaCodigoDiario.Size = New System.Drawing.Size(230, 26)
        Me.legendaCodigoDiario.TabIndex = 13
        Me.legendaCodigoDiario.Text = "------"
        Me.legendaCodigoDiario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(186, 26)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "CÓDIGO DIÁRIO: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaNomeCompleto
        '
        Me.legendaNomeCompleto.BackColor = System.Drawing.Color.Silver
        Me.legendaNomeCompleto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeCompleto.Location = New System.Drawing.Point(196, 40)
        Me.legendaNomeCompleto.Name = "legendaNomeCompleto"
        Me.legendaNomeCompleto.Size = New System.Drawing.Size(230, 26)
        Me.legendaNomeCompleto.TabIndex = 11
        Me.legendaNomeCompleto.Text = "------"
        Me.legendaNomeCompleto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 26)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Nome Completo: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaUsername
        '
        Me.legendaUsername.BackColor = System.Drawing.Color.Silver
        Me.legendaUsername.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUsername.Location = New System.Drawing.Point(196, 11)
        Me.legendaUsername.Name = "legendaUsername"
        Me.legendaUsername.Size = New System.Drawing.Size(230, 26)
        Me.legendaUsername.TabIndex = 9
        Me.legendaUsername.Text = "------"
        Me.legendaUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 26)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Username: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'contentorTopo
        '
        Me.contentorTopo.Controls.Add(Me.contentorTopoMenu)
        Me.contentorTopo.Controls.Add(Me.panelInformacaoAGT)
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(1316, 51)
        Me.contentorTopo.TabIndex = 0
        '
        'contentorTopoMenu
        '
        Me.contentorTopoMenu.BackColor = System.Drawing.Color.White
        Me.contentorTopoMenu.Controls.Add(Me.barraDeMenu)
        Me.contentorTopoMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorTopoMenu.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopoMenu.Name = "contentorTopoMenu"
        Me.contentorTopoMenu.Size = New System.Drawing.Size(798, 51)
        Me.contentorTopoMenu.TabIndex = 1
        '
        'barraDeMenu
        '
        Me.barraDeMenu.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barraDeMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicaçãoToolStripMenuItem, Me.RelatóriosToolStripMenuItem, Me.AjudaToolStripMenuItem, Me.ExposicaoToolStripMenuItem})
        Me.barraDeMenu.Location = New System.Drawing.Point(0, 0)
        Me.barraDeMenu.Name = "barraDeMenu"
        Me.barraDeMenu.Size = New System.Drawing.Size(798, 32)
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
        Me.CaixaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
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
        Me.ReabrirCaixaToolStripMenuItem.Text = "Ve Detalhes"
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
        Me.RelatóriosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinhasVendasToolStripMenuItem, Me.ListagemDePróFormasToolStripMenuItem, Me.TodosDocumentosComerciaisToolStripMenuItem})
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
        'ListagemDePróFormasToolStripMenuItem
        '
        Me.ListagemDePróFormasToolStripMenuItem.Image = CType(resources.GetObject("ListagemDePróFormasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ListagemDePróFormasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ListagemDePróFormasToolStripMenuItem.Name = "ListagemDePróFormasToolStripMenuItem"
        Me.ListagemDePróFormasToolStripMenuItem.Size = New System.Drawing.Size(303, 30)
        Me.ListagemDePróFormasToolStripMenuItem.Text = "Listagem de Pró-Formas"
        '
        'TodosDocumentosComerciaisToolStripMenuItem
        '
        Me.TodosDocumentosComerciaisToolStripMenuItem.Image = CType(resources.GetObject("TodosDocumentosComerciaisToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TodosDocumentosComerciaisToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TodosDocumentosComerciaisToolStripMenuItem.Name = "TodosDocumentosComerciaisToolStripMenuItem"
        Me.TodosDocumentosComerciaisToolStripMenuItem.Size = New System.Drawing.Size(303, 30)
        Me.TodosDocumentosComerciaisToolStripMenuItem.Text = "Todos Documentos Comerciais"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirTiketToolStripMenuItem, Me.VerMeusTicketToolStripMenuItem, Me.SobreToolStripMenuItem, Me.botaoCambiarSenha, Me.TstarConexãoComAInternetToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Image = CType(resources.GetObject("AjudaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AjudaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(86, 28)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'AbrirTiketToolStripMenuItem
        '
        Me.AbrirTiketToolStripMenuItem.Image = CType(resources.GetObject("AbrirTiketToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AbrirTiketToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AbrirTiketToolStripMenuItem.Name = "AbrirTiketToolStripMenuItem"
        Me.AbrirTiketToolStripMenuItem.Size = New System.Drawing.Size(296, 30)
        Me.AbrirTiketToolStripMenuItem.Text = "Abrir Tiket"
        '
        'VerMeusTicketToolStripMenuItem
        '
        Me.VerMeusTicketToolStripMenuItem.Image = CType(resources.GetObject("VerMeusTicketToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerMeusTicketToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VerMeusTicketToolStripMenuItem.Name = "VerMeusTicketToolStripMenuItem"
        Me.VerMeusTicketToolStripMenuItem.Size = New System.Drawing.Size(296, 30)
        Me.VerMeusTicketToolStripMenuItem.Text = "Ver Meus Ticket"
        '
        'SobreToolStripMenuItem
        '
        Me.SobreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OAplicativoToolStripMenuItem, Me.MinhaLicençaToolStripMenuItem})
        Me.SobreToolStripMenuItem.Image = CType(resources.GetObject("SobreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SobreToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SobreToolStripMenuItem.Name = "SobreToolStripMenuItem"
        Me.SobreToolStripMenuItem.Size = New System.Drawing.Size(296, 30)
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
        Me.botaoCambiarSenha.Name = "botaoCambiarSenha"
        Me.botaoCambiarSenha.Size = New System.Drawing.Size(296, 30)
        Me.botaoCambiarSenha.Text = "Cambiar minha senha"
        '
        'TstarConexãoComAInternetToolStripMenuItem
        '
        Me.TstarConexãoComAInternetToolStripMenuItem.Name = "TstarConexãoComAInternetToolStripMenuItem"
        Me.TstarConexãoComAInternetToolStripMenuItem.Size = New System.Drawing.Size(296, 30)
        Me.TstarConexãoComAInternetToolStripMenuItem.Text = "Tstar Conexão com a Internet"
        '
        'ExposicaoToolStripMenuItem
        '
        Me.ExposicaoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerUsuáriosToolStripMenuItem, Me.FEToolStripMenuItem, Me.GestãoDeDocumentosDaFEToolStripMenuItem, Me.ActualizarTempoDeActividadeToolStripMenuItem})
        Me.ExposicaoToolStripMenuItem.Name = "ExposicaoToolStripMenuItem"
        Me.ExposicaoToolStripMenuItem.Size = New System.Drawing.Size(93, 28)
        Me.ExposicaoToolStripMenuItem.Text = "Exposicao"
        '
        'VerUsuáriosToolStripMenuItem
        '
        Me.VerUsuáriosToolStripMenuItem.Name = "VerUsuáriosToolStripMenuItem"
        Me.VerUsuáriosToolStripMenuItem.Size = New System.Drawing.Size(305, 26)
        Me.VerUsuáriosToolStripMenuItem.Text = "Ver Usuários Logados"
        '
        'FEToolStripMenuItem
        '
        Me.FEToolStripMenuItem.Name = "FEToolStripMenuItem"
        Me.FEToolStripMenuItem.Size = New System.Drawing.Size(305, 26)
        Me.FEToolStripMenuItem.Text = "FE"
        '
        'GestãoDeDocumentosDaFEToolStripMenuItem
        '
        Me.GestãoDeDocumentosDaFEToolStripMenuItem.Name = "GestãoDeDocumentosDaFEToolStripMenuItem"
        Me.GestãoDeDocumentosDaFEToolStripMenuItem.Size = New System.Drawing.Size(305, 26)
        Me.GestãoDeDocumentosDaFEToolStripMenuItem.Text = "Gestão de Documentos da FE"
        '
        'ActualizarTempoDeActividadeToolStripMenuItem
        '
        Me.ActualizarTempoDeActividadeToolStripMenuItem.Name = "ActualizarTempoDeActividadeToolStripMenuItem"
        Me.ActualizarTempoDeActividadeToolStripMenuItem.Size = New System.Drawing.Size(305, 26)
        Me.ActualizarTempoDeActividadeToolStripMenuItem.Text = "Actualizar tempo de actividade"
        '
        'panelInformacaoAGT
        '
        Me.panelInformacaoAGT.BackColor = System.Drawing.Color.White
        Me.panelInformacaoAGT.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelInformacaoAGT.Location = New System.Drawing.Point(798, 0)
        Me.panelInformacaoAGT.Name = "panelInformacaoAGT"
        Me.panelInformacaoAGT.Size = New System.Drawing.Size(518, 51)
        Me.panelInformacaoAGT.TabIndex = 0
        Me.panelInformacaoAGT.Visible = False
        '
        'trabalhadorDoFundo
        '
        '
        'FrmMenuFacturacaoVD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1316, 838)
        Me.ControlBox = False
        Me.Controls.Add(Me.contentrCasa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMenuFacturacaoVD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Facturação"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.contentrCasa.ResumeLayout(False)
        Me.contentorSala.ResumeLayout(False)
        Me.contentorSalaEsquerda.ResumeLayout(False)
        Me.contentorSalaEsquerda.PerformLayout()
        Me.barradeMenuEsquerdo.ResumeLayout(False)
        Me.barradeMenuEsquerdo.PerformLayout()
        Me.contentorRodape.ResumeLayout(False)
        Me.contentorRodape.PerformLayout()
        Me.contentorTopo.ResumeLayout(False)
        Me.contentorTopoMenu.ResumeLayout(False)
        Me.contentorTopoMenu.PerformLayout()
        Me.barraDeMenu.ResumeLayout(False)
        Me.barraDeMenu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents contentrCasa As Panel
    Friend WithEvents contentorSala As Panel
    Friend WithEvents panelSalaCentral As Panel
    Friend WithEvents contentorSalaEsquerda As Panel
    Friend WithEvents barradeMenuEsquerdo As ToolStrip
    Friend WithEvents botaFacturas As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents contentorRodape As Panel
    Friend WithEvents Button3 As Button
    Friend WithEvents legendaInfoCaixaTeste As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents textoCodigoLoja As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents legendaSerieFactura As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents legendaCodigoAnoFisca As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents legendaCaeAGT As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents legendaCaeNata As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents legendaCodigoLoja As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents legendaCodigoEmpresa As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaCodigoCaixaIndividual As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents legendaCodigoCaixaGeral As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents legendaCodigoDiario As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents legendaNomeCompleto As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents legendaUsername As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents contentorTopo As Panel
    Friend WithEvents contentorTopoMenu As Panel
    Friend WithEvents barraDeMenu As MenuStrip
    Friend WithEvents AplicaçãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoSairDaAplicacao As ToolStripMenuItem
    Friend WithEvents CambiarLojaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CaixaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoAbrirCaixaIndividual As ToolStripMenuItem
    Friend WithEvents botaoFecharCaixaIndividual As ToolStripMenuItem
    Friend WithEvents RelatóriosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinhasVendasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents panelInformacaoAGT As Panel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents botaoPaginaInical As ToolStripButton
    Friend WithEvents AjudaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents botaoPainelDeControlo As ToolStripMenuItem
    Public WithEvents rodapeTipoDeItem As Label
    Friend WithEvents ExposicaoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerUsuáriosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents subMenuClientes As ToolStripButton
    Friend WithEvents subMenuProduto As ToolStripButton
    Friend WithEvents AbrirTiketToolStripMenuItem As ToolStripMenuItem
    Public WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents VoltarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerMeusTicketToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GestãoDeDocumentosDaFEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SobreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OAplicativoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReabrirCaixaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents subMenuPortalAGT As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents botaoCambiarSenha As ToolStripMenuItem
    Friend WithEvents botaoRecibos As ToolStripButton
    Friend WithEvents BOTAOfORNECEDORES As ToolStripButton
    Friend WithEvents ListagemDePróFormasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TodosDocumentosComerciaisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActualizarTempoDeActividadeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReiniciarAplicaçãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinhaLicençaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TstarConexãoComAInternetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents trabalhadorDoFundo As System.ComponentModel.BackgroundWorker
End Class
