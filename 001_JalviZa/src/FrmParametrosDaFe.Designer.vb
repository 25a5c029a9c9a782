<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmParametrosDaFe
    Inherits System.Windows.Forms.Form 'Override Dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.legendaEstadoDeAdesao = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoCertificado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoCaminhoEnviarfactura = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.textoCaminhoConsultaNIF = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.textoSenhaProgramador = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.textoUsernameProgramador = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoPlataForrma = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoVersao = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoNomeSoftware = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1311, 728)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.legendaEstadoDeAdesao)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.textoCertificado)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.textoCaminhoEnviarfactura)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.textoCaminhoConsultaNIF)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.textoSenhaProgramador)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.textoUsernameProgramador)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.textoPlataForrma)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.textoVersao)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.textoNomeSoftware)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 33)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1311, 576)
        Me.Panel4.TabIndex = 2
        '
        'legendaEstadoDeAdesao
        '
        Me.legendaEstadoDeAdesao.BackColor = System.Drawing.Color.Silver
        Me.legendaEstadoDeAdesao.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEstadoDeAdesao.Location = New System.Drawing.Point(396, 122)
        Me.legendaEstadoDeAdesao.Name = "legendaEstadoDeAdesao"
        Me.legendaEstadoDeAdesao.Size = New System.Drawing.Size(745, 23)
        Me.legendaEstadoDeAdesao.TabIndex = 18
        Me.legendaEstadoDeAdesao.Text = "Vazio"
        Me.legendaEstadoDeAdesao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(135, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(255, 23)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Estado de Adesão:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCertificado
        '
        Me.textoCertificado.BackColor = System.Drawing.Color.Silver
        Me.textoCertificado.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCertificado.Location = New System.Drawing.Point(396, 245)
        Me.textoCertificado.Name = "textoCertificado"
        Me.textoCertificado.Size = New System.Drawing.Size(745, 23)
        Me.textoCertificado.TabIndex = 16
        Me.textoCertificado.Text = "Vazio"
        Me.textoCertificado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(135, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Certificado:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCaminhoEnviarfactura
        '
        Me.textoCaminhoEnviarfactura.BackColor = System.Drawing.Color.Silver
        Me.textoCaminhoEnviarfactura.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCaminhoEnviarfactura.Location = New System.Drawing.Point(396, 459)
        Me.textoCaminhoEnviarfactura.Name = "textoCaminhoEnviarfactura"
        Me.textoCaminhoEnviarfactura.Size = New System.Drawing.Size(745, 23)
        Me.textoCaminhoEnviarfactura.TabIndex = 13
        Me.textoCaminhoEnviarfactura.Text = "Vazio"
        Me.textoCaminhoEnviarfactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(135, 459)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(255, 23)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Caminho de Enviar Factura:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCaminhoConsultaNIF
        '
        Me.textoCaminhoConsultaNIF.BackColor = System.Drawing.Color.Silver
        Me.textoCaminhoConsultaNIF.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCaminhoConsultaNIF.Location = New System.Drawing.Point(396, 432)
        Me.textoCaminhoConsultaNIF.Name = "textoCaminhoConsultaNIF"
        Me.textoCaminhoConsultaNIF.Size = New System.Drawing.Size(745, 23)
        Me.textoCaminhoConsultaNIF.TabIndex = 11
        Me.textoCaminhoConsultaNIF.Text = "Vazio"
        Me.textoCaminhoConsultaNIF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(135, 432)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(255, 23)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Caminho de consulta de NIF:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSenhaProgramador
        '
        Me.textoSenhaProgramador.BackColor = System.Drawing.Color.Silver
        Me.textoSenhaProgramador.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSenhaProgramador.Location = New System.Drawing.Point(396, 376)
        Me.textoSenhaProgramador.Name = "textoSenhaProgramador"
        Me.textoSenhaProgramador.Size = New System.Drawing.Size(745, 23)
        Me.textoSenhaProgramador.TabIndex = 9
        Me.textoSenhaProgramador.Text = "Vazio"
        Me.textoSenhaProgramador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(135, 376)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 23)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Senha:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoUsernameProgramador
        '
        Me.textoUsernameProgramador.BackColor = System.Drawing.Color.Silver
        Me.textoUsernameProgramador.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsernameProgramador.Location = New System.Drawing.Point(396, 349)
        Me.textoUsernameProgramador.Name = "textoUsernameProgramador"
        Me.textoUsernameProgramador.Size = New System.Drawing.Size(745, 23)
        Me.textoUsernameProgramador.TabIndex = 7
        Me.textoUsernameProgramador.Text = "Vazio"
        Me.textoUsernameProgramador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(135, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Utilizador:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoPlataForrma
        '
        Me.textoPlataForrma.BackColor = System.Drawing.Color.Silver
        Me.textoPlataForrma.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPlataForrma.Location = New System.Drawing.Point(396, 323)
        Me.textoPlataForrma.Name = "textoPlataForrma"
        Me.textoPlataForrma.Size = New System.Drawing.Size(745, 23)
        Me.textoPlataForrma.TabIndex = 5
        Me.textoPlataForrma.Text = "Vazio"
        Me.textoPlataForrma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(135, 323)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(255, 23)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "AMBIENTE AGT:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoVersao
        '
        Me.textoVersao.BackColor = System.Drawing.Color.Silver
        Me.textoVersao.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoVersao.Location = New System.Drawing.Point(396, 297)
        Me.textoVersao.Name = "textoVersao"
        Me.textoVersao.Size = New System.Drawing.Size(745, 23)
        Me.textoVersao.TabIndex = 3
        Me.textoVersao.Text = "Vazio"
        Me.textoVersao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(135, 297)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(255, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Versão do software:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomeSoftware
        '
        Me.textoNomeSoftware.BackColor = System.Drawing.Color.Silver
        Me.textoNomeSoftware.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeSoftware.Location = New System.Drawing.Point(396, 271)
        Me.textoNomeSoftware.Name = "textoNomeSoftware"
        Me.textoNomeSoftware.Size = New System.Drawing.Size(745, 23)
        Me.textoNomeSoftware.TabIndex = 1
        Me.textoNomeSoftware.Text = "Vazio"
        Me.textoNomeSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(135, 271)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nome do saftware:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 609)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1311, 119)
        Me.Panel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1311, 33)
        Me.Panel2.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(313, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(174, 48)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Estamos em teste"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(520, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(174, 48)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "iNICIALIZAR DADOS"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FrmParametrosDaFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1311, 728)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmParametrosDaFe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmParametrosDaFe"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents textoNomeSoftware As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents textoVersao As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents textoCaminhoEnviarfactura As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents textoCaminhoConsultaNIF As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents textoSenhaProgramador As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents textoUsernameProgramador As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents textoPlataForrma As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents textoCertificado As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents legendaEstadoDeAdesao As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
