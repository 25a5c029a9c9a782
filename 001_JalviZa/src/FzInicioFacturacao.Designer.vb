<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FzInicioFacturacao
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FzInicioFacturacao))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.contentorEsquerda = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.botaoReabrir = New System.Windows.Forms.LinkLabel()
        Me.legendaEstado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaCaixageral = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.legendaCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.legendaDiario = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.legendaUsername = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.legendaCategoria = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.legendaNomeCompleto = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LEGENDAnOMEeMPRESA = New System.Windows.Forms.Label()
        Me.legendaEstadoContingencia = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contentorEsquerda.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.contentorEsquerda)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1409, 712)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(916, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(493, 712)
        Me.Panel3.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(493, 712)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'contentorEsquerda
        '
        Me.contentorEsquerda.BackColor = System.Drawing.Color.White
        Me.contentorEsquerda.Controls.Add(Me.Panel6)
        Me.contentorEsquerda.Controls.Add(Me.Panel5)
        Me.contentorEsquerda.Controls.Add(Me.Panel2)
        Me.contentorEsquerda.Controls.Add(Me.Panel4)
        Me.contentorEsquerda.Dock = System.Windows.Forms.DockStyle.Left
        Me.contentorEsquerda.Location = New System.Drawing.Point(0, 0)
        Me.contentorEsquerda.Name = "contentorEsquerda"
        Me.contentorEsquerda.Size = New System.Drawing.Size(916, 712)
        Me.contentorEsquerda.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 374)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(916, 158)
        Me.Panel6.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 38)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(916, 336)
        Me.Panel5.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.legendaEstadoContingencia)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.botaoReabrir)
        Me.GroupBox1.Controls.Add(Me.legendaEstado)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.legendaCaixageral)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.legendaCaixaIndividual)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.legendaDiario)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.legendaUsername)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.legendaCategoria)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.legendaNomeCompleto)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(916, 336)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações da Sessão"
        '
        'botaoReabrir
        '
        Me.botaoReabrir.AutoSize = True
        Me.botaoReabrir.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoReabrir.Location = New System.Drawing.Point(341, 217)
        Me.botaoReabrir.Name = "botaoReabrir"
        Me.botaoReabrir.Size = New System.Drawing.Size(57, 20)
        Me.botaoReabrir.TabIndex = 14
        Me.botaoReabrir.TabStop = True
        Me.botaoReabrir.Text = "Reabrir"
        '
        'legendaEstado
        '
        Me.legendaEstado.BackColor = System.Drawing.Color.Transparent
        Me.legendaEstado.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEstado.Location = New System.Drawing.Point(196, 214)
        Me.legendaEstado.Name = "legendaEstado"
        Me.legendaEstado.Size = New System.Drawing.Size(139, 29)
        Me.legendaEstado.TabIndex = 13
        Me.legendaEstado.Text = "Estado Cx Individual"
        Me.legendaEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 214)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 29)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "ESTADO DO TURNO:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCaixageral
        '
        Me.legendaCaixageral.BackColor = System.Drawing.Color.Transparent
        Me.legendaCaixageral.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCaixageral.Location = New System.Drawing.Point(196, 183)
        Me.legendaCaixageral.Name = "legendaCaixageral"
        Me.legendaCaixageral.Size = New System.Drawing.Size(547, 29)
        Me.legendaCaixageral.TabIndex = 11
        Me.legendaCaixageral.Text = "código Caixa Geral"
        Me.legendaCaixageral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 29)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "ID TURNO GERAL:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCaixaIndividual
        '
        Me.legendaCaixaIndividual.BackColor = System.Drawing.Color.Transparent
        Me.legendaCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCaixaIndividual.Location = New System.Drawing.Point(196, 152)
        Me.legendaCaixaIndividual.Name = "legendaCaixaIndividual"
        Me.legendaCaixaIndividual.Size = New System.Drawing.Size(547, 29)
        Me.legendaCaixaIndividual.TabIndex = 9
        Me.legendaCaixaIndividual.Text = "Código Caixa Geral"
        Me.legendaCaixaIndividual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(6, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(184, 29)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "ID TURNO DO UTILIZADOR:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaDiario
        '
        Me.legendaDiario.BackColor = System.Drawing.Color.Transparent
        Me.legendaDiario.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaDiario.Location = New System.Drawing.Point(196, 121)
        Me.legendaDiario.Name = "legendaDiario"
        Me.legendaDiario.Size = New System.Drawing.Size(547, 29)
        Me.legendaDiario.TabIndex = 7
        Me.legendaDiario.Text = "Data Registo diário"
        Me.legendaDiario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 121)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "DATA DO TURNO:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaUsername
        '
        Me.legendaUsername.BackColor = System.Drawing.Color.Transparent
        Me.legendaUsername.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaUsername.Location = New System.Drawing.Point(196, 90)
        Me.legendaUsername.Name = "legendaUsername"
        Me.legendaUsername.Size = New System.Drawing.Size(547, 29)
        Me.legendaUsername.TabIndex = 5
        Me.legendaUsername.Text = "Username Logado"
        Me.legendaUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(6, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(184, 29)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "USERNAME:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaCategoria
        '
        Me.legendaCategoria.BackColor = System.Drawing.Color.Transparent
        Me.legendaCategoria.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaCategoria.Location = New System.Drawing.Point(196, 59)
        Me.legendaCategoria.Name = "legendaCategoria"
        Me.legendaCategoria.Size = New System.Drawing.Size(547, 29)
        Me.legendaCategoria.TabIndex = 3
        Me.legendaCategoria.Text = "Categoria do utilizador"
        Me.legendaCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "CATEGORIA DO UTILIZADOR:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaNomeCompleto
        '
        Me.legendaNomeCompleto.BackColor = System.Drawing.Color.Transparent
        Me.legendaNomeCompleto.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaNomeCompleto.Location = New System.Drawing.Point(196, 28)
        Me.legendaNomeCompleto.Name = "legendaNomeCompleto"
        Me.legendaNomeCompleto.Size = New System.Drawing.Size(547, 29)
        Me.legendaNomeCompleto.TabIndex = 1
        Me.legendaNomeCompleto.Text = "Nome completo do utilizador"
        Me.legendaNomeCompleto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NOME DO FUNCIONÁRIO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 636)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(916, 76)
        Me.Panel2.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.LEGENDAnOMEeMPRESA)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(916, 38)
        Me.Panel4.TabIndex = 2
        '
        'LEGENDAnOMEeMPRESA
        '
        Me.LEGENDAnOMEeMPRESA.BackColor = System.Drawing.Color.White
        Me.LEGENDAnOMEeMPRESA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LEGENDAnOMEeMPRESA.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEGENDAnOMEeMPRESA.Location = New System.Drawing.Point(0, 0)
        Me.LEGENDAnOMEeMPRESA.Name = "LEGENDAnOMEeMPRESA"
        Me.LEGENDAnOMEeMPRESA.Size = New System.Drawing.Size(916, 38)
        Me.LEGENDAnOMEeMPRESA.TabIndex = 16
        Me.LEGENDAnOMEeMPRESA.Text = "Nome da Empresa"
        Me.LEGENDAnOMEeMPRESA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'legendaEstadoContingencia
        '
        Me.legendaEstadoContingencia.BackColor = System.Drawing.Color.Transparent
        Me.legendaEstadoContingencia.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaEstadoContingencia.Location = New System.Drawing.Point(196, 248)
        Me.legendaEstadoContingencia.Name = "legendaEstadoContingencia"
        Me.legendaEstadoContingencia.Size = New System.Drawing.Size(139, 29)
        Me.legendaEstadoContingencia.TabIndex = 16
        Me.legendaEstadoContingencia.Text = "---"
        Me.legendaEstadoContingencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 29)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "ESTADO DE CONTINGENCIA:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FzInicioFacturacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FzInicioFacturacao"
        Me.Size = New System.Drawing.Size(1409, 712)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contentorEsquerda.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents contentorEsquerda As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents legendaEstado As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents legendaCaixageral As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents legendaCaixaIndividual As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents legendaDiario As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents legendaUsername As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents legendaCategoria As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents legendaNomeCompleto As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LEGENDAnOMEeMPRESA As Label
    Friend WithEvents botaoReabrir As LinkLabel
    Friend WithEvents legendaEstadoContingencia As Label
    Friend WithEvents Label5 As Label
End Class
