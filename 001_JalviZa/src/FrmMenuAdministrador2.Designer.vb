<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuAdministrador2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuAdministrador2))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.botaoTesteConexao = New Bunifu.Framework.UI.BunifuTileButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.menuUtilizadores = New Bunifu.Framework.UI.BunifuTileButton()
        Me.menuDocumentos = New Bunifu.Framework.UI.BunifuTileButton()
        Me.menuSair = New Bunifu.Framework.UI.BunifuTileButton()
        Me.menuLicencas = New Bunifu.Framework.UI.BunifuTileButton()
        Me.menuEstatistica = New Bunifu.Framework.UI.BunifuTileButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LEGENDAcONEXAO = New System.Windows.Forms.Label()
        Me.botaoFacturacao = New Bunifu.Framework.UI.BunifuTileButton()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1170, 617)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.botaoFacturacao)
        Me.Panel4.Controls.Add(Me.botaoTesteConexao)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.menuUtilizadores)
        Me.Panel4.Controls.Add(Me.menuDocumentos)
        Me.Panel4.Controls.Add(Me.menuSair)
        Me.Panel4.Controls.Add(Me.menuLicencas)
        Me.Panel4.Controls.Add(Me.menuEstatistica)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 92)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1170, 466)
        Me.Panel4.TabIndex = 2
        '
        'botaoTesteConexao
        '
        Me.botaoTesteConexao.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoTesteConexao.color = System.Drawing.Color.SeaGreen
        Me.botaoTesteConexao.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.botaoTesteConexao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoTesteConexao.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoTesteConexao.ForeColor = System.Drawing.Color.White
        Me.botaoTesteConexao.Image = CType(resources.GetObject("botaoTesteConexao.Image"), System.Drawing.Image)
        Me.botaoTesteConexao.ImagePosition = 19
        Me.botaoTesteConexao.ImageZoom = 50
        Me.botaoTesteConexao.LabelPosition = 40
        Me.botaoTesteConexao.LabelText = "TESTE DE CONEXÃO"
        Me.botaoTesteConexao.Location = New System.Drawing.Point(481, 218)
        Me.botaoTesteConexao.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.botaoTesteConexao.Name = "botaoTesteConexao"
        Me.botaoTesteConexao.Size = New System.Drawing.Size(207, 183)
        Me.botaoTesteConexao.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(765, 38)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(211, 58)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Corrigir MAC"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'menuUtilizadores
        '
        Me.menuUtilizadores.BackColor = System.Drawing.Color.SeaGreen
        Me.menuUtilizadores.color = System.Drawing.Color.SeaGreen
        Me.menuUtilizadores.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.menuUtilizadores.Cursor = System.Windows.Forms.Cursors.Hand
        Me.menuUtilizadores.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuUtilizadores.ForeColor = System.Drawing.Color.White
        Me.menuUtilizadores.Image = CType(resources.GetObject("menuUtilizadores.Image"), System.Drawing.Image)
        Me.menuUtilizadores.ImagePosition = 21
        Me.menuUtilizadores.ImageZoom = 50
        Me.menuUtilizadores.LabelPosition = 43
        Me.menuUtilizadores.LabelText = "UTILIZADORES"
        Me.menuUtilizadores.Location = New System.Drawing.Point(481, 20)
        Me.menuUtilizadores.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.menuUtilizadores.Name = "menuUtilizadores"
        Me.menuUtilizadores.Size = New System.Drawing.Size(207, 183)
        Me.menuUtilizadores.TabIndex = 4
        '
        'menuDocumentos
        '
        Me.menuDocumentos.BackColor = System.Drawing.Color.SeaGreen
        Me.menuDocumentos.color = System.Drawing.Color.SeaGreen
        Me.menuDocumentos.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.menuDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.menuDocumentos.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuDocumentos.ForeColor = System.Drawing.Color.White
        Me.menuDocumentos.Image = CType(resources.GetObject("menuDocumentos.Image"), System.Drawing.Image)
        Me.menuDocumentos.ImagePosition = 21
        Me.menuDocumentos.ImageZoom = 50
        Me.menuDocumentos.LabelPosition = 43
        Me.menuDocumentos.LabelText = "DOCUMENTOS"
        Me.menuDocumentos.Location = New System.Drawing.Point(260, 218)
        Me.menuDocumentos.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.menuDocumentos.Name = "menuDocumentos"
        Me.menuDocumentos.Size = New System.Drawing.Size(207, 183)
        Me.menuDocumentos.TabIndex = 3
        '
        'menuSair
        '
        Me.menuSair.BackColor = System.Drawing.Color.SeaGreen
        Me.menuSair.color = System.Drawing.Color.SeaGreen
        Me.menuSair.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.menuSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.menuSair.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuSair.ForeColor = System.Drawing.Color.White
        Me.menuSair.Image = CType(resources.GetObject("menuSair.Image"), System.Drawing.Image)
        Me.menuSair.ImagePosition = 21
        Me.menuSair.ImageZoom = 50
        Me.menuSair.LabelPosition = 43
        Me.menuSair.LabelText = "SAIR"
        Me.menuSair.Location = New System.Drawing.Point(39, 218)
        Me.menuSair.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.menuSair.Name = "menuSair"
        Me.menuSair.Size = New System.Drawing.Size(207, 183)
        Me.menuSair.TabIndex = 2
        '
        'menuLicencas
        '
        Me.menuLicencas.BackColor = System.Drawing.Color.SeaGreen
        Me.menuLicencas.color = System.Drawing.Color.SeaGreen
        Me.menuLicencas.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.menuLicencas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.menuLicencas.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuLicencas.ForeColor = System.Drawing.Color.White
        Me.menuLicencas.Image = CType(resources.GetObject("menuLicencas.Image"), System.Drawing.Image)
        Me.menuLicencas.ImagePosition = 21
        Me.menuLicencas.ImageZoom = 50
        Me.menuLicencas.LabelPosition = 43
        Me.menuLicencas.LabelText = "LICENÇA DO APP"
        Me.menuLicencas.Location = New System.Drawing.Point(260, 20)
        Me.menuLicencas.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.menuLicencas.Name = "menuLicencas"
        Me.menuLicencas.Size = New System.Drawing.Size(207, 183)
        Me.menuLicencas.TabIndex = 1
        '
        'menuEstatistica
        '
        Me.menuEstatistica.BackColor = System.Drawing.Color.SeaGreen
        Me.menuEstatistica.color = System.Drawing.Color.SeaGreen
        Me.menuEstatistica.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.menuEstatistica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.menuEstatistica.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuEstatistica.ForeColor = System.Drawing.Color.White
        Me.menuEstatistica.Image = CType(resources.GetObject("menuEstatistica.Image"), System.Drawing.Image)
        Me.menuEstatistica.ImagePosition = 21
        Me.menuEstatistica.ImageZoom = 50
        Me.menuEstatistica.LabelPosition = 43
        Me.menuEstatistica.LabelText = "ESTATÍSTICA"
        Me.menuEstatistica.Location = New System.Drawing.Point(39, 20)
        Me.menuEstatistica.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.menuEstatistica.Name = "menuEstatistica"
        Me.menuEstatistica.Size = New System.Drawing.Size(207, 183)
        Me.menuEstatistica.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 558)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1170, 59)
        Me.Panel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LEGENDAcONEXAO)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1170, 92)
        Me.Panel2.TabIndex = 0
        '
        'LEGENDAcONEXAO
        '
        Me.LEGENDAcONEXAO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LEGENDAcONEXAO.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEGENDAcONEXAO.Location = New System.Drawing.Point(0, 0)
        Me.LEGENDAcONEXAO.Name = "LEGENDAcONEXAO"
        Me.LEGENDAcONEXAO.Size = New System.Drawing.Size(1170, 92)
        Me.LEGENDAcONEXAO.TabIndex = 1
        Me.LEGENDAcONEXAO.Text = "Processando..."
        Me.LEGENDAcONEXAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'botaoFacturacao
        '
        Me.botaoFacturacao.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoFacturacao.color = System.Drawing.Color.SeaGreen
        Me.botaoFacturacao.colorActive = System.Drawing.Color.MediumSeaGreen
        Me.botaoFacturacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.botaoFacturacao.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoFacturacao.ForeColor = System.Drawing.Color.White
        Me.botaoFacturacao.Image = CType(resources.GetObject("botaoFacturacao.Image"), System.Drawing.Image)
        Me.botaoFacturacao.ImagePosition = 21
        Me.botaoFacturacao.ImageZoom = 50
        Me.botaoFacturacao.LabelPosition = 43
        Me.botaoFacturacao.LabelText = "FACTURAÇÃO"
        Me.botaoFacturacao.Location = New System.Drawing.Point(702, 218)
        Me.botaoFacturacao.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.botaoFacturacao.Name = "botaoFacturacao"
        Me.botaoFacturacao.Size = New System.Drawing.Size(207, 183)
        Me.botaoFacturacao.TabIndex = 8
        '
        'FrmMenuAdministrador2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1170, 617)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmMenuAdministrador2"
        Me.Text = "FrmMenuAdministrador2"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents botaoTesteConexao As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents Button2 As Button
    Friend WithEvents menuUtilizadores As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents menuDocumentos As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents menuSair As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents menuLicencas As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents menuEstatistica As Bunifu.Framework.UI.BunifuTileButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LEGENDAcONEXAO As Label
    Friend WithEvents botaoFacturacao As Bunifu.Framework.UI.BunifuTileButton
End Class
