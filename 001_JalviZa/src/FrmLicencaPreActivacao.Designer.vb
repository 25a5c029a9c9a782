<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicencaPreActivacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicencaPreActivacao))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.contentorCentro = New System.Windows.Forms.Panel()
        Me.contentorCentroInformacao = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaLicencaNaoEncontrada = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaNifDaLicenca = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.legendaEstadoEstado = New System.Windows.Forms.Label()
        Me.legendaTempoEmDias = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.legendaFacturaRecebida = New System.Windows.Forms.Label()
        Me.legendaCodigoModulo = New System.Windows.Forms.Label()
        Me.contentorCentroDireita = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.contentorCentroEsquerda = New System.Windows.Forms.Panel()
        Me.QuadroFotoEstado = New System.Windows.Forms.PictureBox()
        Me.contentorRodape = New System.Windows.Forms.Panel()
        Me.botaoContinuar2 = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoLicenca = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoLicencaActivada = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoVendaAGT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeEnderecoMAC = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeDataLicenca = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTempoEmDias = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoMaquinasTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoMaquinasActual = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoModulo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNifDaLicenca = New System.Windows.Forms.ToolStripStatusLabel()
        Me.contentorTopo = New System.Windows.Forms.Panel()
        Me.botaoPesquisar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoFacturaPesquisa = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapecaminhoAPI = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeSerial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.contentorCentro.SuspendLayout()
        Me.contentorCentroInformacao.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.contentorCentroDireita.SuspendLayout()
        Me.contentorCentroEsquerda.SuspendLayout()
        CType(Me.QuadroFotoEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contentorRodape.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.contentorTopo.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.contentorCentro)
        Me.Panel1.Controls.Add(Me.contentorRodape)
        Me.Panel1.Controls.Add(Me.contentorTopo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(819, 436)
        Me.Panel1.TabIndex = 1
        '
        'contentorCentro
        '
        Me.contentorCentro.BackColor = System.Drawing.Color.White
        Me.contentorCentro.Controls.Add(Me.contentorCentroInformacao)
        Me.contentorCentro.Controls.Add(Me.contentorCentroDireita)
        Me.contentorCentro.Controls.Add(Me.contentorCentroEsquerda)
        Me.contentorCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCentro.Location = New System.Drawing.Point(0, 56)
        Me.contentorCentro.Name = "contentorCentro"
        Me.contentorCentro.Size = New System.Drawing.Size(819, 320)
        Me.contentorCentro.TabIndex = 2
        '
        'contentorCentroInformacao
        '
        Me.contentorCentroInformacao.BackColor = System.Drawing.Color.White
        Me.contentorCentroInformacao.Controls.Add(Me.GroupBox1)
        Me.contentorCentroInformacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentorCentroInformacao.Location = New System.Drawing.Point(294, 0)
        Me.contentorCentroInformacao.Name = "contentorCentroInformacao"
        Me.contentorCentroInformacao.Size = New System.Drawing.Size(479, 320)
        Me.contentorCentroInformacao.TabIndex = 2
        Me.contentorCentroInformacao.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.legendaLicencaNaoEncontrada)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.legendaNifDaLicenca)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.legendaEstadoEstado)
        Me.GroupBox1.Controls.Add(Me.legendaTempoEmDias)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.legendaFacturaRecebida)
        Me.GroupBox1.Controls.Add(Me.legendaCodigoModulo)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 320)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "INFORMAÇÃO DA LICENÇA"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 30)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "FACTURA:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaLicencaNaoEncontrada
        '
        Me.legendaLicencaNaoEncontrada.BackColor = System.Drawing.Color.White
        Me.legendaLicencaNaoEncontrada.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaLicencaNaoEncontrada.ForeColor = System.Drawing.Color.Red
        Me.legendaLicencaNaoEncontrada.Location = New System.Drawing.Point(8, 208)
        Me.legendaLicencaNaoEncontrada.Name = "legendaLicencaNaoEncontrada"
        Me.legendaLicencaNaoEncontrada.Size = New System.Drawing.Size(435, 62)
        Me.legendaLicencaNaoEncontrada.TabIndex = 55
        Me.legendaLicencaNaoEncontrada.Text = "NENHUMA LICENÇA PARA ESTA FACTURA FOI ENCONTRADA"
        Me.legendaLicencaNaoEncontrada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(166, 30)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "ESTADO:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(166, 30)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "NIF DA FACTURA:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaNifDaLicenca
        '
        Me.legendaNifDaLicenca.BackColor = System.Drawing.Color.White
        Me.legendaNifDaLicenca.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNifDaLicenca.Location = New System.Drawing.Point(177, 63)
        Me.legendaNifDaLicenca.Name = "legendaNifDaLicenca"
        Me.legendaNifDaLicenca.Size = New System.Drawing.Size(266, 30)
        Me.legendaNifDaLicenca.TabIndex = 51
        Me.legendaNifDaLicenca.Text = "TEMPO EM DIAS:"
        Me.legendaNifDaLicenca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 169)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(166, 30)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "TEMPO:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaEstadoEstado
        '
        Me.legendaEstadoEstado.BackColor = System.Drawing.Color.White
        Me.legendaEstadoEstado.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEstadoEstado.Location = New System.Drawing.Point(177, 98)
        Me.legendaEstadoEstado.Name = "legendaEstadoEstado"
        Me.legendaEstadoEstado.Size = New System.Drawing.Size(266, 30)
        Me.legendaEstadoEstado.TabIndex = 52
        Me.legendaEstadoEstado.Text = "TEMPO EM DIAS:"
        Me.legendaEstadoEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaTempoEmDias
        '
        Me.legendaTempoEmDias.BackColor = System.Drawing.Color.White
        Me.legendaTempoEmDias.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTempoEmDias.Location = New System.Drawing.Point(177, 169)
        Me.legendaTempoEmDias.Name = "legendaTempoEmDias"
        Me.legendaTempoEmDias.Size = New System.Drawing.Size(266, 30)
        Me.legendaTempoEmDias.TabIndex = 54
        Me.legendaTempoEmDias.Text = "TEMPO EM DIAS:"
        Me.legendaTempoEmDias.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 30)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "MÓDULO:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaFacturaRecebida
        '
        Me.legendaFacturaRecebida.BackColor = System.Drawing.Color.White
        Me.legendaFacturaRecebida.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaFacturaRecebida.Location = New System.Drawing.Point(177, 28)
        Me.legendaFacturaRecebida.Name = "legendaFacturaRecebida"
        Me.legendaFacturaRecebida.Size = New System.Drawing.Size(266, 30)
        Me.legendaFacturaRecebida.TabIndex = 50
        Me.legendaFacturaRecebida.Text = "TEMPO EM DIAS:"
        Me.legendaFacturaRecebida.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCodigoModulo
        '
        Me.legendaCodigoModulo.BackColor = System.Drawing.Color.White
        Me.legendaCodigoModulo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCodigoModulo.Location = New System.Drawing.Point(177, 133)
        Me.legendaCodigoModulo.Name = "legendaCodigoModulo"
        Me.legendaCodigoModulo.Size = New System.Drawing.Size(266, 30)
        Me.legendaCodigoModulo.TabIndex = 53
        Me.legendaCodigoModulo.Text = "TEMPO EM DIAS:"
        Me.legendaCodigoModulo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'contentorCentroDireita
        '
        Me.contentorCentroDireita.BackColor = System.Drawing.Color.White
        Me.contentorCentroDireita.Controls.Add(Me.Label5)
        Me.contentorCentroDireita.Dock = System.Windows.Forms.DockStyle.Right
        Me.contentorCentroDireita.Location = New System.Drawing.Point(773, 0)
        Me.contentorCentroDireita.Name = "contentorCentroDireita"
        Me.contentorCentroDireita.Size = New System.Drawing.Size(46, 320)
        Me.contentorCentroDireita.TabIndex = 1
        Me.contentorCentroDireita.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 320)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "NENHUMA LICENÇA FOI ENCONTRADA"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'contentorCentroEsquerda
        '
        Me.contentorCentroEsquerda.BackColor = System.Drawing.Color.White
        Me.contentorCentroEsquerda.Controls.Add(Me.QuadroFotoEstado)
        Me.contentorCentroEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorCentroEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorCentroEsquerda.Name = "contentorCentroEsquerda"
        Me.contentorCentroEsquerda.Size = New System.Drawing.Size(294, 320)
        Me.contentorCentroEsquerda.TabIndex = 0
        Me.contentorCentroEsquerda.Visible = False
        '
        'QuadroFotoEstado
        '
        Me.QuadroFotoEstado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QuadroFotoEstado.Location = New System.Drawing.Point(0, 0)
        Me.QuadroFotoEstado.Name = "QuadroFotoEstado"
        Me.QuadroFotoEstado.Size = New System.Drawing.Size(294, 320)
        Me.QuadroFotoEstado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.QuadroFotoEstado.TabIndex = 0
        Me.QuadroFotoEstado.TabStop = False
        '
        'contentorRodape
        '
        Me.contentorRodape.BackColor = System.Drawing.Color.White
        Me.contentorRodape.Controls.Add(Me.StatusStrip2)
        Me.contentorRodape.Controls.Add(Me.botaoContinuar2)
        Me.contentorRodape.Controls.Add(Me.botaoCancelar)
        Me.contentorRodape.Controls.Add(Me.StatusStrip1)
        Me.contentorRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.contentorRodape.Location = New System.Drawing.Point(0, 376)
        Me.contentorRodape.Name = "contentorRodape"
        Me.contentorRodape.Size = New System.Drawing.Size(819, 60)
        Me.contentorRodape.TabIndex = 1
        '
        'botaoContinuar2
        '
        Me.botaoContinuar2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoContinuar2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoContinuar2.Image = CType(resources.GetObject("botaoContinuar2.Image"), System.Drawing.Image)
        Me.botaoContinuar2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoContinuar2.Location = New System.Drawing.Point(631, 4)
        Me.botaoContinuar2.Name = "botaoContinuar2"
        Me.botaoContinuar2.Size = New System.Drawing.Size(140, 45)
        Me.botaoContinuar2.TabIndex = 9
        Me.botaoContinuar2.Text = "Continuar"
        Me.botaoContinuar2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoContinuar2.UseVisualStyleBackColor = False
        Me.botaoContinuar2.Visible = False
        '
        'botaoCancelar
        '
        Me.botaoCancelar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoCancelar.Location = New System.Drawing.Point(484, 4)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(140, 45)
        Me.botaoCancelar.TabIndex = 8
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.UseVisualStyleBackColor = False
        Me.botaoCancelar.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoLicenca, Me.ToolStripStatusLabel2, Me.textoLicencaActivada, Me.ToolStripStatusLabel3, Me.rodapeCodigoVendaAGT, Me.ToolStripStatusLabel4, Me.rodapeCodigoCliente, Me.ToolStripStatusLabel5, Me.rodapeEnderecoMAC, Me.rodapeDataLicenca, Me.rodapeTempoEmDias, Me.ToolStripStatusLabel9, Me.textoMaquinasTotal, Me.ToolStripStatusLabel7, Me.textoMaquinasActual, Me.ToolStripStatusLabel8, Me.rodapeCodigoModulo, Me.ToolStripStatusLabel10, Me.rodapeNifDaLicenca})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 100)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(819, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel1.Text = "Licença:"
        '
        'rodapeCodigoLicenca
        '
        Me.rodapeCodigoLicenca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoLicenca.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoLicenca.Name = "rodapeCodigoLicenca"
        Me.rodapeCodigoLicenca.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoLicenca.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel2.Text = "Foi activada:"
        '
        'textoLicencaActivada
        '
        Me.textoLicencaActivada.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoLicencaActivada.ForeColor = System.Drawing.Color.Blue
        Me.textoLicencaActivada.Name = "textoLicencaActivada"
        Me.textoLicencaActivada.Size = New System.Drawing.Size(33, 17)
        Me.textoLicencaActivada.Text = "False"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel3.Text = "Factura AGT:"
        '
        'rodapeCodigoVendaAGT
        '
        Me.rodapeCodigoVendaAGT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoVendaAGT.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoVendaAGT.Name = "rodapeCodigoVendaAGT"
        Me.rodapeCodigoVendaAGT.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoVendaAGT.Text = "Vazio"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel4.Text = "Cliente:"
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoCliente.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel5.Text = "MAC:"
        '
        'rodapeEnderecoMAC
        '
        Me.rodapeEnderecoMAC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeEnderecoMAC.ForeColor = System.Drawing.Color.Blue
        Me.rodapeEnderecoMAC.Name = "rodapeEnderecoMAC"
        Me.rodapeEnderecoMAC.Size = New System.Drawing.Size(34, 17)
        Me.rodapeEnderecoMAC.Text = "Vazio"
        '
        'rodapeDataLicenca
        '
        Me.rodapeDataLicenca.Name = "rodapeDataLicenca"
        Me.rodapeDataLicenca.Size = New System.Drawing.Size(44, 17)
        Me.rodapeDataLicenca.Text = "Tempo:"
        '
        'rodapeTempoEmDias
        '
        Me.rodapeTempoEmDias.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTempoEmDias.ForeColor = System.Drawing.Color.Green
        Me.rodapeTempoEmDias.Name = "rodapeTempoEmDias"
        Me.rodapeTempoEmDias.Size = New System.Drawing.Size(34, 17)
        Me.rodapeTempoEmDias.Text = "Vazio"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(35, 17)
        Me.ToolStripStatusLabel9.Text = "Total:"
        '
        'textoMaquinasTotal
        '
        Me.textoMaquinasTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMaquinasTotal.ForeColor = System.Drawing.Color.Red
        Me.textoMaquinasTotal.Name = "textoMaquinasTotal"
        Me.textoMaquinasTotal.Size = New System.Drawing.Size(34, 17)
        Me.textoMaquinasTotal.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel7.Text = "Máq Activadas:"
        '
        'textoMaquinasActual
        '
        Me.textoMaquinasActual.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMaquinasActual.ForeColor = System.Drawing.Color.Blue
        Me.textoMaquinasActual.Name = "textoMaquinasActual"
        Me.textoMaquinasActual.Size = New System.Drawing.Size(34, 17)
        Me.textoMaquinasActual.Text = "Vazio"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripStatusLabel8.Text = "Módulo:"
        '
        'rodapeCodigoModulo
        '
        Me.rodapeCodigoModulo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoModulo.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoModulo.Name = "rodapeCodigoModulo"
        Me.rodapeCodigoModulo.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoModulo.Text = "Vazio"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel10.Text = "NIF da Licença:"
        '
        'rodapeNifDaLicenca
        '
        Me.rodapeNifDaLicenca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNifDaLicenca.ForeColor = System.Drawing.Color.Blue
        Me.rodapeNifDaLicenca.Name = "rodapeNifDaLicenca"
        Me.rodapeNifDaLicenca.Size = New System.Drawing.Size(34, 17)
        Me.rodapeNifDaLicenca.Text = "Vazio"
        '
        'contentorTopo
        '
        Me.contentorTopo.BackColor = System.Drawing.Color.White
        Me.contentorTopo.Controls.Add(Me.botaoPesquisar)
        Me.contentorTopo.Controls.Add(Me.Label1)
        Me.contentorTopo.Controls.Add(Me.textoFacturaPesquisa)
        Me.contentorTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.contentorTopo.Location = New System.Drawing.Point(0, 0)
        Me.contentorTopo.Name = "contentorTopo"
        Me.contentorTopo.Size = New System.Drawing.Size(819, 56)
        Me.contentorTopo.TabIndex = 0
        '
        'botaoPesquisar
        '
        Me.botaoPesquisar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.botaoPesquisar.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoPesquisar.Image = CType(resources.GetObject("botaoPesquisar.Image"), System.Drawing.Image)
        Me.botaoPesquisar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.botaoPesquisar.Location = New System.Drawing.Point(541, 3)
        Me.botaoPesquisar.Name = "botaoPesquisar"
        Me.botaoPesquisar.Size = New System.Drawing.Size(121, 45)
        Me.botaoPesquisar.TabIndex = 9
        Me.botaoPesquisar.Text = "Buscar"
        Me.botaoPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoPesquisar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 45)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "FACTURA:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoFacturaPesquisa
        '
        Me.textoFacturaPesquisa.BackColor = System.Drawing.SystemColors.Info
        Me.textoFacturaPesquisa.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoFacturaPesquisa.Location = New System.Drawing.Point(102, 3)
        Me.textoFacturaPesquisa.Name = "textoFacturaPesquisa"
        Me.textoFacturaPesquisa.Size = New System.Drawing.Size(436, 45)
        Me.textoFacturaPesquisa.TabIndex = 0
        Me.textoFacturaPesquisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "SucessoA256.png")
        Me.ImageList1.Images.SetKeyName(1, "ExclamacaoB256.png")
        Me.ImageList1.Images.SetKeyName(2, "CancelarB256.png")
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.rodapecaminhoAPI, Me.ToolStripStatusLabel11, Me.rodapeSerial})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 78)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(819, 22)
        Me.StatusStrip2.TabIndex = 10
        Me.StatusStrip2.Text = "StatusStrip2"
        Me.StatusStrip2.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel6.Text = "Caminhpo:"
        '
        'rodapecaminhoAPI
        '
        Me.rodapecaminhoAPI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapecaminhoAPI.ForeColor = System.Drawing.Color.Red
        Me.rodapecaminhoAPI.Name = "rodapecaminhoAPI"
        Me.rodapecaminhoAPI.Size = New System.Drawing.Size(34, 17)
        Me.rodapecaminhoAPI.Text = "Vazio"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(38, 17)
        Me.ToolStripStatusLabel11.Text = "Serial:"
        '
        'rodapeSerial
        '
        Me.rodapeSerial.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeSerial.ForeColor = System.Drawing.Color.Red
        Me.rodapeSerial.Name = "rodapeSerial"
        Me.rodapeSerial.Size = New System.Drawing.Size(24, 17)
        Me.rodapeSerial.Text = "Vazio"
        '
        'FrmLicencaPreActivacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 436)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLicencaPreActivacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Registo de Licença"
        Me.Panel1.ResumeLayout(False)
        Me.contentorCentro.ResumeLayout(False)
        Me.contentorCentroInformacao.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.contentorCentroDireita.ResumeLayout(False)
        Me.contentorCentroEsquerda.ResumeLayout(False)
        CType(Me.QuadroFotoEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contentorRodape.ResumeLayout(False)
        Me.contentorRodape.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.contentorTopo.ResumeLayout(False)
        Me.contentorTopo.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents contentorCentro As Panel
    Friend WithEvents contentorRodape As Panel
    Friend WithEvents contentorTopo As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents textoFacturaPesquisa As TextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoLicenca As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents textoLicencaActivada As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoVendaAGT As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents rodapeEnderecoMAC As ToolStripStatusLabel
    Friend WithEvents rodapeDataLicenca As ToolStripStatusLabel
    Friend WithEvents rodapeTempoEmDias As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents textoMaquinasTotal As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents textoMaquinasActual As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoModulo As ToolStripStatusLabel
    Friend WithEvents contentorCentroInformacao As Panel
    Friend WithEvents contentorCentroDireita As Panel
    Friend WithEvents contentorCentroEsquerda As Panel
    Friend WithEvents QuadroFotoEstado As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents botaoContinuar2 As Button
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoPesquisar As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents legendaLicencaNaoEncontrada As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents legendaNifDaLicenca As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents legendaEstadoEstado As Label
    Friend WithEvents legendaTempoEmDias As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents legendaFacturaRecebida As Label
    Friend WithEvents legendaCodigoModulo As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel
    Friend WithEvents rodapeNifDaLicenca As ToolStripStatusLabel
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Public WithEvents rodapecaminhoAPI As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As ToolStripStatusLabel
    Public WithEvents rodapeSerial As ToolStripStatusLabel
End Class
