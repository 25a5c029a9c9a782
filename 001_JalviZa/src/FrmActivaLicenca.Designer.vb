<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActivaLicenca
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmActivaLicenca))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoSerial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoChavePublica = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoChavePrivada = New System.Windows.Forms.RichTextBox()
        Me.textoEnderecoMac = New System.Windows.Forms.Label()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.legendaValidaLicenca = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoTempoTotal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LegendaTempoUltimaChave = New System.Windows.Forms.Label()
        Me.textoTempo = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoLicencaRecebido = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeModuloEncontrado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeLicencaDesencriptadaNOVO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTempoNovaLicencao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNifDaLicencaNova = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodape1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeLicencaUsada = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeNomeEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeAlicencaEhValida = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel20 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernameAtendente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeDiasrestantes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.textoLicencaCodificadaANTIGO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodape2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeTempoTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.rodape1.SuspendLayout()
        Me.rodape2.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(753, 337)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.StatusStrip2)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.textoChavePublica)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.textoChavePrivada)
        Me.Panel4.Controls.Add(Me.textoEnderecoMac)
        Me.Panel4.Controls.Add(Me.botaoCancelar)
        Me.Panel4.Controls.Add(Me.botaoGravar)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.StatusStrip1)
        Me.Panel4.Controls.Add(Me.rodape1)
        Me.Panel4.Controls.Add(Me.rodape2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(753, 289)
        Me.Panel4.TabIndex = 2
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.textoSerial})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 387)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1263, 22)
        Me.StatusStrip2.TabIndex = 76
        Me.StatusStrip2.Text = "StatusStrip2"
        Me.StatusStrip2.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel1.Text = "Serial novo: "
        '
        'textoSerial
        '
        Me.textoSerial.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSerial.ForeColor = System.Drawing.Color.Green
        Me.textoSerial.Name = "textoSerial"
        Me.textoSerial.Size = New System.Drawing.Size(24, 17)
        Me.textoSerial.Text = "Vazio"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(865, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 15)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "Pública:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoChavePublica
        '
        Me.textoChavePublica.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePublica.Location = New System.Drawing.Point(866, 107)
        Me.textoChavePublica.Name = "textoChavePublica"
        Me.textoChavePublica.Size = New System.Drawing.Size(127, 89)
        Me.textoChavePublica.TabIndex = 59
        Me.textoChavePublica.Text = resources.GetString("textoChavePublica.Text")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(865, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 17)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Privada:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textoChavePrivada
        '
        Me.textoChavePrivada.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivada.Location = New System.Drawing.Point(866, 23)
        Me.textoChavePrivada.Name = "textoChavePrivada"
        Me.textoChavePrivada.Size = New System.Drawing.Size(127, 48)
        Me.textoChavePrivada.TabIndex = 57
        Me.textoChavePrivada.Text = resources.GetString("textoChavePrivada.Text")
        '
        'textoEnderecoMac
        '
        Me.textoEnderecoMac.BackColor = System.Drawing.Color.Transparent
        Me.textoEnderecoMac.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEnderecoMac.Location = New System.Drawing.Point(84, 329)
        Me.textoEnderecoMac.Name = "textoEnderecoMac"
        Me.textoEnderecoMac.Size = New System.Drawing.Size(262, 41)
        Me.textoEnderecoMac.TabIndex = 50
        Me.textoEnderecoMac.Text = "Vazio"
        Me.textoEnderecoMac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.Location = New System.Drawing.Point(130, 208)
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(180, 43)
        Me.botaoCancelar.TabIndex = 61
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoCancelar.UseVisualStyleBackColor = True
        '
        'botaoGravar
        '
        Me.botaoGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoGravar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.botaoGravar.Image = CType(resources.GetObject("botaoGravar.Image"), System.Drawing.Image)
        Me.botaoGravar.Location = New System.Drawing.Point(383, 208)
        Me.botaoGravar.Name = "botaoGravar"
        Me.botaoGravar.Size = New System.Drawing.Size(281, 43)
        Me.botaoGravar.TabIndex = 62
        Me.botaoGravar.Text = "ACTIVAR LICENÇA"
        Me.botaoGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoGravar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.legendaValidaLicenca)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.textoTempoTotal)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.LegendaTempoUltimaChave)
        Me.GroupBox1.Controls.Add(Me.textoTempo)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(62, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(674, 183)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da licença"
        '
        'legendaValidaLicenca
        '
        Me.legendaValidaLicenca.BackColor = System.Drawing.Color.White
        Me.legendaValidaLicenca.Dock = System.Windows.Forms.DockStyle.Top
        Me.legendaValidaLicenca.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaLicenca.Location = New System.Drawing.Point(3, 19)
        Me.legendaValidaLicenca.Name = "legendaValidaLicenca"
        Me.legendaValidaLicenca.Size = New System.Drawing.Size(668, 26)
        Me.legendaValidaLicenca.TabIndex = 49
        Me.legendaValidaLicenca.Text = "Valida licença"
        Me.legendaValidaLicenca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(380, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "TEMPO DA LICENÇA NOVA:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(380, 32)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "TEMPO DA LICENÇA ACTUAL:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTempoTotal
        '
        Me.textoTempoTotal.BackColor = System.Drawing.Color.Transparent
        Me.textoTempoTotal.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempoTotal.Location = New System.Drawing.Point(407, 134)
        Me.textoTempoTotal.Name = "textoTempoTotal"
        Me.textoTempoTotal.Size = New System.Drawing.Size(215, 32)
        Me.textoTempoTotal.TabIndex = 21
        Me.textoTempoTotal.Text = "----"
        Me.textoTempoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(380, 32)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "TEMPO TOTAL:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LegendaTempoUltimaChave
        '
        Me.LegendaTempoUltimaChave.BackColor = System.Drawing.Color.Transparent
        Me.LegendaTempoUltimaChave.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LegendaTempoUltimaChave.Location = New System.Drawing.Point(407, 55)
        Me.LegendaTempoUltimaChave.Name = "LegendaTempoUltimaChave"
        Me.LegendaTempoUltimaChave.Size = New System.Drawing.Size(215, 32)
        Me.LegendaTempoUltimaChave.TabIndex = 20
        Me.LegendaTempoUltimaChave.Text = "----"
        Me.LegendaTempoUltimaChave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoTempo
        '
        Me.textoTempo.BackColor = System.Drawing.Color.Transparent
        Me.textoTempo.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempo.Location = New System.Drawing.Point(407, 94)
        Me.textoTempo.Name = "textoTempo"
        Me.textoTempo.Size = New System.Drawing.Size(215, 32)
        Me.textoTempo.TabIndex = 17
        Me.textoTempo.Text = "----"
        Me.textoTempo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.rodapeCodigoLicencaRecebido, Me.ToolStripStatusLabel16, Me.rodapeModuloEncontrado, Me.ToolStripStatusLabel6, Me.rodapeLicencaDesencriptadaNOVO, Me.ToolStripStatusLabel8, Me.rodapeTempoNovaLicencao, Me.ToolStripStatusLabel7, Me.rodapeNifDaLicencaNova})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 409)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1263, 22)
        Me.StatusStrip1.TabIndex = 75
        Me.StatusStrip1.Text = "StatusStrip2"
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(82, 17)
        Me.ToolStripStatusLabel3.Text = "Licença nova: "
        '
        'rodapeCodigoLicencaRecebido
        '
        Me.rodapeCodigoLicencaRecebido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoLicencaRecebido.ForeColor = System.Drawing.Color.Green
        Me.rodapeCodigoLicencaRecebido.Name = "rodapeCodigoLicencaRecebido"
        Me.rodapeCodigoLicencaRecebido.Size = New System.Drawing.Size(34, 17)
        Me.rodapeCodigoLicencaRecebido.Text = "Vazio"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel16.Text = "Módulo: "
        '
        'rodapeModuloEncontrado
        '
        Me.rodapeModuloEncontrado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeModuloEncontrado.ForeColor = System.Drawing.Color.Green
        Me.rodapeModuloEncontrado.Name = "rodapeModuloEncontrado"
        Me.rodapeModuloEncontrado.Size = New System.Drawing.Size(36, 17)
        Me.rodapeModuloEncontrado.Text = "Vazio"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(85, 17)
        Me.ToolStripStatusLabel6.Text = "Desencriptada:"
        '
        'rodapeLicencaDesencriptadaNOVO
        '
        Me.rodapeLicencaDesencriptadaNOVO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeLicencaDesencriptadaNOVO.ForeColor = System.Drawing.Color.Green
        Me.rodapeLicencaDesencriptadaNOVO.Name = "rodapeLicencaDesencriptadaNOVO"
        Me.rodapeLicencaDesencriptadaNOVO.Size = New System.Drawing.Size(34, 17)
        Me.rodapeLicencaDesencriptadaNOVO.Text = "Vazio"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel8.Text = "New time: "
        '
        'rodapeTempoNovaLicencao
        '
        Me.rodapeTempoNovaLicencao.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTempoNovaLicencao.ForeColor = System.Drawing.Color.Green
        Me.rodapeTempoNovaLicencao.Name = "rodapeTempoNovaLicencao"
        Me.rodapeTempoNovaLicencao.Size = New System.Drawing.Size(34, 17)
        Me.rodapeTempoNovaLicencao.Text = "Vazio"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(31, 17)
        Me.ToolStripStatusLabel7.Text = "NIF: "
        '
        'rodapeNifDaLicencaNova
        '
        Me.rodapeNifDaLicencaNova.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNifDaLicencaNova.ForeColor = System.Drawing.Color.Green
        Me.rodapeNifDaLicencaNova.Name = "rodapeNifDaLicencaNova"
        Me.rodapeNifDaLicencaNova.Size = New System.Drawing.Size(34, 17)
        Me.rodapeNifDaLicencaNova.Text = "Vazio"
        '
        'rodape1
        '
        Me.rodape1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel12, Me.rodapeLicencaUsada, Me.ToolStripStatusLabel9, Me.rodapeNomeEmpresa, Me.ToolStripStatusLabel2, Me.rodapeAlicencaEhValida, Me.ToolStripStatusLabel20, Me.rodapeUsernameAtendente, Me.ToolStripStatusLabel10, Me.rodapeDiasrestantes, Me.ToolStripStatusLabel15, Me.textoLicencaCodificadaANTIGO})
        Me.rodape1.Location = New System.Drawing.Point(0, 431)
        Me.rodape1.Name = "rodape1"
        Me.rodape1.Size = New System.Drawing.Size(1263, 22)
        Me.rodape1.TabIndex = 70
        Me.rodape1.Text = "StatusStrip2"
        Me.rodape1.Visible = False
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(96, 17)
        Me.ToolStripStatusLabel12.Text = "Licença já usada:"
        '
        'rodapeLicencaUsada
        '
        Me.rodapeLicencaUsada.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeLicencaUsada.ForeColor = System.Drawing.Color.Green
        Me.rodapeLicencaUsada.Name = "rodapeLicencaUsada"
        Me.rodapeLicencaUsada.Size = New System.Drawing.Size(27, 17)
        Me.rodapeLicencaUsada.Text = "False"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel9.Text = "Empresa:"
        '
        'rodapeNomeEmpresa
        '
        Me.rodapeNomeEmpresa.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeNomeEmpresa.ForeColor = System.Drawing.Color.Green
        Me.rodapeNomeEmpresa.Name = "rodapeNomeEmpresa"
        Me.rodapeNomeEmpresa.Size = New System.Drawing.Size(28, 17)
        Me.rodapeNomeEmpresa.Text = "Vazio"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(101, 17)
        Me.ToolStripStatusLabel2.Text = "A licença é válida:"
        '
        'rodapeAlicencaEhValida
        '
        Me.rodapeAlicencaEhValida.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeAlicencaEhValida.ForeColor = System.Drawing.Color.Blue
        Me.rodapeAlicencaEhValida.Name = "rodapeAlicencaEhValida"
        Me.rodapeAlicencaEhValida.Size = New System.Drawing.Size(33, 17)
        Me.rodapeAlicencaEhValida.Text = "False"
        '
        'ToolStripStatusLabel20
        '
        Me.ToolStripStatusLabel20.Name = "ToolStripStatusLabel20"
        Me.ToolStripStatusLabel20.Size = New System.Drawing.Size(106, 17)
        Me.ToolStripStatusLabel20.Text = "Username Licença:"
        '
        'rodapeUsernameAtendente
        '
        Me.rodapeUsernameAtendente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeUsernameAtendente.ForeColor = System.Drawing.Color.Green
        Me.rodapeUsernameAtendente.Name = "rodapeUsernameAtendente"
        Me.rodapeUsernameAtendente.Size = New System.Drawing.Size(13, 17)
        Me.rodapeUsernameAtendente.Text = "0"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(85, 17)
        Me.ToolStripStatusLabel10.Text = "Dias restantes: "
        '
        'rodapeDiasrestantes
        '
        Me.rodapeDiasrestantes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeDiasrestantes.ForeColor = System.Drawing.Color.Red
        Me.rodapeDiasrestantes.Name = "rodapeDiasrestantes"
        Me.rodapeDiasrestantes.Size = New System.Drawing.Size(36, 17)
        Me.rodapeDiasrestantes.Text = "Vazio"
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel15.Text = "Last Licença: "
        '
        'textoLicencaCodificadaANTIGO
        '
        Me.textoLicencaCodificadaANTIGO.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoLicencaCodificadaANTIGO.ForeColor = System.Drawing.Color.Red
        Me.textoLicencaCodificadaANTIGO.Name = "textoLicencaCodificadaANTIGO"
        Me.textoLicencaCodificadaANTIGO.Size = New System.Drawing.Size(24, 17)
        Me.textoLicencaCodificadaANTIGO.Text = "Vazio"
        '
        'rodape2
        '
        Me.rodape2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel11, Me.rodapeTempoTotal})
        Me.rodape2.Location = New System.Drawing.Point(0, 453)
        Me.rodape2.Name = "rodape2"
        Me.rodape2.Size = New System.Drawing.Size(1263, 22)
        Me.rodape2.TabIndex = 69
        Me.rodape2.Text = "StatusStrip1"
        Me.rodape2.Visible = False
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(65, 17)
        Me.ToolStripStatusLabel11.Text = "Total time: "
        '
        'rodapeTempoTotal
        '
        Me.rodapeTempoTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeTempoTotal.ForeColor = System.Drawing.Color.Blue
        Me.rodapeTempoTotal.Name = "rodapeTempoTotal"
        Me.rodapeTempoTotal.Size = New System.Drawing.Size(34, 17)
        Me.rodapeTempoTotal.Text = "Vazio"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 315)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(753, 22)
        Me.Panel3.TabIndex = 1
        Me.Panel3.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(753, 26)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(753, 26)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "ACTIVANDO A LICENÇA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmActivaLicenca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 337)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmActivaLicenca"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Registo de Licença"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.rodape1.ResumeLayout(False)
        Me.rodape1.PerformLayout()
        Me.rodape2.ResumeLayout(False)
        Me.rodape2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoEnderecoMac As Label
    Friend WithEvents rodape1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Friend WithEvents rodapeLicencaUsada As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents rodapeNomeEmpresa As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents rodapeAlicencaEhValida As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel20 As ToolStripStatusLabel
    Friend WithEvents rodapeUsernameAtendente As ToolStripStatusLabel
    Friend WithEvents rodape2 As StatusStrip
    Friend WithEvents botaoCancelar As Button
    Friend WithEvents botaoGravar As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents legendaValidaLicenca As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents textoTempoTotal As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LegendaTempoUltimaChave As Label
    Friend WithEvents textoTempo As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents textoChavePrivada As RichTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents textoChavePublica As RichTextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents rodapeCodigoLicencaRecebido As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel16 As ToolStripStatusLabel
    Public WithEvents rodapeModuloEncontrado As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents rodapeLicencaDesencriptadaNOVO As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents rodapeTempoNovaLicencao As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Public WithEvents rodapeNifDaLicencaNova As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel
    Friend WithEvents rodapeDiasrestantes As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel15 As ToolStripStatusLabel
    Friend WithEvents textoLicencaCodificadaANTIGO As ToolStripStatusLabel
    Friend WithEvents rodapeTempoTotal As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As ToolStripStatusLabel
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents textoSerial As ToolStripStatusLabel
End Class
