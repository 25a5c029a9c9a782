Namespace Global.Torvalor.EmpresaGERAL
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmErroDeLicenca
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

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.botaoSair = New System.Windows.Forms.Button()
            Me.SuspendLayout()
            '
            'Label1
            '
            Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.ForeColor = System.Drawing.Color.Red
            Me.Label1.Location = New System.Drawing.Point(12, 9)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(560, 42)
            Me.Label1.TabIndex = 0
            Me.Label1.Text = "A LICENÇA DESTE MÓDULO NÃO É VÁLIDA"
            Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'Label2
            '
            Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label2.Location = New System.Drawing.Point(12, 60)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(560, 50)
            Me.Label2.TabIndex = 1
            Me.Label2.Text = "Contacte o fabricante ou faça novo registo do produto"
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'botaoSair
            '
            Me.botaoSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.botaoSair.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.botaoSair.ForeColor = System.Drawing.Color.Red
            Me.botaoSair.Location = New System.Drawing.Point(425, 130)
            Me.botaoSair.Name = "botaoSair"
            Me.botaoSair.Size = New System.Drawing.Size(147, 42)
            Me.botaoSair.TabIndex = 2
            Me.botaoSair.Text = "Sair"
            Me.botaoSair.UseVisualStyleBackColor = True
            '
            'FrmErroDeLicenca
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(584, 184)
            Me.ControlBox = False
            Me.Controls.Add(Me.botaoSair)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.Label1)
            Me.Name = "FrmErroDeLicenca"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "ANGOGESTÃO/Controlo de Licença"
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents Label1 As Label
        Friend WithEvents Label2 As Label
        Friend WithEvents botaoSair As Button
    End Class
End Namespace
