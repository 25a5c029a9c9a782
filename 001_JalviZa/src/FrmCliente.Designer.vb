<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCliente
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textoNome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoNIF = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoTelefone1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textoTelefone2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoEmail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoEndereco = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.textoCidade = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoSite = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textoLimiteDeCredito = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.comboCategoria = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.comboTipoContabilidade = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.textoComentario = New System.Windows.Forms.TextBox()
        Me.legendaValidacao = New System.Windows.Forms.Label()
        Me.botaoGravar = New System.Windows.Forms.Button()
        Me.botaoCancelar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.rodapeCodigoCliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernameAPI = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeaPInif = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeUsernamePortal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rodapeSenha = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Text = "Nome:"
        Me.Label1.Name = "Label1"
        '
        'textoNome
        '
        Me.textoNome.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNome.Location = New System.Drawing.Point(180, 20)
        Me.textoNome.Size = New System.Drawing.Size(340, 22)
        Me.textoNome.Name = "textoNome"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(20, 54)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Text = "NIF:"
        Me.Label2.Name = "Label2"
        '
        'textoNIF
        '
        Me.textoNIF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNIF.Location = New System.Drawing.Point(180, 54)
        Me.textoNIF.Size = New System.Drawing.Size(340, 22)
        Me.textoNIF.Name = "textoNIF"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.AutoSize = False
        Me.Label3.Location = New System.Drawing.Point(20, 88)
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Text = "Telefone:"
        Me.Label3.Name = "Label3"
        '
        'textoTelefone1
        '
        Me.textoTelefone1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTelefone1.Location = New System.Drawing.Point(180, 88)
        Me.textoTelefone1.Size = New System.Drawing.Size(340, 22)
        Me.textoTelefone1.Name = "textoTelefone1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(20, 122)
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Text = "Telefone 2:"
        Me.Label4.Name = "Label4"
        '
        'textoTelefone2
        '
        Me.textoTelefone2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTelefone2.Location = New System.Drawing.Point(180, 122)
        Me.textoTelefone2.Size = New System.Drawing.Size(340, 22)
        Me.textoTelefone2.Name = "textoTelefone2"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.AutoSize = False
        Me.Label5.Location = New System.Drawing.Point(20, 156)
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Text = "Email:"
        Me.Label5.Name = "Label5"
        '
        'textoEmail
        '
        Me.textoEmail.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEmail.Location = New System.Drawing.Point(180, 156)
        Me.textoEmail.Size = New System.Drawing.Size(340, 22)
        Me.textoEmail.Name = "textoEmail"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.AutoSize = False
        Me.Label6.Location = New System.Drawing.Point(20, 190)
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Label6.Text = "Endereço:"
        Me.Label6.Name = "Label6"
        '
        'textoEndereco
        '
        Me.textoEndereco.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEndereco.Location = New System.Drawing.Point(180, 190)
        Me.textoEndereco.Size = New System.Drawing.Size(340, 22)
        Me.textoEndereco.Name = "textoEndereco"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.AutoSize = False
        Me.Label7.Location = New System.Drawing.Point(20, 224)
        Me.Label7.Size = New System.Drawing.Size(150, 22)
        Me.Label7.Text = "Cidade:"
        Me.Label7.Name = "Label7"
        '
        'textoCidade
        '
        Me.textoCidade.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCidade.Location = New System.Drawing.Point(180, 224)
        Me.textoCidade.Size = New System.Drawing.Size(340, 22)
        Me.textoCidade.Name = "textoCidade"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.AutoSize = False
        Me.Label8.Location = New System.Drawing.Point(20, 258)
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label8.Text = "Site:"
        Me.Label8.Name = "Label8"
        '
        'textoSite
        '
        Me.textoSite.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSite.Location = New System.Drawing.Point(180, 258)
        Me.textoSite.Size = New System.Drawing.Size(340, 22)
        Me.textoSite.Name = "textoSite"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.AutoSize = False
        Me.Label9.Location = New System.Drawing.Point(20, 292)
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Label9.Text = "Limite de crédito:"
        Me.Label9.Name = "Label9"
        '
        'textoLimiteDeCredito
        '
        Me.textoLimiteDeCredito.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoLimiteDeCredito.Location = New System.Drawing.Point(180, 292)
        Me.textoLimiteDeCredito.Size = New System.Drawing.Size(340, 22)
        Me.textoLimiteDeCredito.Name = "textoLimiteDeCredito"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.AutoSize = False
        Me.Label20.Location = New System.Drawing.Point(20, 326)
        Me.Label20.Size = New System.Drawing.Size(150, 22)
        Me.Label20.Text = "Categoria:"
        Me.Label20.Name = "Label20"
        '
        'comboCategoria
        '
        Me.comboCategoria.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCategoria.Location = New System.Drawing.Point(180, 326)
        Me.comboCategoria.Size = New System.Drawing.Size(340, 22)
        Me.comboCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboCategoria.Name = "comboCategoria"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.AutoSize = False
        Me.Label21.Location = New System.Drawing.Point(20, 360)
        Me.Label21.Size = New System.Drawing.Size(150, 22)
        Me.Label21.Text = "Contabilidade:"
        Me.Label21.Name = "Label21"
        '
        'comboTipoContabilidade
        '
        Me.comboTipoContabilidade.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTipoContabilidade.Location = New System.Drawing.Point(180, 360)
        Me.comboTipoContabilidade.Size = New System.Drawing.Size(340, 22)
        Me.comboTipoContabilidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTipoContabilidade.Name = "comboTipoContabilidade"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.AutoSize = False
        Me.Label22.Location = New System.Drawing.Point(20, 394)
        Me.Label22.Size = New System.Drawing.Size(150, 22)
        Me.Label22.Text = "Comentário:"
        Me.Label22.Name = "Label22"
        '
        'textoComentario
        '
        Me.textoComentario.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoComentario.Location = New System.Drawing.Point(180, 394)
        Me.textoComentario.Size = New System.Drawing.Size(340, 22)
        Me.textoComentario.Name = "textoComentario"
        '
        'legendaValidacao
        '
        Me.legendaValidacao.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaValidacao.AutoSize = False
        Me.legendaValidacao.Location = New System.Drawing.Point(20, 428)
        Me.legendaValidacao.Size = New System.Drawing.Size(500, 22)
        Me.legendaValidacao.Text = ""
        Me.legendaValidacao.Name = "legendaValidacao"
        '
        'botaoGravar
        '
        Me.botaoGravar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoGravar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoGravar.ForeColor = System.Drawing.Color.White
        Me.botaoGravar.Location = New System.Drawing.Point(280, 458)
        Me.botaoGravar.Size = New System.Drawing.Size(115, 30)
        Me.botaoGravar.Text = "Gravar"
        Me.botaoGravar.UseVisualStyleBackColor = False
        Me.botaoGravar.Name = "botaoGravar"
        '
        'botaoCancelar
        '
        Me.botaoCancelar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botaoCancelar.BackColor = System.Drawing.Color.SeaGreen
        Me.botaoCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.botaoCancelar.ForeColor = System.Drawing.Color.White
        Me.botaoCancelar.Location = New System.Drawing.Point(405, 458)
        Me.botaoCancelar.Size = New System.Drawing.Size(115, 30)
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.UseVisualStyleBackColor = False
        Me.botaoCancelar.Name = "botaoCancelar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeCodigoCliente, Me.rodapeUsernameAPI, Me.rodapeaPInif, Me.rodapeUsernamePortal, Me.rodapeSenha})
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Visible = False
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'rodapeCodigoCliente
        '
        Me.rodapeCodigoCliente.Name = "rodapeCodigoCliente"
        Me.rodapeCodigoCliente.Text = "Vazio"
        '
        'rodapeUsernameAPI
        '
        Me.rodapeUsernameAPI.Name = "rodapeUsernameAPI"
        Me.rodapeUsernameAPI.Text = "Vazio"
        '
        'rodapeaPInif
        '
        Me.rodapeaPInif.Name = "rodapeaPInif"
        Me.rodapeaPInif.Text = "Vazio"
        '
        'rodapeUsernamePortal
        '
        Me.rodapeUsernamePortal.Name = "rodapeUsernamePortal"
        Me.rodapeUsernamePortal.Text = "Vazio"
        '
        'rodapeSenha
        '
        Me.rodapeSenha.Name = "rodapeSenha"
        Me.rodapeSenha.Text = "Vazio"
        '
        'FrmCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 520)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.textoNome)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textoNIF)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.textoTelefone1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.textoTelefone2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.textoEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.textoEndereco)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.textoCidade)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.textoSite)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.textoLimiteDeCredito)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.comboCategoria)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.comboTipoContabilidade)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.textoComentario)
        Me.Controls.Add(Me.legendaValidacao)
        Me.Controls.Add(Me.botaoGravar)
        Me.Controls.Add(Me.botaoCancelar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FrmCliente"
        Me.Text = "JALNEVAN/Cliente"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textoNome As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textoNIF As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents textoTelefone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents textoTelefone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textoEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents textoEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents textoCidade As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents textoSite As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents textoLimiteDeCredito As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents comboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents comboTipoContabilidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents textoComentario As System.Windows.Forms.TextBox
    Friend WithEvents legendaValidacao As System.Windows.Forms.Label
    Friend WithEvents botaoGravar As System.Windows.Forms.Button
    Friend WithEvents botaoCancelar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents rodapeCodigoCliente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeUsernameAPI As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeaPInif As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeUsernamePortal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rodapeSenha As System.Windows.Forms.ToolStripStatusLabel
End Class
