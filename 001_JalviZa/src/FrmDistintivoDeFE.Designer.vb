Namespace Global.Torvalor.EmpresaGERAL
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmDistintivoDeFE
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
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

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.imagemAGT = New System.Windows.Forms.PictureBox()
            Me.legendaEmpresa = New System.Windows.Forms.Label()
            Me.legendaAmbiente = New System.Windows.Forms.Label()
            Me.legendaModulo = New System.Windows.Forms.Label()
            Me.rodape = New System.Windows.Forms.StatusStrip()
            Me.rodapeConexao = New System.Windows.Forms.ToolStripStatusLabel()
            Me.rodapeLoAGT = New System.Windows.Forms.ToolStripStatusLabel()
            Me.rodapeAmbiente = New System.Windows.Forms.ToolStripStatusLabel()
            Me.rodapeTipoFacturacao = New System.Windows.Forms.ToolStripStatusLabel()
            Me.rodapeNomeEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
            Me.rodapeCodigoModuloJalnevan = New System.Windows.Forms.ToolStripStatusLabel()
            Me.rodapediasRestantes = New System.Windows.Forms.ToolStripStatusLabel()
            CType(Me.imagemAGT, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.rodape.SuspendLayout()
            Me.SuspendLayout()
            '
            'imagemAGT
            '
            Me.imagemAGT.Dock = System.Windows.Forms.DockStyle.Left
            Me.imagemAGT.Location = New System.Drawing.Point(0, 0)
            Me.imagemAGT.Name = "imagemAGT"
            Me.imagemAGT.Size = New System.Drawing.Size(51, 51)
            Me.imagemAGT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            Me.imagemAGT.TabIndex = 0
            Me.imagemAGT.TabStop = False
            '
            'legendaEmpresa
            '
            Me.legendaEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.legendaEmpresa.Location = New System.Drawing.Point(76, 0)
            Me.legendaEmpresa.Name = "legendaEmpresa"
            Me.legendaEmpresa.Size = New System.Drawing.Size(300, 17)
            Me.legendaEmpresa.TabIndex = 1
            Me.legendaEmpresa.Text = "Empresa"
            '
            'legendaAmbiente
            '
            Me.legendaAmbiente.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.legendaAmbiente.Location = New System.Drawing.Point(76, 17)
            Me.legendaAmbiente.Name = "legendaAmbiente"
            Me.legendaAmbiente.Size = New System.Drawing.Size(300, 17)
            Me.legendaAmbiente.TabIndex = 2
            Me.legendaAmbiente.Text = "Ambiente"
            '
            'legendaModulo
            '
            Me.legendaModulo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.legendaModulo.Location = New System.Drawing.Point(76, 34)
            Me.legendaModulo.Name = "legendaModulo"
            Me.legendaModulo.Size = New System.Drawing.Size(300, 17)
            Me.legendaModulo.TabIndex = 3
            Me.legendaModulo.Text = "Módulo"
            '
            'rodape
            '
            Me.rodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rodapeConexao, Me.rodapeLoAGT, Me.rodapeAmbiente, Me.rodapeTipoFacturacao, Me.rodapeNomeEmpresa, Me.rodapeCodigoModuloJalnevan, Me.rodapediasRestantes})
            Me.rodape.Name = "rodape"
            Me.rodape.Visible = False
            '
            'rodapeConexao
            '
            Me.rodapeConexao.Name = "rodapeConexao"
            Me.rodapeConexao.Text = "Vazio"
            '
            'rodapeLoAGT
            '
            Me.rodapeLoAGT.Name = "rodapeLoAGT"
            Me.rodapeLoAGT.Text = "Vazio"
            '
            'rodapeAmbiente
            '
            Me.rodapeAmbiente.Name = "rodapeAmbiente"
            Me.rodapeAmbiente.Text = "Vazio"
            '
            'rodapeTipoFacturacao
            '
            Me.rodapeTipoFacturacao.Name = "rodapeTipoFacturacao"
            Me.rodapeTipoFacturacao.Text = "Vazio"
            '
            'rodapeNomeEmpresa
            '
            Me.rodapeNomeEmpresa.Name = "rodapeNomeEmpresa"
            Me.rodapeNomeEmpresa.Text = "Vazio"
            '
            'rodapeCodigoModuloJalnevan
            '
            Me.rodapeCodigoModuloJalnevan.Name = "rodapeCodigoModuloJalnevan"
            Me.rodapeCodigoModuloJalnevan.Text = "Vazio"
            '
            'rodapediasRestantes
            '
            Me.rodapediasRestantes.Name = "rodapediasRestantes"
            Me.rodapediasRestantes.Text = "0"
            '
            'FrmDistintivoDeFE
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.legendaModulo)
            Me.Controls.Add(Me.legendaAmbiente)
            Me.Controls.Add(Me.legendaEmpresa)
            Me.Controls.Add(Me.imagemAGT)
            Me.Controls.Add(Me.rodape)
            Me.Name = "FrmDistintivoDeFE"
            Me.Size = New System.Drawing.Size(380, 51)
            CType(Me.imagemAGT, System.ComponentModel.ISupportInitialize).EndInit()
            Me.rodape.ResumeLayout(False)
            Me.rodape.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents imagemAGT As PictureBox
        Friend WithEvents legendaEmpresa As Label
        Friend WithEvents legendaAmbiente As Label
        Friend WithEvents legendaModulo As Label
        Friend WithEvents rodape As StatusStrip
        Public WithEvents rodapeConexao As ToolStripStatusLabel
        Public WithEvents rodapeLoAGT As ToolStripStatusLabel
        Public WithEvents rodapeAmbiente As ToolStripStatusLabel
        Public WithEvents rodapeTipoFacturacao As ToolStripStatusLabel
        Public WithEvents rodapeNomeEmpresa As ToolStripStatusLabel
        Public WithEvents rodapeCodigoModuloJalnevan As ToolStripStatusLabel
        Public WithEvents rodapediasRestantes As ToolStripStatusLabel
    End Class
End Namespace
