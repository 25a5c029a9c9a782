<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAssinaturaDaPROGRAMADOR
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.legendaValidaChaves = New System.Windows.Forms.Label()
        Me.textoChavePrivadaRodando = New System.Windows.Forms.RichTextBox()
        Me.textoChavePrivadaReal = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoPayLoad = New System.Windows.Forms.RichTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.legendaCertificado = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.legendaVersao = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.legendaNomeAplicativo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1279, 689)
        Me.Panel1.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1279, 551)
        Me.Panel4.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1279, 551)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1271, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "DADOS GERAIS"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'legendaValidaChaves
        '
        Me.legendaValidaChaves.BackColor = System.Drawing.Color.Silver
        Me.legendaValidaChaves.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidaChaves.Location = New System.Drawing.Point(12, 57)
        Me.legendaValidaChaves.Name = "legendaValidaChaves"
        Me.legendaValidaChaves.Size = New System.Drawing.Size(373, 29)
        Me.legendaValidaChaves.TabIndex = 12
        Me.legendaValidaChaves.Text = "CHAVE PÚBLICA"
        '
        'textoChavePrivadaRodando
        '
        Me.textoChavePrivadaRodando.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoChavePrivadaRodando.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivadaRodando.Location = New System.Drawing.Point(3, 16)
        Me.textoChavePrivadaRodando.Name = "textoChavePrivadaRodando"
        Me.textoChavePrivadaRodando.Size = New System.Drawing.Size(574, 500)
        Me.textoChavePrivadaRodando.TabIndex = 10
        Me.textoChavePrivadaRodando.Text = ""
        '
        'textoChavePrivadaReal
        '
        Me.textoChavePrivadaReal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoChavePrivadaReal.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoChavePrivadaReal.Location = New System.Drawing.Point(3, 16)
        Me.textoChavePrivadaReal.Name = "textoChavePrivadaReal"
        Me.textoChavePrivadaReal.Size = New System.Drawing.Size(679, 500)
        Me.textoChavePrivadaReal.TabIndex = 8
        Me.textoChavePrivadaReal.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(678, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(589, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "PAYLOAD"
        '
        'textoPayLoad
        '
        Me.textoPayLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoPayLoad.Location = New System.Drawing.Point(678, 33)
        Me.textoPayLoad.Name = "textoPayLoad"
        Me.textoPayLoad.Size = New System.Drawing.Size(589, 53)
        Me.textoPayLoad.TabIndex = 4
        Me.textoPayLoad.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1271, 457)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "DADOS DA ASSINATURA"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.legendaValidaChaves)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.textoPayLoad)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 594)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1279, 95)
        Me.Panel3.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(339, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(171, 35)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Fechar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(53, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 37)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Carregar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.legendaCertificado)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.legendaVersao)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.legendaNomeAplicativo)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1279, 43)
        Me.Panel2.TabIndex = 0
        '
        'legendaCertificado
        '
        Me.legendaCertificado.BackColor = System.Drawing.Color.Silver
        Me.legendaCertificado.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCertificado.Location = New System.Drawing.Point(883, 9)
        Me.legendaCertificado.Name = "legendaCertificado"
        Me.legendaCertificado.Size = New System.Drawing.Size(117, 23)
        Me.legendaCertificado.TabIndex = 7
        Me.legendaCertificado.Text = "0000"
        Me.legendaCertificado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(753, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 23)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "CERTIFICADO:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaVersao
        '
        Me.legendaVersao.BackColor = System.Drawing.Color.Silver
        Me.legendaVersao.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaVersao.Location = New System.Drawing.Point(539, 9)
        Me.legendaVersao.Name = "legendaVersao"
        Me.legendaVersao.Size = New System.Drawing.Size(200, 23)
        Me.legendaVersao.TabIndex = 5
        Me.legendaVersao.Text = "NOME DO APLICATIVO:"
        Me.legendaVersao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(452, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 23)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "VERSÃO:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaNomeAplicativo
        '
        Me.legendaNomeAplicativo.BackColor = System.Drawing.Color.Silver
        Me.legendaNomeAplicativo.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeAplicativo.Location = New System.Drawing.Point(203, 9)
        Me.legendaNomeAplicativo.Name = "legendaNomeAplicativo"
        Me.legendaNomeAplicativo.Size = New System.Drawing.Size(239, 23)
        Me.legendaNomeAplicativo.TabIndex = 3
        Me.legendaNomeAplicativo.Text = "NOME DO APLICATIVO:"
        Me.legendaNomeAplicativo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 23)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "NOME DO APLICATIVO:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textoChavePrivadaReal)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(685, 519)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CHAVE PRIVADA REAL"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.textoChavePrivadaRodando)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(688, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 519)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CHAVE PRIVADA EUM USO"
        '
        'FrmAssinaturaDaPROGRAMADOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1279, 689)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmAssinaturaDaPROGRAMADOR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ASSINATURA DO PROGRAMADOR"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents legendaValidaChaves As Label
    Public WithEvents textoChavePrivadaRodando As RichTextBox
    Friend WithEvents textoChavePrivadaReal As RichTextBox
    Friend WithEvents Label4 As Label
    Public WithEvents textoPayLoad As RichTextBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel2 As Panel
    Public WithEvents legendaCertificado As Label
    Friend WithEvents Label9 As Label
    Public WithEvents legendaVersao As Label
    Friend WithEvents Label7 As Label
    Public WithEvents legendaNomeAplicativo As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
End Class
