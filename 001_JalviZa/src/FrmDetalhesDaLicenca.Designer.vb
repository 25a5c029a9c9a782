<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmDetalhesDaLicenca
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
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
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoFactura = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1202, 805)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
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
        Me.Panel4.Size = New System.Drawing.Size(1202, 687)
        Me.Panel4.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(26, 537)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(227, 30)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "ESTADO:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEstado
        '
        Me.textoEstado.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstado.Location = New System.Drawing.Point(259, 537)
        Me.textoEstado.Name = "textoEstado"
        Me.textoEstado.Size = New System.Drawing.Size(910, 30)
        Me.textoEstado.TabIndex = 35
        Me.textoEstado.Text = "AG0000003"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(25, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(227, 30)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "CODIGO LICENÇA:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoLicenca
        '
        Me.textoCodigoLicenca.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoLicenca.Location = New System.Drawing.Point(258, 89)
        Me.textoCodigoLicenca.Name = "textoCodigoLicenca"
        Me.textoCodigoLicenca.Size = New System.Drawing.Size(910, 30)
        Me.textoCodigoLicenca.TabIndex = 33
        Me.textoCodigoLicenca.Text = "AG0000003"
        '
        'textoSerial
        '
        Me.textoSerial.Location = New System.Drawing.Point(264, 574)
        Me.textoSerial.Name = "textoSerial"
        Me.textoSerial.Size = New System.Drawing.Size(904, 84)
        Me.textoSerial.TabIndex = 32
        Me.textoSerial.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(26, 501)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(227, 30)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "USERNAME 2:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoUsername2
        '
        Me.textoUsername2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername2.Location = New System.Drawing.Point(259, 501)
        Me.textoUsername2.Name = "textoUsername2"
        Me.textoUsername2.Size = New System.Drawing.Size(910, 30)
        Me.textoUsername2.TabIndex = 30
        Me.textoUsername2.Text = "AG0000003"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(26, 467)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(227, 30)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "USERNAME 1:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoUsername1
        '
        Me.textoUsername1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername1.Location = New System.Drawing.Point(259, 467)
        Me.textoUsername1.Name = "textoUsername1"
        Me.textoUsername1.Size = New System.Drawing.Size(910, 30)
        Me.textoUsername1.TabIndex = 28
        Me.textoUsername1.Text = "AG0000003"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(26, 435)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(227, 30)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "LICENÇA ACTIVADA:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoLicencaActivada
        '
        Me.textoLicencaActivada.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoLicencaActivada.Location = New System.Drawing.Point(259, 435)
        Me.textoLicencaActivada.Name = "textoLicencaActivada"
        Me.textoLicencaActivada.Size = New System.Drawing.Size(910, 30)
        Me.textoLicencaActivada.TabIndex = 26
        Me.textoLicencaActivada.Text = "AG0000003"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(26, 399)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(227, 30)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "FACTURA:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoFacturaRecebida
        '
        Me.textoFacturaRecebida.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoFacturaRecebida.Location = New System.Drawing.Point(259, 399)
        Me.textoFacturaRecebida.Name = "textoFacturaRecebida"
        Me.textoFacturaRecebida.Size = New System.Drawing.Size(910, 30)
        Me.textoFacturaRecebida.TabIndex = 24
        Me.textoFacturaRecebida.Text = "AG0000003"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(26, 365)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(227, 30)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "NIF:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNif
        '
        Me.textoNif.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNif.Location = New System.Drawing.Point(259, 365)
        Me.textoNif.Name = "textoNif"
        Me.textoNif.Size = New System.Drawing.Size(910, 30)
        Me.textoNif.TabIndex = 22
        Me.textoNif.Text = "AG0000003"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(26, 569)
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
        Me.Label11.Location = New System.Drawing.Point(26, 331)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(227, 30)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "DATA ACTIVAÇÃO:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDataActivacao
        '
        Me.textoDataActivacao.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataActivacao.Location = New System.Drawing.Point(259, 331)
        Me.textoDataActivacao.Name = "textoDataActivacao"
        Me.textoDataActivacao.Size = New System.Drawing.Size(910, 30)
        Me.textoDataActivacao.TabIndex = 18
        Me.textoDataActivacao.Text = "AG0000003"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(26, 297)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(227, 30)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "DATA REGISTO:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDataRegisto
        '
        Me.textoDataRegisto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataRegisto.Location = New System.Drawing.Point(259, 297)
        Me.textoDataRegisto.Name = "textoDataRegisto"
        Me.textoDataRegisto.Size = New System.Drawing.Size(910, 30)
        Me.textoDataRegisto.TabIndex = 16
        Me.textoDataRegisto.Text = "AG0000003"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(26, 263)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(227, 30)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "DATA LICENÇA:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoDataLicenca
        '
        Me.textoDataLicenca.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoDataLicenca.Location = New System.Drawing.Point(259, 263)
        Me.textoDataLicenca.Name = "textoDataLicenca"
        Me.textoDataLicenca.Size = New System.Drawing.Size(910, 30)
        Me.textoDataLicenca.TabIndex = 14
        Me.textoDataLicenca.Text = "AG0000003"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 229)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(227, 30)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "ACTUAL:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoMaquinasActual
        '
        Me.textoMaquinasActual.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMaquinasActual.Location = New System.Drawing.Point(259, 229)
        Me.textoMaquinasActual.Name = "textoMaquinasActual"
        Me.textoMaquinasActual.Size = New System.Drawing.Size(910, 30)
        Me.textoMaquinasActual.TabIndex = 12
        Me.textoMaquinasActual.Text = "AG0000003"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(227, 30)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "TOTAL MÁQUINAS:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoMaquinasTotal
        '
        Me.textoMaquinasTotal.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoMaquinasTotal.Location = New System.Drawing.Point(259, 195)
        Me.textoMaquinasTotal.Name = "textoMaquinasTotal"
        Me.textoMaquinasTotal.Size = New System.Drawing.Size(910, 30)
        Me.textoMaquinasTotal.TabIndex = 10
        Me.textoMaquinasTotal.Text = "AG0000003"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(227, 30)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "TEMPO EM DIAS:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTempoEmDias
        '
        Me.textoTempoEmDias.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTempoEmDias.Location = New System.Drawing.Point(259, 161)
        Me.textoTempoEmDias.Name = "textoTempoEmDias"
        Me.textoTempoEmDias.Size = New System.Drawing.Size(910, 30)
        Me.textoTempoEmDias.TabIndex = 8
        Me.textoTempoEmDias.Text = "AG0000003"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(227, 30)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "ENDEREÇO MAC:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEnderecoMac
        '
        Me.textoEnderecoMac.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEnderecoMac.Location = New System.Drawing.Point(259, 127)
        Me.textoEnderecoMac.Name = "textoEnderecoMac"
        Me.textoEnderecoMac.Size = New System.Drawing.Size(910, 30)
        Me.textoEnderecoMac.TabIndex = 6
        Me.textoEnderecoMac.Text = "AG0000003"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(227, 30)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "CÓDIGO CLIENTE:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoCliente
        '
        Me.textoCodigoCliente.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoCliente.Location = New System.Drawing.Point(259, 55)
        Me.textoCodigoCliente.Name = "textoCodigoCliente"
        Me.textoCodigoCliente.Size = New System.Drawing.Size(910, 30)
        Me.textoCodigoCliente.TabIndex = 4
        Me.textoCodigoCliente.Text = "AG0000003"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(227, 30)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "CODIGO MÓDULO:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoModulo
        '
        Me.textoCodigoModulo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoModulo.Location = New System.Drawing.Point(259, 21)
        Me.textoCodigoModulo.Name = "textoCodigoModulo"
        Me.textoCodigoModulo.Size = New System.Drawing.Size(910, 30)
        Me.textoCodigoModulo.TabIndex = 2
        Me.textoCodigoModulo.Text = "AG0000003"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 735)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1202, 70)
        Me.Panel3.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(606, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(227, 51)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Buscar json"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(334, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(227, 51)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Buscar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.textoFactura)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1202, 48)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(369, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "FACTURA:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoFactura
        '
        Me.textoFactura.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoFactura.Location = New System.Drawing.Point(487, 12)
        Me.textoFactura.Name = "textoFactura"
        Me.textoFactura.Size = New System.Drawing.Size(285, 30)
        Me.textoFactura.TabIndex = 0
        Me.textoFactura.Text = "AG0000011"
        '
        'FrmDetalhesDaLicenca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1202, 805)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmDetalhesDaLicenca"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmDetalhesDaLicenca"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents textoFactura As TextBox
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
    Friend WithEvents Label17 As Label
    Friend WithEvents textoCodigoLicenca As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents textoEstado As TextBox
End Class
