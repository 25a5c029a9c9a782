<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicencaActivacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicencaActivacao))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.textoEstado = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.textoCodigoLicenca = New System.Windows.Forms.TextBox()
        Me.textoSerial = New System.Windows.Forms.RichTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.textoUsername2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.textoUsername1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.textoLicencaActivada = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.textoFacturaRecebida = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.textoNif = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.textoDataActivacao = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoDataRegisto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textoDataLicenca = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoMaquinasActual = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.textoMaquinasTotal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoTempoEmDias = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoEnderecoMac = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoCodigoCliente = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoCodigoModulo = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeCodigoLicenca = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoChavePrivada = New System.Windows.Forms.RichTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.textoChavePublica = New System.Windows.Forms.RichTextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1328, 680)
        Me.Panel1.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.textoChavePrivada)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.textoChavePublica)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.textoEstado)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.textoCodigoLicenca)
        Me.Panel4.Controls.Add(Me.textoSerial)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.textoUsername2)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.textoUsername1)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.textoLicencaActivada)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.textoFacturaRecebida)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.textoNif)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.textoDataActivacao)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.textoDataRegisto)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.textoDataLicenca)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.textoMaquinasActual)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.textoMaquinasTotal)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.textoTempoEmDias)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.textoEnderecoMac)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.textoCodigoCliente)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.textoCodigoModulo)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 48)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1328, 555)
        Me.Panel4.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 193)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(227, 30)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "ESTADO:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstado
        '
        Me.textoEstado.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstado.Location = New System.Drawing.Point(246, 193)
        Me.textoEstado.Name = "textoEstado"
        Me.textoEstado.Size = New System.Drawing.Size(183, 30)
        Me.textoEstado.TabIndex = 35
        Me.textoEstado.Text = "AG0000003"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(393, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(171, 30)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "CODIGO LICENÇA:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoLicenca
        '
        Me.textoCodigoLicenca.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoLicenca.Location = New System.Drawing.Point(570, 13)
        Me.textoCodigoLicenca.Name = "textoCodigoLicenca"
        Me.textoCodigoLicenca.Size = New System.Drawing.Size(201, 30)
        Me.textoCodigoLicenca.TabIndex = 33
        Me.textoCodigoLicenca.Text = "AG0000003"
        '
        'textoSerial
        '
        Me.textoSerial.Location = New System.Drawing.Point(251, 230)
        Me.textoSerial.Name = "textoSerial"
        Me.textoSerial.Size = New System.Drawing.Size(177, 84)
        Me.textoSerial.TabIndex = 32
        Me.textoSerial.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(790, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 30)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "USERNAME 2:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoUsername2
        '
        Me.textoUsername2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername2.Location = New System.Drawing.Point(938, 119)
        Me.textoUsername2.Name = "textoUsername2"
        Me.textoUsername2.Size = New System.Drawing.Size(235, 30)
        Me.textoUsername2.TabIndex = 30
        Me.textoUsername2.Text = "AG0000003"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(791, 156)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 30)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "USERNAME 1:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoUsername1
        '
        Me.textoUsername1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername1.Location = New System.Drawing.Point(929, 156)
        Me.textoUsername1.Name = "textoUsername1"
        Me.textoUsername1.Size = New System.Drawing.Size(244, 30)
        Me.textoUsername1.TabIndex = 28
        Me.textoUsername1.Text = "AG0000003"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(398, 155)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(179, 30)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "LICENÇA ACTIVADA:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoLicencaActivada
        '
        Me.textoLicencaActivada.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoLicencaActivada.Location = New System.Drawing.Point(583, 155)
        Me.textoLicencaActivada.Name = "textoLicencaActivada"
        Me.textoLicencaActivada.Size = New System.Drawing.Size(188, 30)
        Me.textoLicencaActivada.TabIndex = 26
        Me.textoLicencaActivada.Text = "AG0000003"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(398, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(179, 30)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "FACTURA:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoFacturaRecebida
        '
        Me.textoFacturaRecebida.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoFacturaRecebida.Location = New System.Drawing.Point(583, 119)
        Me.textoFacturaRecebida.Name = "textoFacturaRecebida"
        Me.textoFacturaRecebida.Size = New System.Drawing.Size(188, 30)
        Me.textoFacturaRecebida.TabIndex = 24
        Me.textoFacturaRecebida.Text = "AG0000003"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(171, 30)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "NIF:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNif
        '
        Me.textoNif.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNif.Location = New System.Drawing.Point(189, 152)
        Me.textoNif.Name = "textoNif"
        Me.textoNif.Size = New System.Drawing.Size(200, 30)
        Me.textoNif.TabIndex = 22
        Me.textoNif.Text = "AG0000003"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 225)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(227, 89)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "SERIAL:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(171, 30)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "DATA ACTIVAÇÃO:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDataActivacao
        '
        Me.textoDataActivacao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataActivacao.Location = New System.Drawing.Point(189, 118)
        Me.textoDataActivacao.Name = "textoDataActivacao"
        Me.textoDataActivacao.Size = New System.Drawing.Size(200, 30)
        Me.textoDataActivacao.TabIndex = 18
        Me.textoDataActivacao.Text = "AG0000003"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(790, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(157, 30)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "DATA REGISTO:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDataRegisto
        '
        Me.textoDataRegisto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataRegisto.Location = New System.Drawing.Point(953, 47)
        Me.textoDataRegisto.Name = "textoDataRegisto"
        Me.textoDataRegisto.Size = New System.Drawing.Size(220, 30)
        Me.textoDataRegisto.TabIndex = 16
        Me.textoDataRegisto.Text = "AG0000003"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(792, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 30)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "DATA LICENÇA:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDataLicenca
        '
        Me.textoDataLicenca.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataLicenca.Location = New System.Drawing.Point(966, 83)
        Me.textoDataLicenca.Name = "textoDataLicenca"
        Me.textoDataLicenca.Size = New System.Drawing.Size(207, 30)
        Me.textoDataLicenca.TabIndex = 14
        Me.textoDataLicenca.Text = "AG0000003"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(395, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(182, 30)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "ACTUAL:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoMaquinasActual
        '
        Me.textoMaquinasActual.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMaquinasActual.Location = New System.Drawing.Point(583, 83)
        Me.textoMaquinasActual.Name = "textoMaquinasActual"
        Me.textoMaquinasActual.Size = New System.Drawing.Size(188, 30)
        Me.textoMaquinasActual.TabIndex = 12
        Me.textoMaquinasActual.Text = "AG0000003"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(395, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(182, 30)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "TOTAL MÁQUINAS:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoMaquinasTotal
        '
        Me.textoMaquinasTotal.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMaquinasTotal.Location = New System.Drawing.Point(583, 49)
        Me.textoMaquinasTotal.Name = "textoMaquinasTotal"
        Me.textoMaquinasTotal.Size = New System.Drawing.Size(188, 30)
        Me.textoMaquinasTotal.TabIndex = 10
        Me.textoMaquinasTotal.Text = "AG0000003"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(786, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 30)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "TEMPO EM DIAS:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTempoEmDias
        '
        Me.textoTempoEmDias.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempoEmDias.Location = New System.Drawing.Point(953, 13)
        Me.textoTempoEmDias.Name = "textoTempoEmDias"
        Me.textoTempoEmDias.Size = New System.Drawing.Size(220, 30)
        Me.textoTempoEmDias.TabIndex = 8
        Me.textoTempoEmDias.Text = "AG0000003"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 30)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "ENDEREÇO MAC:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEnderecoMac
        '
        Me.textoEnderecoMac.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEnderecoMac.Location = New System.Drawing.Point(189, 85)
        Me.textoEnderecoMac.Name = "textoEnderecoMac"
        Me.textoEnderecoMac.Size = New System.Drawing.Size(200, 30)
        Me.textoEnderecoMac.TabIndex = 6
        Me.textoEnderecoMac.Text = "AG0000003"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 30)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "CÓDIGO CLIENTE:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoCliente
        '
        Me.textoCodigoCliente.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoCliente.Location = New System.Drawing.Point(189, 47)
        Me.textoCodigoCliente.Name = "textoCodigoCliente"
        Me.textoCodigoCliente.Size = New System.Drawing.Size(200, 30)
        Me.textoCodigoCliente.TabIndex = 4
        Me.textoCodigoCliente.Text = "AG0000003"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 30)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "CODIGO MÓDULO:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoModulo
        '
        Me.textoCodigoModulo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoModulo.Location = New System.Drawing.Point(189, 13)
        Me.textoCodigoModulo.Name = "textoCodigoModulo"
        Me.textoCodigoModulo.Size = New System.Drawing.Size(200, 30)
        Me.textoCodigoModulo.TabIndex = 2
        Me.textoCodigoModulo.Text = "AG0000003"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.StatusStrip1)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 603)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1328, 77)
        Me.Panel3.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(852, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(227, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "BUSCAR"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1328, 48)
        Me.Panel2.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.rodapeCodigoLicenca})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 55)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1328, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(81, 17)
        Me.ToolStripStatusLabel1.Text = "Factura AGT:"
        '
        'rodapeCodigoLicenca
        '
        Me.rodapeCodigoLicenca.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeCodigoLicenca.ForeColor = System.Drawing.Color.Red
        Me.rodapeCodigoLicenca.Name = "rodapeCodigoLicenca"
        Me.rodapeCodigoLicenca.Size = New System.Drawing.Size(41, 17)
        Me.rodapeCodigoLicenca.Text = "Vazio"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(121, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 26)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Privada:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoChavePrivada
        '
        Me.textoChavePrivada.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivada.Location = New System.Drawing.Point(125, 367)
        Me.textoChavePrivada.Name = "textoChavePrivada"
        Me.textoChavePrivada.Size = New System.Drawing.Size(646, 142)
        Me.textoChavePrivada.TabIndex = 61
        Me.textoChavePrivada.Text = resources.GetString("textoChavePrivada.Text")
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(815, 338)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(245, 26)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Pública:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoChavePublica
        '
        Me.textoChavePublica.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePublica.Location = New System.Drawing.Point(819, 367)
        Me.textoChavePublica.Name = "textoChavePublica"
        Me.textoChavePublica.Size = New System.Drawing.Size(241, 142)
        Me.textoChavePublica.TabIndex = 63
        Me.textoChavePublica.Text = resources.GetString("textoChavePublica.Text")
        '
        'FrmLicencaActivacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1328, 680)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmLicencaActivacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmLicencaActivacao"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents textoEstado As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents textoCodigoLicenca As TextBox
    Friend WithEvents textoSerial As RichTextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents textoUsername2 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents textoUsername1 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents textoLicencaActivada As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents textoFacturaRecebida As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents textoNif As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents textoDataActivacao As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents textoDataRegisto As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents textoDataLicenca As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents textoMaquinasActual As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents textoMaquinasTotal As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents textoTempoEmDias As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents textoEnderecoMac As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents textoCodigoCliente As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents textoCodigoModulo As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoLicenca As ToolStripStatusLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents textoChavePrivada As RichTextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents textoChavePublica As RichTextBox
End Class
