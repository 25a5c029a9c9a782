<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmFechoDeTURNO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFechoDeTURNO))
        Me.panelGeral = New System.Windows.Forms.Panel()
        Me.panelCentro = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rodapeLegendaEstado = New System.Windows.Forms.Label()
        Me.legendaTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.legendaCaixa = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.legendaBanco = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaCliente = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.legendaValorFinalCaixa = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.legendaValorInicial = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoValorInformado = New System.Windows.Forms.TextBox()
        Me.panelRodape = New System.Windows.Forms.Panel()
        Me.selectorMostrarRelatorio = New System.Windows.Forms.CheckBox()
        Me.selectorFecharApp = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.botaoLancarPS = New System.Windows.Forms.Button()
        Me.panelTopo = New System.Windows.Forms.Panel()
        Me.panelGeral.SuspendLayout()
        Me.panelCentro.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.panelRodape.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelGeral
        '
        Me.panelGeral.BackColor = System.Drawing.Color.White
        Me.panelGeral.Controls.Add(Me.panelCentro)
        Me.panelGeral.Controls.Add(Me.panelRodape)
        Me.panelGeral.Controls.Add(Me.panelTopo)
        Me.panelGeral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelGeral.Location = New System.Drawing.Point(0, 0)
        Me.panelGeral.Name = "panelGeral"
        Me.panelGeral.Size = New System.Drawing.Size(664, 465)
        Me.panelGeral.TabIndex = 1
        '
        'panelCentro
        '
        Me.panelCentro.Controls.Add(Me.selectorFecharApp)
        Me.panelCentro.Controls.Add(Me.selectorMostrarRelatorio)
        Me.panelCentro.Controls.Add(Me.GroupBox1)
        Me.panelCentro.Controls.Add(Me.GroupBox2)
        Me.panelCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelCentro.Location = New System.Drawing.Point(0, 49)
        Me.panelCentro.Name = "panelCentro"
        Me.panelCentro.Size = New System.Drawing.Size(664, 354)
        Me.panelCentro.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rodapeLegendaEstado)
        Me.GroupBox1.Controls.Add(Me.legendaTotal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.legendaCaixa)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.legendaBanco)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.legendaCliente)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(31, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(578, 133)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Descrição do montante"
        '
        'rodapeLegendaEstado
        '
        Me.rodapeLegendaEstado.BackColor = System.Drawing.Color.White
        Me.rodapeLegendaEstado.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rodapeLegendaEstado.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rodapeLegendaEstado.ForeColor = System.Drawing.Color.Green
        Me.rodapeLegendaEstado.Location = New System.Drawing.Point(3, 113)
        Me.rodapeLegendaEstado.Name = "rodapeLegendaEstado"
        Me.rodapeLegendaEstado.Size = New System.Drawing.Size(572, 17)
        Me.rodapeLegendaEstado.TabIndex = 76
        Me.rodapeLegendaEstado.Text = "Estado da caixa"
        Me.rodapeLegendaEstado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaTotal
        '
        Me.legendaTotal.BackColor = System.Drawing.Color.Transparent
        Me.legendaTotal.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotal.ForeColor = System.Drawing.Color.Green
        Me.legendaTotal.Location = New System.Drawing.Point(262, 90)
        Me.legendaTotal.Name = "legendaTotal"
        Me.legendaTotal.Size = New System.Drawing.Size(310, 19)
        Me.legendaTotal.TabIndex = 8
        Me.legendaTotal.Text = "Vazio"
        Me.legendaTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(252, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Valor facturado na Caixa(45):"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaCaixa
        '
        Me.legendaCaixa.BackColor = System.Drawing.Color.Transparent
        Me.legendaCaixa.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCaixa.Location = New System.Drawing.Point(262, 20)
        Me.legendaCaixa.Name = "legendaCaixa"
        Me.legendaCaixa.Size = New System.Drawing.Size(310, 19)
        Me.legendaCaixa.TabIndex = 2
        Me.legendaCaixa.Text = "Vazio"
        Me.legendaCaixa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(252, 19)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Valor facturado no Banco (43):"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaBanco
        '
        Me.legendaBanco.BackColor = System.Drawing.Color.Transparent
        Me.legendaBanco.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaBanco.Location = New System.Drawing.Point(262, 43)
        Me.legendaBanco.Name = "legendaBanco"
        Me.legendaBanco.Size = New System.Drawing.Size(310, 19)
        Me.legendaBanco.TabIndex = 4
        Me.legendaBanco.Text = "Vazio"
        Me.legendaBanco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(252, 19)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Valor em dívida (32):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(6, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(252, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "TOTAL FACTURADO HOJE:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaCliente
        '
        Me.legendaCliente.BackColor = System.Drawing.Color.Transparent
        Me.legendaCliente.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCliente.Location = New System.Drawing.Point(262, 67)
        Me.legendaCliente.Name = "legendaCliente"
        Me.legendaCliente.Size = New System.Drawing.Size(310, 19)
        Me.legendaCliente.TabIndex = 6
        Me.legendaCliente.Text = "Vazio"
        Me.legendaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.legendaValorFinalCaixa)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.legendaValorInicial)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.textoValorInformado)
        Me.GroupBox2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(31, 159)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(578, 161)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Quanto há na caixa agora?"
        '
        'legendaValorFinalCaixa
        '
        Me.legendaValorFinalCaixa.BackColor = System.Drawing.Color.White
        Me.legendaValorFinalCaixa.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValorFinalCaixa.ForeColor = System.Drawing.Color.Blue
        Me.legendaValorFinalCaixa.Location = New System.Drawing.Point(274, 128)
        Me.legendaValorFinalCaixa.Name = "legendaValorFinalCaixa"
        Me.legendaValorFinalCaixa.Size = New System.Drawing.Size(299, 26)
        Me.legendaValorFinalCaixa.TabIndex = 79
        Me.legendaValorFinalCaixa.Text = "Vazio"
        Me.legendaValorFinalCaixa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(5, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(263, 26)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "VALOR FINAL NA CAIXA:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaValorInicial
        '
        Me.legendaValorInicial.BackColor = System.Drawing.Color.White
        Me.legendaValorInicial.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValorInicial.Location = New System.Drawing.Point(274, 63)
        Me.legendaValorInicial.Name = "legendaValorInicial"
        Me.legendaValorInicial.Size = New System.Drawing.Size(299, 27)
        Me.legendaValorInicial.TabIndex = 77
        Me.legendaValorInicial.Text = "Vazio"
        Me.legendaValorInicial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(263, 27)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "VALOR INICIAL:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textoValorInformado
        '
        Me.textoValorInformado.BackColor = System.Drawing.SystemColors.Info
        Me.textoValorInformado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textoValorInformado.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoValorInformado.Location = New System.Drawing.Point(3, 19)
        Me.textoValorInformado.Name = "textoValorInformado"
        Me.textoValorInformado.Size = New System.Drawing.Size(572, 37)
        Me.textoValorInformado.TabIndex = 0
        Me.textoValorInformado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panelRodape
        '
        Me.panelRodape.BackColor = System.Drawing.Color.Transparent
        Me.panelRodape.Controls.Add(Me.Button1)
        Me.panelRodape.Controls.Add(Me.botaoLancarPS)
        Me.panelRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelRodape.Location = New System.Drawing.Point(0, 403)
        Me.panelRodape.Name = "panelRodape"
        Me.panelRodape.Size = New System.Drawing.Size(664, 62)
        Me.panelRodape.TabIndex = 0
        '
        'selectorMostrarRelatorio
        '
        Me.selectorMostrarRelatorio.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorMostrarRelatorio.Location = New System.Drawing.Point(118, 326)
        Me.selectorMostrarRelatorio.Name = "selectorMostrarRelatorio"
        Me.selectorMostrarRelatorio.Size = New System.Drawing.Size(114, 17)
        Me.selectorMostrarRelatorio.TabIndex = 78
        Me.selectorMostrarRelatorio.Text = "Mostrar relatório"
        Me.selectorMostrarRelatorio.UseVisualStyleBackColor = True
        '
        'selectorFecharApp
        '
        Me.selectorFecharApp.AutoSize = True
        Me.selectorFecharApp.Checked = True
        Me.selectorFecharApp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.selectorFecharApp.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectorFecharApp.Location = New System.Drawing.Point(12, 326)
        Me.selectorFecharApp.Name = "selectorFecharApp"
        Me.selectorFecharApp.Size = New System.Drawing.Size(85, 17)
        Me.selectorFecharApp.TabIndex = 70
        Me.selectorFecharApp.Text = "Fechar o App"
        Me.selectorFecharApp.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(197, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 36)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "CANCELAR"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'botaoLancarPS
        '
        Me.botaoLancarPS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoLancarPS.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.botaoLancarPS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.botaoLancarPS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoLancarPS.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoLancarPS.ForeColor = System.Drawing.Color.Black
        Me.botaoLancarPS.Image = CType(resources.GetObject("botaoLancarPS.Image"), System.Drawing.Image)
        Me.botaoLancarPS.Location = New System.Drawing.Point(369, 14)
        Me.botaoLancarPS.Name = "botaoLancarPS"
        Me.botaoLancarPS.Size = New System.Drawing.Size(141, 36)
        Me.botaoLancarPS.TabIndex = 68
        Me.botaoLancarPS.Text = "CONFIRMAR"
        Me.botaoLancarPS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.botaoLancarPS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.botaoLancarPS.UseVisualStyleBackColor = True
        '
        'panelTopo
        '
        Me.panelTopo.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTopo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelTopo.Location = New System.Drawing.Point(0, 0)
        Me.panelTopo.Name = "panelTopo"
        Me.panelTopo.Size = New System.Drawing.Size(664, 49)
        Me.panelTopo.TabIndex = 1
        '
        'FrmFechoDeTURNO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 465)
        Me.Controls.Add(Me.panelGeral)
        Me.Name = "FrmFechoDeTURNO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANGOGESTÃO/Fecho de Caixa"
        Me.panelGeral.ResumeLayout(False)
        Me.panelCentro.ResumeLayout(False)
        Me.panelCentro.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panelRodape.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panelGeral As Panel
    Friend WithEvents panelCentro As Panel
    Friend WithEvents panelRodape As Panel
    Public WithEvents selectorMostrarRelatorio As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents legendaValorFinalCaixa As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents legendaValorInicial As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents textoValorInformado As TextBox
    Public WithEvents selectorFecharApp As CheckBox
    Friend WithEvents Button1 As Button
    Public WithEvents botaoLancarPS As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rodapeLegendaEstado As Label
    Friend WithEvents legendaTotal As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents legendaCaixa As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents legendaBanco As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents legendaCliente As Label
    Friend WithEvents panelTopo As Panel
End Class
