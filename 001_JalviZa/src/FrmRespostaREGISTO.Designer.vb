<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRespostaREGISTO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRespostaREGISTO))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.legendaRequestId = New System.Windows.Forms.Label()
        Me.legendaResposta = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.legendaListaErros = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.textoJSON = New System.Windows.Forms.RichTextBox()
        Me.legendaTotalErros = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(236, 217)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "REQUEST ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaRequestId
        '
        Me.legendaRequestId.BackColor = System.Drawing.Color.Silver
        Me.legendaRequestId.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaRequestId.Location = New System.Drawing.Point(429, 217)
        Me.legendaRequestId.Name = "legendaRequestId"
        Me.legendaRequestId.Size = New System.Drawing.Size(430, 22)
        Me.legendaRequestId.TabIndex = 1
        Me.legendaRequestId.Text = "0000"
        Me.legendaRequestId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'legendaResposta
        '
        Me.legendaResposta.BackColor = System.Drawing.Color.Silver
        Me.legendaResposta.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaResposta.Location = New System.Drawing.Point(429, 242)
        Me.legendaResposta.Name = "legendaResposta"
        Me.legendaResposta.Size = New System.Drawing.Size(430, 22)
        Me.legendaResposta.TabIndex = 3
        Me.legendaResposta.Text = "0000"
        Me.legendaResposta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(236, 242)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "RESPOSTA:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'legendaListaErros
        '
        Me.legendaListaErros.BackColor = System.Drawing.Color.Silver
        Me.legendaListaErros.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaListaErros.Location = New System.Drawing.Point(236, 294)
        Me.legendaListaErros.Name = "legendaListaErros"
        Me.legendaListaErros.Size = New System.Drawing.Size(623, 214)
        Me.legendaListaErros.TabIndex = 4
        Me.legendaListaErros.Text = "0000"
        Me.legendaListaErros.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(236, 511)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(623, 98)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "CARREGAR"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'textoJSON
        '
        Me.textoJSON.Location = New System.Drawing.Point(132, 8)
        Me.textoJSON.Name = "textoJSON"
        Me.textoJSON.Size = New System.Drawing.Size(833, 200)
        Me.textoJSON.TabIndex = 6
        Me.textoJSON.Text = resources.GetString("textoJSON.Text")
        '
        'legendaTotalErros
        '
        Me.legendaTotalErros.BackColor = System.Drawing.Color.Silver
        Me.legendaTotalErros.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legendaTotalErros.Location = New System.Drawing.Point(429, 267)
        Me.legendaTotalErros.Name = "legendaTotalErros"
        Me.legendaTotalErros.Size = New System.Drawing.Size(430, 22)
        Me.legendaTotalErros.TabIndex = 8
        Me.legendaTotalErros.Text = "0000"
        Me.legendaTotalErros.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(236, 267)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 22)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "TOTAL ERROS:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmRespostaREGISTO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1055, 731)
        Me.Controls.Add(Me.legendaTotalErros)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.textoJSON)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.legendaListaErros)
        Me.Controls.Add(Me.legendaResposta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.legendaRequestId)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmRespostaREGISTO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmRespostaREGISTO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents legendaRequestId As Label
    Friend WithEvents legendaResposta As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents legendaListaErros As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents textoJSON As RichTextBox
    Friend WithEvents legendaTotalErros As Label
    Friend WithEvents Label4 As Label
End Class
